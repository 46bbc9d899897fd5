/*
 * Connects .NET delegates to the SMTP COM object's outgoing event interface through one shared
 * connection point. Each add_ method finds the connection point on first use, creates a sink
 * helper, advises it to get a cookie, stores the handler in that helper and records the helper in
 * a list. Each remove_ method drops the first helper that holds an equal handler for that event
 * and unadvises its cookie. When that helper was the only one, the connection point is released
 * and both fields are reset, so the next add starts over. Adds and removes lock on the instance,
 * and the container must come from the constructor before any add.
 */
namespace LanraDex {
    
    
    ///ConnectionPointEventProviderClass handles advising event sinks for coclass SMTP.
    internal sealed partial class __SMTP_EventProvider : __SMTP_Event, System.IDisposable {
        
        ///Local reference to the container.
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        
        ///ArrayList of the event sink helpers that we are advised to.
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        ///Local reference to the connection point.
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;
        
        ///Initializes the EventProvider for an interface.
        private void Init() {
            // Runs only while m_ConnectionPoint is null: on the first add and again after the last
            // sink was removed. It asks the container saved by the constructor for the event
            // interface's connection point, then starts a fresh, empty helper list.
            System.Runtime.InteropServices.UCOMIConnectionPoint tmpConnectionPoint=null;
            // The Guid(byte[]) constructor needs exactly 16 bytes; this value names the outgoing
            // event interface whose connection point is requested.
            System.Guid tmpIID = new System.Guid(new byte[] {
                        124, 
                        117, 
                        182, 
                        123, 
                        135, 
                        9, 
                        115, 
                        72, 
                        177, 
                        239, 
                        25, 
                        8, 
                        215, 
                        156, 
                        87, 
                        232});
            // The interface id is passed by ref because the method signature requires it; the
            // found point comes back through the out variable.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            // Assigned only after the lookup returns, so if the lookup throws, the field stays
            // null and the next add calls Init again.
            this.m_ConnectionPoint = tmpConnectionPoint;
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        ///Method for adding a MessageSaved event sink.
        public void add_MessageSaved(LanraDex.__SMTP_MessageSavedEventHandler handler) {
            // Locks on the instance so concurrent adds and removes cannot interleave their changes
            // to the connection point and helper list; the finally block releases the lock even
            // when Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    // Lazy setup: nothing is looked up until a handler is first added, and again
                    // after the last handler was removed.
                    this.Init();
                }
                // Every add makes a separate helper, so adding the same handler twice advises
                // twice; the handler then runs once per helper, and two removes are needed to undo
                // it.
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                // Advise registers the helper with the COM object and writes the cookie straight
                // into the helper's field; Unadvise later needs that cookie. If Advise throws, the
                // helper never reaches the list.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // Only this event's delegate is set, so the helper's other delegate fields stay
                // null and the remove_ methods for other events pass over it.
                tmpSinkHelper.m_MessageSavedDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a MessageSaved event sink.
        public void remove_MessageSaved(LanraDex.__SMTP_MessageSavedEventHandler handler) {
            // Takes the same instance lock as the add_ methods, so a removal never sees a
            // half-built helper list.
            System.Threading.Monitor.Enter(this);
            try {
                // If no sink holds the handler, or no sink was added since the list was last
                // cleared, the loop ends without any change and no error is raised.
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        // Every item in the list is a sink helper, since the add_ methods are the
                        // only code shown that adds to it.
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Delegate Equals is true for a delegate with the same target and method,
                        // so a newly built delegate for the same method matches the stored one.
                        // The null check skips helpers created for other events.
                        if (((null != tmpSinkHelper.m_MessageSavedDelegate) 
                                    && tmpSinkHelper.m_MessageSavedDelegate.Equals(handler))) {
                            // RemoveAt shifts later items down by one; that does not disturb the
                            // loop, because every path after a removal breaks.
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // The count was read before RemoveAt, so a count above 1 means other
                            // helpers are still advised and the connection point must stay.
                            // Example: with three helpers, removing one leaves two, and the method
                            // ends here.
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            // Reached only when the removed helper was the last one (count was 1).
                            // The COM reference is released and both fields are cleared, so the
                            // next add runs Init and builds a new list.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        // Only the first matching helper is removed; the loop ends at the count
                        // measured before any removal.
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for adding a ErrorSMTP event sink.
        public void add_ErrorSMTP(LanraDex.__SMTP_ErrorSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_ErrorSMTPDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a ErrorSMTP event sink.
        public void remove_ErrorSMTP(LanraDex.__SMTP_ErrorSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is advised, so the count is 0 and the do loop below
                // never runs.
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Only helpers made by add_ErrorSMTP have this field set; helpers for
                        // other events fail the null check and are skipped.
                        if (((null != tmpSinkHelper.m_ErrorSMTPDelegate) 
                                    && tmpSinkHelper.m_ErrorSMTPDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            // The helper leaves the list before Unadvise, using the cookie that
                            // Advise wrote when the helper was added.
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            // The list held only this helper, so the connection point is released
                            // and both fields are reset for a later add.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for adding a StatusChanged event sink.
        public void add_StatusChanged(LanraDex.__SMTP_StatusChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    // Same lazy lookup as the other add_ methods; all events share one connection
                    // point and one helper list.
                    this.Init();
                }
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                // The cookie from Advise is stored in the helper, so the matching remove can
                // unadvise this exact registration.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_StatusChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a StatusChanged event sink.
        public void remove_StatusChanged(LanraDex.__SMTP_StatusChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Matching is by delegate equality, not identity, and only the first equal
                        // StatusChanged handler in list order is removed.
                        if (((null != tmpSinkHelper.m_StatusChangedDelegate) 
                                    && tmpSinkHelper.m_StatusChangedDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // Example: with two helpers advised, the count is 2, so one is removed
                            // and the point is kept; a single remaining helper later takes the
                            // release path.
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for adding a CloseSMTP event sink.
        public void add_CloseSMTP(LanraDex.__SMTP_CloseSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    // The connection point and list are created together, so once this returns,
                    // neither is null for the lines below.
                    this.Init();
                }
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_CloseSMTPDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a CloseSMTP event sink.
        public void remove_CloseSMTP(LanraDex.__SMTP_CloseSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // A handler that was never added, or was already removed, matches nothing;
                        // the loop runs to the end and changes nothing.
                        if (((null != tmpSinkHelper.m_CloseSMTPDelegate) 
                                    && tmpSinkHelper.m_CloseSMTPDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            // Releasing here drops the COM reference from the lookup; the next add
                            // gets a new one through Init.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for adding a SendSMTP event sink.
        public void add_SendSMTP(LanraDex.__SMTP_SendSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                // Advise runs before the handler is stored in the helper, and the helper is listed
                // only after both succeed.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_SendSMTPDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a SendSMTP event sink.
        public void remove_SendSMTP(LanraDex.__SMTP_SendSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Helpers for other events keep a null SendSMTP delegate, so they fail
                        // this test and stay advised.
                        if (((null != tmpSinkHelper.m_SendSMTPDelegate) 
                                    && tmpSinkHelper.m_SendSMTPDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for adding a ConnectSMTP event sink.
        public void add_ConnectSMTP(LanraDex.__SMTP_ConnectSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    // As in every add_, the null check under the lock keeps Init from running
                    // twice at once.
                    this.Init();
                }
                LanraDex.__SMTP_SinkHelper tmpSinkHelper = new LanraDex.__SMTP_SinkHelper();
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_ConnectSMTPDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Method for removing a ConnectSMTP event sink.
        public void remove_ConnectSMTP(LanraDex.__SMTP_ConnectSMTPEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                int aEventSinkHelpersCount = ((this.m_aEventSinkHelpers == null) ? 0 : this.m_aEventSinkHelpers.Count);
                int index = 0;
                if ((0 < aEventSinkHelpersCount)) {
                    do  {
                        LanraDex.__SMTP_SinkHelper tmpSinkHelper = ((LanraDex.__SMTP_SinkHelper)(this.m_aEventSinkHelpers[index]));
                        // Only the first helper whose ConnectSMTP delegate equals the handler is
                        // taken out.
                        if (((null != tmpSinkHelper.m_ConnectSMTPDelegate) 
                                    && tmpSinkHelper.m_ConnectSMTPDelegate.Equals(handler))) {
                            this.m_aEventSinkHelpers.RemoveAt(index);
                            this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if ((1 < aEventSinkHelpersCount)) {
                                break;
                            }
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            // Nulling the list as well as the point makes later removes see a
                            // count of 0 until an add rebuilds both.
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                            break;
                        }
                        index = (index + 1);
                    }
                    while ((index < aEventSinkHelpersCount));
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        ///Constructor for the EventProvider requires the container.
        public __SMTP_EventProvider(object container) {
            // The cast throws InvalidCastException when the object lacks the container interface;
            // no connection point is looked up here, which waits for the first add.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.UCOMIConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Runs the finalizer's cleanup now rather than waiting for garbage collection.
            this.Finalize();
            // Stops the garbage collector from running the finalizer again later, so the cleanup
            // happens only once.
            System.GC.SuppressFinalize(this);
        }
    }
}
