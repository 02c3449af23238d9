/*
 * Wires handlers to every WebClass and WebItem event through the library's providers, raises each
 * event on one runtime object, and prints what the handlers receive and what comes back through
 * the ref and out parameters. Both providers wrap the same object, and each finds its own
 * connection point on its first add. It then removes one handler and disposes both providers,
 * raising events again to show that unadvised sinks stay silent.
 */
namespace WebClassExample {
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using WebClassLibrary;

    /// <summary>
    /// The host's part: handles a WebClass's and a WebItem's events through the library's
    /// providers, on the stand-in runtime object.
    /// </summary>
    internal static class Program {
        /// <summary>
        /// What the .NET runtime does when a COM object is cast to an event interface: it creates
        /// the provider that the interface's ComEventInterface attribute names, on the object.
        /// </summary>
        private static T Events<T>(object comObject) {
            // If T carries no ComEventInterface attribute, GetCustomAttribute returns null and the
            // next line throws NullReferenceException.
            var attribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
            return (T)Activator.CreateInstance(attribute.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic,
                null, new object[] { comObject }, null);
        }

        private static void Main() {
            var runtime = new WebClassRuntime.WebClassObject();
            var webClass = Events<DWebClassEvents_Event>(runtime);
            var webItem = Events<DWebItemEvents_Event>(runtime);

            // Kept in a variable so the same delegate instance can be removed later, because
            // remove_BeginRequest matches handlers with Equals.
            DWebClassEvents_BeginRequestEventHandler beginRequest = () => Console.WriteLine("BeginRequest");
            webClass.Start += () => Console.WriteLine("Start");
            webClass.BeginRequest += beginRequest;
            webClass.EndRequest += () => Console.WriteLine("EndRequest");
            webClass.FatalErrorResponse += (ref bool sendDefault) => {
                Console.WriteLine("FatalErrorResponse: SendDefault was " + sendDefault + ", sets it False");
                sendDefault = false;
            };
            webItem.Respond += () => Console.WriteLine("Respond");
            webItem.UserEvent += eventName => Console.WriteLine("UserEvent " + eventName);
            webItem.ProcessTag += (string tagName, out string tagContents, out bool sendTags) => {
                Console.WriteLine("ProcessTag " + tagName);
                tagContents = "<b>" + tagName + "</b>";
                sendTags = false;
            };

            runtime.RaiseStart();
            runtime.RaiseBeginRequest();
            runtime.RaiseEndRequest();
            // The handler turns true into false, so this prints False.
            Console.WriteLine("The runtime got SendDefault " + runtime.RaiseFatalErrorResponse(true));
            runtime.RaiseRespond();
            runtime.RaiseUserEvent("Order");
            bool send;
            // The handler gives "<b>WC@Price</b>" and false, which arrive here as contents and
            // send.
            string contents = runtime.RaiseProcessTag("WC@Price", out send);
            Console.WriteLine("The runtime got TagContents " + contents + " and SendTags " + send);

            // Four helpers share webClass's connection point, so count is 4 and only
            // BeginRequest's sink is unadvised. The connection point stays open for the other
            // three handlers.
            webClass.BeginRequest -= beginRequest;
            Console.WriteLine("BeginRequest handler removed; raising BeginRequest again:");
            runtime.RaiseBeginRequest();

            ((IDisposable)webClass).Dispose();
            ((IDisposable)webItem).Dispose();
            // Dispose ran Finalize on each provider, which unadvised every remaining sink, so
            // neither raise below prints anything.
            Console.WriteLine("Disposed; raising Start and Respond again:");
            runtime.RaiseStart();
            runtime.RaiseRespond();
            Console.WriteLine("Done");
        }
    }
}
