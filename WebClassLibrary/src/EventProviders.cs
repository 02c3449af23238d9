/*
 * Bridges COM connection-point events to .NET delegates for two event interfaces. Each provider
 * gets a connection point container from its constructor. On the first add_ call it looks up the
 * connection point for its event interface and creates a list of sink helpers. Every add_ call
 * advises a new sink helper that carries one delegate and its cookie. Every remove_ call unadvises
 * the first helper whose delegate of that kind equals the argument, and when that was the only
 * helper, it releases the connection point and drops the list so the next add_ starts over. All
 * add_ and remove_ calls lock on the provider instance.
 */
namespace WebClassLibrary {
    using System.Runtime.InteropServices;
    using System;
    
    
	internal sealed partial class DWebClassEvents_EventProvider : DWebClassEvents_Event, System.IDisposable {
        /// <summary>
        /// Set once by the constructor and kept for the provider's life, so Init can look the
        /// connection point up again after a full teardown.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper per advised handler, whatever its event kind. It is null before
        /// the first add_ and after the last handler is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// A null value means no handlers are advised. Each add_ uses it as the cue to run Init,
        /// and each remove_ resets it to null together with the list.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
		/// <summary>
		/// Pairs the connection point lookup with a fresh, empty list, so the two fields become
		/// non-null together.
		/// </summary>
		private void Init() {
			// The interface's GUID serves as the IID that the container is asked for;
			// FindConnectionPoint takes it by ref.
			System.Guid IID_DWebClassEvents = typeof(DWebClassEvents).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_DWebClassEvents, out m_ConnectionPoint);
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		/// <summary>
		/// Every handler gets its own sink helper and its own Advise connection, so three handlers
		/// mean three cookies and three entries in the list.
		/// </summary>
		public void add_FatalErrorResponse(DWebClassEvents_FatalErrorResponseEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebClassEvents_SinkHelper h = new DWebClassEvents_SinkHelper();
				int cookie = 0;
				// If Advise throws, the helper is never added to the list, and the finally block
				// still releases the lock.
				m_ConnectionPoint.Advise(h, out cookie);
				// The cookie is stored on the helper because Unadvise in remove_ needs it to end
				// exactly this connection.
				h.m_dwCookie = cookie;
				h.m_FatalErrorResponseDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Does nothing when no helper holds a delegate equal to f; a null f matches nothing,
		/// because the null check comes first.
		/// </summary>
		public void remove_FatalErrorResponse(DWebClassEvents_FatalErrorResponseEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				// There is no list before the first add_ or after the last remove_ or Dispose, and so
				// nothing to remove.
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebClassEvents_SinkHelper h = (DWebClassEvents_SinkHelper)m_aEventSinkHelpers[index];
					// Only the delegate field for this event kind is compared. A helper created by
					// another add_ has null here and is skipped.
					if (h.m_FatalErrorResponseDelegate != null && h.m_FatalErrorResponseDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						// count was taken before RemoveAt. Example: with two helpers, removing one
						// leaves one and keeps the connection point; with count 1 the list is now
						// empty, so teardown follows.
						if (count > 1) {
							break;
						}
						// Releases the runtime wrapper for the connection point. Clearing both
						// fields afterwards makes the next add_ run Init again.
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Follows the same advise-per-handler pattern as add_FatalErrorResponse, but stores the
		/// delegate in the EndRequest slot.
		/// </summary>
		public void add_EndRequest(DWebClassEvents_EndRequestEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebClassEvents_SinkHelper h = new DWebClassEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_EndRequestDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Only the first matching helper is removed, so a delegate that was added twice needs two
		/// calls to be fully removed.
		/// </summary>
		public void remove_EndRequest(DWebClassEvents_EndRequestEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebClassEvents_SinkHelper h = (DWebClassEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_EndRequestDelegate != null && h.m_EndRequestDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// The lock is taken before the null check, so two threads cannot both run Init and
		/// overwrite each other's list.
		/// </summary>
		public void add_BeginRequest(DWebClassEvents_BeginRequestEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebClassEvents_SinkHelper h = new DWebClassEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_BeginRequestDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		public void remove_BeginRequest(DWebClassEvents_BeginRequestEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebClassEvents_SinkHelper h = (DWebClassEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_BeginRequestDelegate != null && h.m_BeginRequestDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Shares the connection point and the list with the other three events, so adding a Start
		/// handler after the others keeps the existing connection.
		/// </summary>
		public void add_Start(DWebClassEvents_StartEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebClassEvents_SinkHelper h = new DWebClassEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_StartDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Teardown happens only when this call removes the last helper of any kind, not merely the
		/// last Start handler.
		/// </summary>
		public void remove_Start(DWebClassEvents_StartEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebClassEvents_SinkHelper h = (DWebClassEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_StartDelegate != null && h.m_StartDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// The cast throws InvalidCastException if the object does not implement the container
		/// interface. No connection point is looked up until the first add_.
		/// </summary>
		public DWebClassEvents_EventProvider(object connectionPointContainer) {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)connectionPointContainer;
        }
        /// <summary>
        /// Runs the class's Finalize, then suppresses finalization so the garbage collector does
        /// not run it a second time.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
    
    internal sealed partial class DWebItemEvents_EventProvider : DWebItemEvents_Event, System.IDisposable {
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
		/// <summary>
		/// Asks the container for the item event interface's connection point and starts an empty
		/// helper list.
		/// </summary>
		private void Init() {
			System.Guid IID_DWebItemEvents = typeof(DWebItemEvents).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref IID_DWebItemEvents, out m_ConnectionPoint);
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		
		/// <summary>
		/// Each ProcessTag handler becomes its own advised helper, and the cookie is stored for a
		/// later Unadvise.
		/// </summary>
		public void add_ProcessTag(DWebItemEvents_ProcessTagEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebItemEvents_SinkHelper h = new DWebItemEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_ProcessTagDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Removes the first helper whose ProcessTag delegate equals f. The connection point is
		/// released only if that helper was the sole entry.
		/// </summary>
		public void remove_ProcessTag(DWebItemEvents_ProcessTagEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebItemEvents_SinkHelper h = (DWebItemEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_ProcessTagDelegate != null && h.m_ProcessTagDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Uses the same lock, lazy Init and per-handler Advise as add_ProcessTag, with the
		/// delegate kept in the UserEvent slot.
		/// </summary>
		public void add_UserEvent(DWebItemEvents_UserEventEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebItemEvents_SinkHelper h = new DWebItemEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_UserEventDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Helpers of the other two kinds have a null UserEvent delegate and are never matched
		/// here.
		/// </summary>
		public void remove_UserEvent(DWebItemEvents_UserEventEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebItemEvents_SinkHelper h = (DWebItemEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_UserEventDelegate != null && h.m_UserEventDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Advises one more sink on the shared connection point, whose cookie later identifies it
		/// to Unadvise.
		/// </summary>
		public void add_Respond(DWebItemEvents_RespondEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				if (m_ConnectionPoint == null) {
					Init();
				}
				DWebItemEvents_SinkHelper h = new DWebItemEvents_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(h, out cookie);
				h.m_dwCookie = cookie;
				h.m_RespondDelegate = f;
				m_aEventSinkHelpers.Add(h);
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		
		/// <summary>
		/// Example: with Respond and ProcessTag handlers advised, count is 2, so removing Respond
		/// keeps the connection point open for ProcessTag.
		/// </summary>
		public void remove_Respond(DWebItemEvents_RespondEventHandler f) {
			System.Threading.Monitor.Enter(this);
			try {
				int count = (m_aEventSinkHelpers == null) ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				while (index < count) {
					DWebItemEvents_SinkHelper h = (DWebItemEvents_SinkHelper)m_aEventSinkHelpers[index];
					if (h.m_RespondDelegate != null && h.m_RespondDelegate.Equals(f)) {
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(h.m_dwCookie);
						if (count > 1) {
							break;
						}
						System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
						m_ConnectionPoint = null;
						m_aEventSinkHelpers = null;
						break;
					}
					index = index + 1;
				}
			}
			finally {
				System.Threading.Monitor.Exit(this);
			}
		}
		/// <summary>
		/// Only stores the container. Lookup of the connection point waits until a handler is first
		/// added.
		/// </summary>
		public DWebItemEvents_EventProvider(object connectionPointContainer) {
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)connectionPointContainer;
        }
        /// <summary>
        /// Same disposal order as the request-level provider: Finalize first, then suppression of
        /// the finalizer.
        /// </summary>
        public void Dispose() {
            this.Finalize();
            GC.SuppressFinalize(this);
        }
    }
}
