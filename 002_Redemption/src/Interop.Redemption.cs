/*
 * Bridges COM connection-point events from IRDOItemsEvents and IRDOStoresEvents sources to .NET
 * events. A provider wraps a connection-point container, and the first handler added looks up the
 * connection point for the matching events interface. Each handler added gets its own sink helper,
 * advised on its own, and its cookie is kept in one list shared by the provider's four events. The
 * source calls every advised sink for each event, and a sink forwards the call only when it holds
 * a delegate for that event. Removing the last sink, or calling Dispose, unadvises and releases
 * the connection point, and a later add looks it up again.
 */
namespace Redemption {
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so the source reaches
    /// this sink only through IRDOItemsEvents, the interface whose GUID Init uses to find the
    /// connection point.
    /// </summary>
    [ System.Runtime.InteropServices.ClassInterfaceAttribute ( System.Runtime.InteropServices.ClassInterfaceType.None ) ]
    public sealed class IRDOItemsEvents_SinkHelper : IRDOItemsEvents {
        
        /// <summary>
        /// Each sink has four delegate slots, but the provider's add methods fill just one, for the
        /// event whose add created it. The other three stay null, so calls for those events on this
        /// sink do nothing.
        /// </summary>
        public IRDOItemsEvents_CollectionModifiedEventHandler m_CollectionModifiedDelegate;
        
        public IRDOItemsEvents_ItemRemoveEventHandler m_ItemRemoveDelegate;
        
        public IRDOItemsEvents_ItemAddEventHandler m_ItemAddDelegate;
        
        public IRDOItemsEvents_ItemChangeEventHandler m_ItemChangeDelegate;
        
        /// <summary>
        /// Cookie returned by Advise for this sink, which Unadvise needs to detach this sink and no
        /// other. It stays 0 until the provider stores the value Advise returned.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The source calls this on every advised sink. Example: with two ItemAdd handlers and one
        /// ItemChange handler added, three sinks are advised; a CollectionModified callback reaches
        /// all three, and none forwards it, since none has this slot set.
        /// </summary>
        public void CollectionModified() {
            if (m_CollectionModifiedDelegate != null) {
                m_CollectionModifiedDelegate();
                return;
            }
        }
        
        /// <summary>
        /// The id string goes to the delegate unchanged; only a sink made by add_ItemRemove has
        /// this slot set.
        /// </summary>
        public void ItemRemove(string id) {
            if (m_ItemRemoveDelegate != null) {
                m_ItemRemoveDelegate(id);
                return;
            }
        }
        
        /// <summary>
        /// Only a sink made by add_ItemAdd forwards the RDOMail; on the other sinks this returns
        /// with no effect.
        /// </summary>
        public void ItemAdd(RDOMail item) {
            if (m_ItemAddDelegate != null) {
                m_ItemAddDelegate(item);
                return;
            }
        }
        
        /// <summary>
        /// As with ItemAdd, only a sink made by add_ItemChange forwards the item.
        /// </summary>
        public void ItemChange(RDOMail item) {
            if (m_ItemChangeDelegate != null) {
                m_ItemChangeDelegate(item);
                return;
            }
        }
        
        /// <summary>
        /// Internal, so sinks are created only inside this assembly, as the provider's add methods
        /// do; cookie and delegate are filled in by the caller after Advise.
        /// </summary>
        internal IRDOItemsEvents_SinkHelper() {
            m_dwCookie = 0;
            m_CollectionModifiedDelegate = null;
            m_ItemRemoveDelegate = null;
            m_ItemAddDelegate = null;
            m_ItemChangeDelegate = null;
        }
    }

