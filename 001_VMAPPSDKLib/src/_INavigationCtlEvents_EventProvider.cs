/*
 * Connects managed handlers to a COM control's _INavigationCtlEvents interface for four events:
 * selection changing, selection changed, page added and page removed. The control given to the
 * constructor is held as an IConnectionPointContainer and is not queried until the first add_ call
 * runs Init. Init finds the connection point and starts a helper list. Every subscription advises
 * its own _INavigationCtlEvents_SinkHelper with one delegate set and stores the cookie on it, and
 * every unsubscription unadvises one matching helper. Removing the last helper releases the
 * connection point and nulls the list, so the next add_ reconnects. Add and remove calls are
 * serialized by a lock on this instance.
 */
namespace VMAPPSDKLib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class _INavigationCtlEvents_EventProvider : _INavigationCtlEvents_Event, IDisposable {
        
        /// <summary>
        /// Kept for the provider's lifetime so Init can look up the connection point again after a
        /// full teardown.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds every advised helper across all four events. It is null before the first
        /// subscription and after the last one is removed, and the remove_ methods treat null as
        /// nothing to undo.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Also serves as the connected flag: when it is null, the next add_ call runs Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called only from add_ methods while they hold the lock, and only when m_ConnectionPoint
        /// is null. In this class that happens only when no helpers are advised, so the fresh list
        /// loses nothing.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface ID used to select the event connection point from the control.
            Guid eventGuid = new Guid(new byte[] {
                        182,
                        37,
                        14,
                        57,
                        1,
                        234,
                        247,
                        69,
                        182,
                        43,
                        64,
                        126,
                        56,
                        190,
                        50,
                        249});
            // An exception here skips the two assignments below. m_ConnectionPoint stays null and
            // the caller's finally still releases the lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventGuid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Creates a fresh helper on every call rather than reusing one, so each handler has its
        /// own cookie and can be unadvised on its own.
        /// </summary>
        public void add_OnSelChanging(_INavigationCtlEvents_OnSelChangingEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _INavigationCtlEvents_SinkHelper();
                cookie = 0;
                // Advise hands the helper to the control and returns the cookie that identifies
                // it. The delegate is assigned afterwards, and until then the helper's null check
                // ignores any callback.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSelChangingDelegate = value;
                // The list gains a helper only after Advise has succeeded, so the list and the
                // advised sinks stay in step even when Advise throws.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Detaches the first helper whose OnSelChanging delegate equals value. Delegate.Equals
        /// compares target and method, so an equal delegate created separately also matches. Other
        /// helpers in the shared list have this field null and are passed over.
        /// </summary>
        public void remove_OnSelChanging(_INavigationCtlEvents_OnSelChangingEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnSelChangingDelegate != null) 
                                        && sinkHelper.m_OnSelChangingDelegate.Equals(value))) {
                                // RemoveAt shifts later items down, which does no harm because the
                                // loop exits right after.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // count was read before RemoveAt. More than 1 means the connection
                                // still serves other sinks.
                                if ((count > 1)) {
                                    break;
                                }
                                // The only remaining helper is gone, so the COM connection point
                                // is released. Both fields are reset, leaving the provider as the
                                // constructor left it.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an OnSelChanged handler with the same steps as add_OnSelChanging, and sets
        /// only m_OnSelChangedDelegate on the new helper.
        /// </summary>
        public void add_OnSelChanged(_INavigationCtlEvents_OnSelChangedEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _INavigationCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnSelChangedDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Undoes one add_OnSelChanged. Example: with helpers [SelChanging A, SelChanged B],
        /// removing B reads count 2, skips index 0 and removes index 1. It unadvises B's cookie,
        /// and since 2 &gt; 1 it leaves the connection open with A still advised.
        /// </summary>
        public void remove_OnSelChanged(_INavigationCtlEvents_OnSelChangedEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnSelChangedDelegate != null) 
                                        && sinkHelper.m_OnSelChangedDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// OnAddPage handlers receive a link ID and the page object from the helper, unchanged.
        /// </summary>
        public void add_OnAddPage(_INavigationCtlEvents_OnAddPageEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _INavigationCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnAddPageDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removing a handler that was never added walks the whole list without a match and changes
        /// nothing.
        /// </summary>
        public void remove_OnAddPage(_INavigationCtlEvents_OnAddPageEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnAddPageDelegate != null) 
                                        && sinkHelper.m_OnAddPageDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Like the other add_ methods, this takes the lock, connects on demand and advises a
        /// helper that carries only the OnRemovePage delegate.
        /// </summary>
        public void add_OnRemovePage(_INavigationCtlEvents_OnRemovePageEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _INavigationCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRemovePageDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// When the only helper left holds this delegate, count is 1 and this call releases the
        /// connection point. The list then becomes null, so a second call returns without doing
        /// anything.
        /// </summary>
        public void remove_OnRemovePage(_INavigationCtlEvents_OnRemovePageEventHandler value) {
            _INavigationCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnRemovePageDelegate != null) 
                                        && sinkHelper.m_OnRemovePageDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                if ((count > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            i = (i + 1);
                        }
                        while ((i < count));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Stores the container without contacting the control. The cast throws
        /// InvalidCastException if the object does not implement IConnectionPointContainer.
        /// </summary>
        public _INavigationCtlEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Finalize is protected, so it is reached through reflection. SuppressFinalize then keeps
        /// the garbage collector from finalizing the instance again.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
