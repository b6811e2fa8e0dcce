/*
 * Connects to COM events of _DSKNetResourceEvents through a connection-point container: the
 * constructor stores the container, Init finds the matching connection point and starts an empty
 * sink list, and teardown unadvises each stored sink cookie.
 */
namespace ElroRix {
    internal sealed partial class _DSKNetResourceEvents_EventProvider : _DSKNetResourceEvents_Event, System.IDisposable {
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        private System.Collections.ArrayList m_aEventSinkHelpers;
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint;
            // The connection point is looked up by the events interface's GUID.
            System.Guid eventsInterfaceId = typeof(_DSKNetResourceEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsInterfaceId, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public _DSKNetResourceEvents_EventProvider(object container) {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        public void Finalize() {
            // Init assigns the connection point and the sink list together, so this check also
            // keeps the loop from iterating a null list.
            if (m_ConnectionPoint != null) {
                foreach (_DSKNetResourceEvents_SinkHelper sinkHelper in m_aEventSinkHelpers) {
                    m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                }
            }
        }

        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