    /// <summary>
    /// Implements the IRDOItemsEvents_Event events over the connection point of the container given
    /// to the constructor. m_ConnectionPoint and m_aEventSinkHelpers are set together by Init and
    /// cleared together by the last remove or by Finalize. Every add, remove and Finalize locks on
    /// this instance, so calls on one provider run one at a time.
    /// </summary>
    internal sealed class IRDOItemsEvents_EventProvider : Redemption.IRDOItemsEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Kept for the provider's whole life, so Init can look the connection point up again after
        /// it has been released.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per handler added, for any of the four events, in the order added; its count
        /// decides when the connection point is released.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until the first add and again after the last remove or Finalize; each add takes
        /// null as the sign to call Init.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            // The GUID of IRDOItemsEvents selects the connection point; the sinks implement that
            // same interface, so the source can call them.
            System.Guid tempGuid = typeof(Redemption.IRDOItemsEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // A fresh list. Init runs only while m_ConnectionPoint is null, and every path that
            // nulls it drops the old list too.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Makes a new sink on every call, even for a handler already added. Adding the same
        /// handler twice advises two sinks, so it runs twice per event, and one remove then
        /// detaches only one of them.
        /// </summary>
        public void add_CollectionModified(Redemption.IRDOItemsEvents_CollectionModifiedEventHandler handler) {
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            // The lock keeps the Init, Advise and list update of one add from interleaving with
            // another add or remove on the same provider.
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    // Lookup is lazy, so a provider that has never had a handler holds no
                    // connection point.
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOItemsEvents_SinkHelper();
                tempCookie = 0;
                // Advise registers the sink with the source and returns its cookie. If it throws,
                // the sink never reaches the list and the finally block still releases the lock.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                // The delegate is stored only after Advise returns, so a callback reaching this
                // sink before this line finds the slot null and is not forwarded.
                tempSinkHelper.m_CollectionModifiedDelegate = handler;
                // The list gets the sink last, so it holds only sinks that were advised, which are
                // the ones Finalize and remove unadvise.
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Detaches the first sink, in the order added, whose CollectionModified delegate Equals
        /// the handler. Delegate equality compares target and method, so a new delegate made from
        /// the same method on the same object matches. A handler that was never added leaves
        /// everything as it was.
        /// </summary>
        public void remove_CollectionModified(Redemption.IRDOItemsEvents_CollectionModifiedEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                // Counted before RemoveAt and across sinks of all four events; it tells below
                // whether the removed sink was the only one left.
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOItemsEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_CollectionModifiedDelegate != null) 
                                && (tempSinkHelper.m_CollectionModifiedDelegate.Equals(handler)))) {
                        // The loop breaks right after this, so the shift of later entries caused
                        // by RemoveAt is never read.
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        // The sink's own cookie detaches just this sink; handlers of this or other
                        // events stay advised.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        // Example: sinks [ItemChange h2, CollectionModified h1], removing h1:
                        // count is 2, match at index 1, unadvise, break, and the connection point
                        // stays for h2. With h1 alone, count is 1 and the else branch runs.
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							// With no sink left, the runtime wrapper of the connection point is
							// released and both fields are cleared, so the next add calls Init and
							// looks the point up again.
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler stored in the sink's ItemRemove
        /// slot.
        /// </summary>
        public void add_ItemRemove(Redemption.IRDOItemsEvents_ItemRemoveEventHandler handler) {
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOItemsEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ItemRemoveDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the ItemRemove slot. The count still
        /// includes sinks of every event, so removing the last ItemRemove handler keeps the
        /// connection point while other sinks remain.
        /// </summary>
        public void remove_ItemRemove(Redemption.IRDOItemsEvents_ItemRemoveEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOItemsEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_ItemRemoveDelegate != null) 
                                && (tempSinkHelper.m_ItemRemoveDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler stored in the ItemAdd slot.
        /// </summary>
        public void add_ItemAdd(Redemption.IRDOItemsEvents_ItemAddEventHandler handler) {
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOItemsEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ItemAddDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the ItemAdd slot.
        /// </summary>
        public void remove_ItemAdd(Redemption.IRDOItemsEvents_ItemAddEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOItemsEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_ItemAddDelegate != null) 
                                && (tempSinkHelper.m_ItemAddDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler stored in the ItemChange slot.
        /// </summary>
        public void add_ItemChange(Redemption.IRDOItemsEvents_ItemChangeEventHandler handler) {
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOItemsEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ItemChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the ItemChange slot.
        /// </summary>
        public void remove_ItemChange(Redemption.IRDOItemsEvents_ItemChangeEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOItemsEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_ItemChangeDelegate != null) 
                                && (tempSinkHelper.m_ItemChangeDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The events of IRDOItemsEvents_Event, each handed to the add and remove methods above.
        /// </summary>
        event Redemption.IRDOItemsEvents_ItemChangeEventHandler Redemption.IRDOItemsEvents_Event.ItemChange {
            add { add_ItemChange(value); }
            remove { remove_ItemChange(value); }
        }
        
        event Redemption.IRDOItemsEvents_ItemAddEventHandler Redemption.IRDOItemsEvents_Event.ItemAdd {
            add { add_ItemAdd(value); }
            remove { remove_ItemAdd(value); }
        }
        
        event Redemption.IRDOItemsEvents_ItemRemoveEventHandler Redemption.IRDOItemsEvents_Event.ItemRemove {
            add { add_ItemRemove(value); }
            remove { remove_ItemRemove(value); }
        }
        
        event Redemption.IRDOItemsEvents_CollectionModifiedEventHandler Redemption.IRDOItemsEvents_Event.CollectionModified {
            add { add_CollectionModified(value); }
            remove { remove_CollectionModified(value); }
        }
        
        /// <summary>
        /// Unadvises every sink still attached, then releases the connection point as the last
        /// remove does. Without a connection point nothing is attached and nothing is done.
        /// </summary>
        public void Finalize() {
            // Takes the same lock as add and remove, so teardown cannot interleave with them.
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint != null) {
                    // Every cookie is unadvised before the release, because Unadvise goes through
                    // the wrapper that ReleaseComObject gives up.
                    foreach (Redemption.IRDOItemsEvents_SinkHelper tempSinkHelper in m_aEventSinkHelpers) {
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    // Only the container is still held after this, so a later add would call Init
                    // and advise again.
                    m_aEventSinkHelpers = null;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the container. The cast asks the object for its connection-point container
        /// interface and throws InvalidCastException if it has none. The connection point itself is
        /// looked up on the first add.
        /// </summary>
        public IRDOItemsEvents_EventProvider(object container) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs the same teardown as Finalize, then tells the garbage collector to skip this
        /// object's finalization.
        /// </summary>
        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// As with the items sink, COM sees this class only through IRDOStoresEvents, the interface the
    /// stores provider advises.
    /// </summary>
    [ System.Runtime.InteropServices.ClassInterfaceAttribute ( System.Runtime.InteropServices.ClassInterfaceType.None ) ]
    public sealed class IRDOStoresEvents_SinkHelper : IRDOStoresEvents {
        
        /// <summary>
        /// As in the items sink, the stores provider's add methods set just one of these four slots
        /// per sink, and calls for the others return with no effect.
        /// </summary>
        public IRDOStoresEvents_CollectionModifiedEventHandler m_CollectionModifiedDelegate;
        
        public IRDOStoresEvents_StoreRemoveEventHandler m_StoreRemoveDelegate;
        
        public IRDOStoresEvents_StoreAddEventHandler m_StoreAddDelegate;
        
        public IRDOStoresEvents_StoreChangeEventHandler m_StoreChangeDelegate;
        
        /// <summary>
        /// Cookie from Advise, which the provider later passes to Unadvise for this sink; 0 until
        /// set.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called on every advised sink; only sinks from add_CollectionModified forward it.
        /// </summary>
        public void CollectionModified() {
            if (m_CollectionModifiedDelegate != null) {
                m_CollectionModifiedDelegate();
                return;
            }
        }
        
        /// <summary>
        /// The id goes unchanged to a StoreRemove delegate, if this sink has one.
        /// </summary>
        public void StoreRemove(string id) {
            if (m_StoreRemoveDelegate != null) {
                m_StoreRemoveDelegate(id);
                return;
            }
        }
        
        /// <summary>
        /// Only a sink made by add_StoreAdd forwards the RDOStore.
        /// </summary>
        public void StoreAdd(RDOStore store) {
            if (m_StoreAddDelegate != null) {
                m_StoreAddDelegate(store);
                return;
            }
        }
        
        /// <summary>
        /// Only a sink made by add_StoreChange forwards the RDOStore.
        /// </summary>
        public void StoreChange(RDOStore store) {
            if (m_StoreChangeDelegate != null) {
                m_StoreChangeDelegate(store);
                return;
            }
        }
        
        /// <summary>
        /// Fields start empty; the provider stores cookie and delegate after Advise.
        /// </summary>
        internal IRDOStoresEvents_SinkHelper() {
            m_dwCookie = 0;
            m_CollectionModifiedDelegate = null;
            m_StoreRemoveDelegate = null;
            m_StoreAddDelegate = null;
            m_StoreChangeDelegate = null;
        }
    }

    /// <summary>
    /// Same design as the items provider, for IRDOStoresEvents_Event. The list and connection point
    /// are set by Init and cleared together, and all adds, removes and Finalize lock on this
    /// instance.
    /// </summary>
    internal sealed class IRDOStoresEvents_EventProvider : Redemption.IRDOStoresEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Kept after a release so Init can find the connection point again.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per added handler of any store event; an empty state is shown by null, not by
        /// an empty list.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means no handler is attached, and the next add runs Init.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.UCOMIConnectionPoint tempConnectionPoint = null;
            // The IRDOStoresEvents GUID selects the connection point, the interface the stores
            // sinks implement.
            System.Guid tempGuid = typeof(Redemption.IRDOStoresEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref tempGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call advises a fresh sink, so a handler added twice runs twice per event.
        /// </summary>
        public void add_CollectionModified(Redemption.IRDOStoresEvents_CollectionModifiedEventHandler handler) {
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOStoresEvents_SinkHelper();
                tempCookie = 0;
                // If Advise throws, the sink is not listed and the finally block still releases
                // the lock.
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_CollectionModifiedDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first sink, in the order added, whose CollectionModified delegate Equals the
        /// handler; no match changes nothing.
        /// </summary>
        public void remove_CollectionModified(Redemption.IRDOStoresEvents_CollectionModifiedEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                // Counted before removal across all four events, so the connection point is
                // released only when the removed sink was the only one of any kind.
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOStoresEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_CollectionModifiedDelegate != null) 
                                && (tempSinkHelper.m_CollectionModifiedDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        // Detaches only this sink, using its own cookie.
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        // Example: three sinks listed, count is 3, so after unadvising one the
                        // loop breaks and the other two stay advised.
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							// Last sink gone: release the wrapper and clear both fields so a later
							// add starts over with Init.
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler in the StoreRemove slot.
        /// </summary>
        public void add_StoreRemove(Redemption.IRDOStoresEvents_StoreRemoveEventHandler handler) {
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOStoresEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_StoreRemoveDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the StoreRemove slot.
        /// </summary>
        public void remove_StoreRemove(Redemption.IRDOStoresEvents_StoreRemoveEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOStoresEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_StoreRemoveDelegate != null) 
                                && (tempSinkHelper.m_StoreRemoveDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler in the StoreAdd slot.
        /// </summary>
        public void add_StoreAdd(Redemption.IRDOStoresEvents_StoreAddEventHandler handler) {
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOStoresEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_StoreAddDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the StoreAdd slot.
        /// </summary>
        public void remove_StoreAdd(Redemption.IRDOStoresEvents_StoreAddEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOStoresEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_StoreAddDelegate != null) 
                                && (tempSinkHelper.m_StoreAddDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_CollectionModified, with the handler in the StoreChange slot.
        /// </summary>
        public void add_StoreChange(Redemption.IRDOStoresEvents_StoreChangeEventHandler handler) {
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            int tempCookie;
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint == null) {
                    Init();
                }
                tempSinkHelper = new Redemption.IRDOStoresEvents_SinkHelper();
                tempCookie = 0;
                m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_StoreChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same search as remove_CollectionModified, matching the StoreChange slot.
        /// </summary>
        public void remove_StoreChange(Redemption.IRDOStoresEvents_StoreChangeEventHandler handler) {
            int tempEventCount;
            int tempLoopCounter;
            Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper;
            System.Threading.Monitor.Enter(this);
            try {
                // Before any add, or once the last remove cleared it, there is no sink list.
                if ((m_aEventSinkHelpers == null)) {
                    return;
                }
                tempEventCount = m_aEventSinkHelpers.Count;
                for (tempLoopCounter = 0; (tempLoopCounter < tempEventCount); tempLoopCounter = (tempLoopCounter + 1)) {
                    tempSinkHelper = ((Redemption.IRDOStoresEvents_SinkHelper)(m_aEventSinkHelpers[tempLoopCounter]));
                    if (((tempSinkHelper.m_StoreChangeDelegate != null) 
                                && (tempSinkHelper.m_StoreChangeDelegate.Equals(handler)))) {
                        m_aEventSinkHelpers.RemoveAt(tempLoopCounter);
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                        if ((tempEventCount > 1)) {
                          break;
                        } else {
							System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null; 
						 }
						break;
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The events of IRDOStoresEvents_Event, each handed to the add and remove methods above.
        /// </summary>
        event Redemption.IRDOStoresEvents_StoreChangeEventHandler Redemption.IRDOStoresEvents_Event.StoreChange {
            add { add_StoreChange(value); }
            remove { remove_StoreChange(value); }
        }
        
        event Redemption.IRDOStoresEvents_StoreAddEventHandler Redemption.IRDOStoresEvents_Event.StoreAdd {
            add { add_StoreAdd(value); }
            remove { remove_StoreAdd(value); }
        }
        
        event Redemption.IRDOStoresEvents_StoreRemoveEventHandler Redemption.IRDOStoresEvents_Event.StoreRemove {
            add { add_StoreRemove(value); }
            remove { remove_StoreRemove(value); }
        }
        
        event Redemption.IRDOStoresEvents_CollectionModifiedEventHandler Redemption.IRDOStoresEvents_Event.CollectionModified {
            add { add_CollectionModified(value); }
            remove { remove_CollectionModified(value); }
        }
        
        /// <summary>
        /// Unadvises every sink still attached, then releases the connection point as the last
        /// remove does. Without a connection point nothing is attached and nothing is done.
        /// </summary>
        public void Finalize() {
            // Same lock as add and remove, so teardown cannot run in the middle of one.
            System.Threading.Monitor.Enter(this);
            try {
                if (m_ConnectionPoint != null) {
                    // Each cookie is unadvised while the connection point is still held; the
                    // release comes after the loop.
                    foreach (Redemption.IRDOStoresEvents_SinkHelper tempSinkHelper in m_aEventSinkHelpers) {
                        m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the container only; the cast throws InvalidCastException if the object has no
        /// connection-point container interface, and the lookup waits for the first add.
        /// </summary>
        public IRDOStoresEvents_EventProvider(object container) {
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs the Finalize teardown, then has the garbage collector skip finalizing this object.
        /// </summary>
        public void Dispose() {
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
