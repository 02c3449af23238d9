// Stand-in for the WebClass runtime, a COM server that can't be had here (there is no COM): a
// runtime object that is a connection-point container with one connection point for each of the
// two event interfaces, and that raises the runtime's events on every sink advised there.
namespace WebClassRuntime {
    using System;
    using System.Collections.Generic;
    using System.Runtime.InteropServices;
    using WebClassLibrary;

    public sealed class WebClassObject : UCOMIConnectionPointContainer {
        // The HRESULT a connection point gives for an interface or a cookie it doesn't know.
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        private readonly ConnectionPoint m_WebClassEvents;
        private readonly ConnectionPoint m_WebItemEvents;

        public WebClassObject() {
            m_WebClassEvents = new ConnectionPoint(this, typeof(DWebClassEvents).GUID);
            m_WebItemEvents = new ConnectionPoint(this, typeof(DWebItemEvents).GUID);
        }

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) {
            if (riid == m_WebClassEvents.Iid)
                ppCP = m_WebClassEvents;
            else if (riid == m_WebItemEvents.Iid)
                ppCP = m_WebItemEvents;
            else
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) {
            throw new NotSupportedException();
        }

        public void RaiseStart() {
            foreach (DWebClassEvents sink in m_WebClassEvents.Sinks())
                sink.Start();
        }

        public void RaiseBeginRequest() {
            foreach (DWebClassEvents sink in m_WebClassEvents.Sinks())
                sink.BeginRequest();
        }

        public void RaiseEndRequest() {
            foreach (DWebClassEvents sink in m_WebClassEvents.Sinks())
                sink.EndRequest();
        }

        /// <summary>
        /// Passes SendDefault by reference through every sink in turn and returns what they left in it.
        /// </summary>
        public bool RaiseFatalErrorResponse(bool sendDefault) {
            foreach (DWebClassEvents sink in m_WebClassEvents.Sinks())
                sink.FatalErrorResponse(ref sendDefault);
            return sendDefault;
        }

        public void RaiseRespond() {
            foreach (DWebItemEvents sink in m_WebItemEvents.Sinks())
                sink.Respond();
        }

        public void RaiseUserEvent(string eventName) {
            foreach (DWebItemEvents sink in m_WebItemEvents.Sinks())
                sink.UserEvent(eventName);
        }

        /// <summary>
        /// Returns the TagContents and SendTags of the last sink called; null and false with none.
        /// </summary>
        public string RaiseProcessTag(string tagName, out bool sendTags) {
            string tagContents = null;
            sendTags = false;
            foreach (DWebItemEvents sink in m_WebItemEvents.Sinks())
                sink.ProcessTag(tagName, out tagContents, out sendTags);
            return tagContents;
        }

        private sealed class ConnectionPoint : UCOMIConnectionPoint {
            private readonly WebClassObject m_Container;
            private readonly SortedDictionary<int, object> m_Sinks = new SortedDictionary<int, object>();
            private int m_LastCookie;
            public readonly Guid Iid;

            public ConnectionPoint(WebClassObject container, Guid iid) {
                m_Container = container;
                Iid = iid;
            }

            /// <summary>
            /// The sinks advised now, in the order they were advised; a copy, so a sink may
            /// unadvise while an event is raised.
            /// </summary>
            public List<object> Sinks() {
                return new List<object>(m_Sinks.Values);
            }

            public void Advise(object pUnkSink, out int pdwCookie) {
                pdwCookie = ++m_LastCookie;
                m_Sinks.Add(pdwCookie, pUnkSink);
            }

            public void Unadvise(int dwCookie) {
                if (!m_Sinks.Remove(dwCookie))
                    throw new COMException("No sink advised under cookie " + dwCookie, CONNECT_E_NOCONNECTION);
            }

            public void GetConnectionInterface(out Guid pIID) {
                pIID = Iid;
            }

            public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) {
                ppCPC = m_Container;
            }

            public void EnumConnections(out UCOMIEnumConnections ppEnum) {
                throw new NotSupportedException();
            }
        }
    }
}
