/*
 * Bridges a COM control's _IRegVmsCtlEvents connection point to managed handlers for four events.
 * The constructor only keeps the control as an IConnectionPointContainer, and the first add_ call
 * runs Init to find the connection point and create the helper list. Each add_ advises a new
 * _IRegVmsCtlEvents_SinkHelper holding one delegate and its cookie. Each remove_ unadvises the
 * first helper whose delegate for that event equals the one given. Once the last helper is
 * removed, the connection point is released and the fields are reset, so a later add_ reconnects
 * from scratch. Every add and remove runs under a lock on this instance.
 */
namespace VMAPPSDKLib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class _IRegVmsCtlEvents_EventProvider : _IRegVmsCtlEvents_Event, IDisposable {
        
        /// <summary>
        /// The control passed to the constructor, which Init reuses whenever the provider
        /// reconnects.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds the advised helpers for all four events in one list. Its Count, not a count per
        /// event, decides when remove_ tears the connection down.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null until Init runs, and null again after the last helper is removed. The add_ methods
        /// check it to decide whether to connect.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Runs inside an add_ method's lock and only while m_ConnectionPoint is null, so it never
        /// replaces a list that still holds advised helpers.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface ID passed to FindConnectionPoint to select the event source.
            Guid eventGuid = new Guid(new byte[] {
                        94,
                        169,
                        96,
                        58,
                        159,
                        150,
                        80,
                        79,
                        171,
                        46,
                        181,
                        31,
                        165,
                        158,
                        183,
                        119});
            // If this call throws, the exception reaches the caller with no field changed, and the
            // caller's finally releases the lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventGuid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Subscribes a BrowseVM handler. As with the other add_ methods, a repeated handler gets a
        /// second helper and is called twice per event.
        /// </summary>
        public void add_BrowseVM(_IRegVmsCtlEvents_BrowseVMEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IRegVmsCtlEvents_SinkHelper();
                cookie = 0;
                // The delegate is stored only after Advise returns. A callback that arrives
                // earlier finds the field null and the helper drops it.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_BrowseVMDelegate = value;
                // The helper is listed only after a successful Advise, which keeps the list equal
                // to the set of advised sinks.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one helper per call: the first whose BrowseVM delegate is non-null and
        /// equal to value. A null list, an empty list or no match leaves all state unchanged.
        /// </summary>
        public void remove_BrowseVM(_IRegVmsCtlEvents_BrowseVMEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IRegVmsCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_BrowseVMDelegate != null) 
                                        && sinkHelper.m_BrowseVMDelegate.Equals(value))) {
                                // The index shift from RemoveAt never matters, because every path
                                // out of this block breaks the loop.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // count holds the sinks before RemoveAt. Above 1 means others still
                                // share the connection.
                                if ((count > 1)) {
                                    break;
                                }
                                // Reached only when count was 1, which means the removed helper
                                // was the last. The COM reference to the connection point is
                                // released and both fields are cleared.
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
        /// Uses the same steps as add_BrowseVM, with m_RegVmsButtonClickedDelegate as the only
        /// field set on the helper.
        /// </summary>
        public void add_RegVmsButtonClicked(_IRegVmsCtlEvents_RegVmsButtonClickedEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IRegVmsCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_RegVmsButtonClickedDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Example: with helpers [BrowseVM X, RegVmsButtonClicked Y, RegVmsButtonClicked Y],
        /// removing Y reads count 3, matches index 1, unadvises that cookie and breaks. X and the
        /// second Y stay advised.
        /// </summary>
        public void remove_RegVmsButtonClicked(_IRegVmsCtlEvents_RegVmsButtonClickedEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IRegVmsCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_RegVmsButtonClickedDelegate != null) 
                                        && sinkHelper.m_RegVmsButtonClickedDelegate.Equals(value))) {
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
        /// WatchReqStatus handlers receive one string from the helper, passed through unchanged.
        /// </summary>
        public void add_WatchReqStatus(_IRegVmsCtlEvents_WatchReqStatusEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IRegVmsCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_WatchReqStatusDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like remove_BrowseVM for WatchReqStatus delegates. Helpers for other events have
        /// this field null and never match.
        /// </summary>
        public void remove_WatchReqStatus(_IRegVmsCtlEvents_WatchReqStatusEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IRegVmsCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_WatchReqStatusDelegate != null) 
                                        && sinkHelper.m_WatchReqStatusDelegate.Equals(value))) {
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
        /// Connects on first use like every add_ method here. The helper forwards x, y, objPath and
        /// MenuType to the handler.
        /// </summary>
        public void add_InitContextMenu(_IRegVmsCtlEvents_InitContextMenuEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IRegVmsCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_InitContextMenuDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// If this removes the only helper left, the connection point is released, and a later add_
        /// call for any event runs Init again.
        /// </summary>
        public void remove_InitContextMenu(_IRegVmsCtlEvents_InitContextMenuEventHandler value) {
            _IRegVmsCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IRegVmsCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_InitContextMenuDelegate != null) 
                                        && sinkHelper.m_InitContextMenuDelegate.Equals(value))) {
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
        /// Makes no COM call beyond the cast, which throws InvalidCastException when the object
        /// does not support IConnectionPointContainer.
        /// </summary>
        public _IRegVmsCtlEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Invokes Finalize through reflection because it is protected. SuppressFinalize then stops
        /// the garbage collector from finalizing this instance a second time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
