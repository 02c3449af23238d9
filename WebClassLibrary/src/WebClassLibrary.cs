/*
 * Declares the COM interfaces through which managed code reaches a web class designer's item
 * collection and hears its events. _IWebItems adds, finds, removes, clears, renames and walks
 * items, and every item it hands back or takes in is typed as _IDesignWebItem. The two sink
 * interfaces run the other way: the host implements them, and the COM side calls them when a
 * single item or the whole collection changes. None of these interfaces has a managed body; calls
 * are marshaled by the runtime, so the signatures and attributes must match the COM definitions
 * exactly.
 */
namespace WebClassLibrary
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Outgoing event interface that the designer calls on a sink the host supplies.
    /// InterfaceIsIUnknown marks it IUnknown-based, so calls go through the vtable and the method
    /// order below must stay as declared.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), DefaultMember("NameChanged"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("FA6A55F5-458A-11D1-9C71-00C04FB987DF")]
    public interface _IWebItemSink
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime means the runtime's COM interop supplies the
        /// call; this method's vtable slot is the first after IUnknown's, and each method below
        /// takes the next slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NameChanged([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [MarshalAs(UnmanagedType.BStr), In] string Name, [In] int Index);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TokenChanged([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [MarshalAs(UnmanagedType.BStr), In] string Token);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ParseReplacementsChanged([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [In] int ParseReplacements);
        /// <summary>
        /// AppendedParams travels as a BSTR, so the implementer receives a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AppendedParamsChanged([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [MarshalAs(UnmanagedType.BStr), In] string AppendedParams);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TemplateLoaded([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TemplatePreSave([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem);
        /// <summary>
        /// pctProgress is passed as a plain int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnHTMLLoadProgress([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [In] int pctProgress);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TemplateNameChanged([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [MarshalAs(UnmanagedType.BStr), In] string Template);
    }

    /// <summary>
    /// Dual and dispatchable, so a client can bind early through the vtable or late through
    /// IDispatch with the DispIds below, and both the member order and the DispIds must be kept.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FControl | TypeLibTypeFlags.FHidden), Guid("193556CE-4486-11D1-9C70-00C04FB987DF")]
    public interface _IWebItems
    {
        /// <summary>
        /// Returns the new item as an interface pointer. In a COM interface, bool is marshaled as
        /// VARIANT_BOOL by default, so IsTemplate crosses as that type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1)]
        _IDesignWebItem Add([MarshalAs(UnmanagedType.BStr), In] string Name, [In] bool IsTemplate);
        /// <summary>
        /// Takes the item object itself, which callers usually get from Add, Find or the walk
        /// methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(2)]
        void Remove([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        _IDesignWebItem Find([MarshalAs(UnmanagedType.BStr), In] string Name);
        [DispId(4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        /// <summary>
        /// Passes the web class and its URL name together as one call.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void _UpdateWebClassNameInURLs([MarshalAs(UnmanagedType.Interface), In] _IDesignWebClass pIWebClass, [MarshalAs(UnmanagedType.BStr), In] string bstrNameInURL);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(8), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        _IDesignWebItem _GetFirstItem();
        /// <summary>
        /// Takes no argument, so the position of the walk is kept on the COM side between calls;
        /// start a walk with _GetFirstItem.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        _IDesignWebItem _GetNextItem();
        /// <summary>
        /// Renamed and Index are in/out: the caller's values are sent in, and whatever the callee
        /// writes to them is copied back into the caller's variables when the call returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        void _RenameWebItem([MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem WebItem, [MarshalAs(UnmanagedType.BStr), In] string Name, [In, Out] ref int Renamed, [In, Out] ref int Index);
    }

    /// <summary>
    /// The designer's web item and web class as the sinks and the collection pass them; nothing
    /// here calls a member of either.
    /// </summary>
    public interface _IDesignWebItem
    {
    }

    public interface _IDesignWebClass
    {
    }

    /// <summary>
    /// The collection as _IWebItemsSink passes it: the interface of the WebItems object, over
    /// _IWebItems.
    /// </summary>
    [ComImport, Guid("193556CE-4486-11D1-9C70-00C04FB987DF")]
    public interface WebItems : _IWebItems
    {
    }

    /// <summary>
    /// Collection-level counterpart of _IWebItemSink; it is IUnknown-based too, so its three
    /// methods are called by vtable position and their order must not change.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FHidden), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), DefaultMember("ItemAdded"), Guid("FA6A55F3-458A-11D1-9C71-00C04FB987DF")]
    public interface _IWebItemsSink
    {
        /// <summary>
        /// The collection arrives as WebItems, which shares _IWebItems' GUID, so the same object
        /// can be used through _IWebItems.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ItemAdded([MarshalAs(UnmanagedType.Interface), In] WebItems Collection, [MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem Item, [In] int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ItemRemoved([MarshalAs(UnmanagedType.Interface), In] WebItems Collection, [MarshalAs(UnmanagedType.Interface), In] _IDesignWebItem Item);
        /// <summary>
        /// Carries only the collection, with no item and no index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Cleared([MarshalAs(UnmanagedType.Interface), In] WebItems Collection);
    }
}
