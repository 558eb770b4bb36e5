/*
 * Lets managed code subscribe to a COM control's _IHardwareCtlEvents event interface through the
 * connection-point protocol. The constructor keeps the control as an IConnectionPointContainer.
 * The first add_ call runs Init, which looks up the connection point and creates the helper list.
 * Each add_ call advises a new _IHardwareCtlEvents_SinkHelper that carries one delegate and its
 * cookie, and each remove_ call unadvises the first helper holding an equal delegate. When the
 * last helper goes, the connection point is released and both fields are nulled, so a later add_
 * starts over with Init. Every add and remove call locks on this instance.
 */
namespace VMAPPSDKLib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class _IHardwareCtlEvents_EventProvider : _IHardwareCtlEvents_Event, IDisposable {
        
        /// <summary>
        /// Set once by the constructor. Init asks it for the connection point each time the
        /// provider reconnects after its last sink was removed.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one _IHardwareCtlEvents_SinkHelper per subscription, in the order they were added.
        /// It is null before the first add_ and after the last remove_, which is how remove_ tells
        /// that there is nothing to undo.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means not connected, and the add_ methods test it to decide whether Init must run
        /// first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Runs only from an add_ method that holds the lock and only while m_ConnectionPoint is
        /// null. That is before the first subscription or after the last was removed, so replacing
        /// the list with an empty one discards no advised helper.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // Interface ID passed to FindConnectionPoint to select the event connection point from
            // the control.
            Guid eventGuid = new Guid(new byte[] {
                        164,
                        14,
                        216,
                        234,
                        206,
                        184,
                        169,
                        74,
                        131,
                        51,
                        198,
                        212,
                        200,
                        172,
                        154,
                        146});
            // If this call throws, the two assignments below are skipped. m_ConnectionPoint stays
            // null and the caller's finally still releases the lock.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref eventGuid, out connectionPoint);
            this.m_ConnectionPoint = connectionPoint;
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Each call creates its own sink and makes its own Advise call. Adding the same handler
        /// twice gives two helpers and two callbacks per event, and each remove_ call takes off one
        /// of them.
        /// </summary>
        public void add_OnItemChanging(_IHardwareCtlEvents_OnItemChangingEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IHardwareCtlEvents_SinkHelper();
                cookie = 0;
                // Advise comes before the delegate is stored. An event fired in between reaches a
                // helper whose delegate is still null, and the helper's null check turns it into a
                // no-op.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is kept on the helper because remove_OnItemChanging needs it for
                // Unadvise to detach this exact sink.
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnItemChangingDelegate = value;
                // The helper is added only after Advise succeeds, so a failed Advise leaves the
                // list unchanged.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Finds the first helper whose OnItemChanging delegate equals value and detaches it.
        /// Helpers added for other events have this field null and are skipped. If value matches
        /// nothing, or nothing was ever added, all state stays as it was.
        /// </summary>
        public void remove_OnItemChanging(_IHardwareCtlEvents_OnItemChangingEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnItemChangingDelegate != null) 
                                        && sinkHelper.m_OnItemChangingDelegate.Equals(value))) {
                                // RemoveAt shifts later indexes down, but the loop breaks right
                                // after, so the shifted items are never read.
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                                // count was read before RemoveAt, so a value above 1 means other
                                // sinks still use the connection.
                                if ((count > 1)) {
                                    break;
                                }
                                // Reached only when the removed helper was the only one. The
                                // connection point is released and both fields are reset, which
                                // returns the provider to its unconnected state.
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
        /// Follows the same pattern as add_OnItemChanging, but the new helper carries only the
        /// OnDblClick delegate, so it answers no other event.
        /// </summary>
        public void add_OnDblClick(_IHardwareCtlEvents_OnDblClickEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IHardwareCtlEvents_SinkHelper();
                cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDblClickDelegate = value;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like remove_OnItemChanging for OnDblClick delegates. Example: with three helpers,
        /// count is 3, so removing the match leaves two and the connection stays open.
        /// </summary>
        public void remove_OnDblClick(_IHardwareCtlEvents_OnDblClickEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                            if (((sinkHelper.m_OnDblClickDelegate != null) 
                                        && sinkHelper.m_OnDblClickDelegate.Equals(value))) {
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
        /// The helper forwards the coordinates, path and menu type to this handler unchanged.
        /// </summary>
        public void add_InitContextMenu(_IHardwareCtlEvents_InitContextMenuEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int cookie = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                sinkHelper = new _IHardwareCtlEvents_SinkHelper();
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
        /// The teardown test counts all helpers, not just InitContextMenu ones. With one OnDblClick
        /// helper and one InitContextMenu helper, removing the latter sees count 2 and keeps the
        /// connection.
        /// </summary>
        public void remove_InitContextMenu(_IHardwareCtlEvents_InitContextMenuEventHandler value) {
            _IHardwareCtlEvents_SinkHelper sinkHelper = null;
            int count = 0;
            int i = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    count = this.m_aEventSinkHelpers.Count;
                    i = 0;
                    if ((i < count)) {
                        do {
                            sinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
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
        /// Only casts and stores the container, so no connection point is looked up until the first
        /// add_. If the object does not implement IConnectionPointContainer, the cast throws
        /// InvalidCastException here.
        /// </summary>
        public _IHardwareCtlEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Finalize is protected, so it is called through reflection. SuppressFinalize then stops
        /// the garbage collector from finalizing this instance a second time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
