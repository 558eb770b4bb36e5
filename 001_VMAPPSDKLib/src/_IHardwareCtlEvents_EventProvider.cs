namespace VMAPPSDKLib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class _IHardwareCtlEvents_EventProvider : _IHardwareCtlEvents_Event, IDisposable {
        
        /// <summary>
        /// Set by the constructor and read only by Init to find the connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per subscribed handler, in subscription order. It is null before the first add
        /// and again after the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means no live connection, and the next add calls Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Finds the connection point for the event interface whose ID is in the byte array, and
        /// starts an empty sink list. If FindConnectionPoint throws, m_ConnectionPoint stays null
        /// and the next add tries again.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            Guid tmp2 = new Guid(new byte[] {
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
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp2, out tmp);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp));
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Each handler gets its own sink and its own Advise call. Adding the same handler twice
        /// connects twice, and it takes two removes to detach it.
        /// </summary>
        public void add_OnItemChanging(_IHardwareCtlEvents_OnItemChangingEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int tmp = 0;
            // Every add and remove locks this instance, so the connection point and the sink list
            // change together.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _IHardwareCtlEvents_SinkHelper = new _IHardwareCtlEvents_SinkHelper();
                tmp = 0;
                // If Advise throws, the sink never reaches the list, so no stale cookie is kept.
                this.m_ConnectionPoint.Advise(_IHardwareCtlEvents_SinkHelper, out tmp);
                _IHardwareCtlEvents_SinkHelper.m_dwCookie = tmp;
                // This is set after Advise, so an event raised in between finds a null delegate
                // and is dropped.
                _IHardwareCtlEvents_SinkHelper.m_OnItemChangingDelegate = value;
                this.m_aEventSinkHelpers.Add(_IHardwareCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes only the first sink whose delegate equals value, which means the same method and
        /// target. Removing a handler that was never added, or removing before any add, changes
        /// nothing.
        /// </summary>
        public void remove_OnItemChanging(_IHardwareCtlEvents_OnItemChangingEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _IHardwareCtlEvents_SinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            // Sinks created for the other two events hold null here and are
                            // skipped.
                            if (((_IHardwareCtlEvents_SinkHelper.m_OnItemChangingDelegate != null) 
                                        && _IHardwareCtlEvents_SinkHelper.m_OnItemChangingDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_IHardwareCtlEvents_SinkHelper.m_dwCookie);
                                // num is the count before RemoveAt, so a value above 1 means other
                                // sinks still use the connection.
                                if ((num > 1)) {
                                    break;
                                }
                                // The last sink is gone, so release the connection point and drop
                                // the list. The next add then runs Init again.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            num2 = (num2 + 1);
                        }
                        while ((num2 < num));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_OnItemChanging, but this stores the double-click handler.
        /// </summary>
        public void add_OnDblClick(_IHardwareCtlEvents_OnDblClickEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int tmp = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _IHardwareCtlEvents_SinkHelper = new _IHardwareCtlEvents_SinkHelper();
                tmp = 0;
                this.m_ConnectionPoint.Advise(_IHardwareCtlEvents_SinkHelper, out tmp);
                _IHardwareCtlEvents_SinkHelper.m_dwCookie = tmp;
                _IHardwareCtlEvents_SinkHelper.m_OnDblClickDelegate = value;
                this.m_aEventSinkHelpers.Add(_IHardwareCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same matching and teardown as remove_OnItemChanging.
        /// </summary>
        public void remove_OnDblClick(_IHardwareCtlEvents_OnDblClickEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _IHardwareCtlEvents_SinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            if (((_IHardwareCtlEvents_SinkHelper.m_OnDblClickDelegate != null) 
                                        && _IHardwareCtlEvents_SinkHelper.m_OnDblClickDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_IHardwareCtlEvents_SinkHelper.m_dwCookie);
                                if ((num > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            num2 = (num2 + 1);
                        }
                        while ((num2 < num));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_OnItemChanging. The four context-menu arguments reach value unchanged.
        /// </summary>
        public void add_InitContextMenu(_IHardwareCtlEvents_InitContextMenuEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int tmp = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _IHardwareCtlEvents_SinkHelper = new _IHardwareCtlEvents_SinkHelper();
                tmp = 0;
                this.m_ConnectionPoint.Advise(_IHardwareCtlEvents_SinkHelper, out tmp);
                _IHardwareCtlEvents_SinkHelper.m_dwCookie = tmp;
                _IHardwareCtlEvents_SinkHelper.m_InitContextMenuDelegate = value;
                this.m_aEventSinkHelpers.Add(_IHardwareCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same matching and teardown as remove_OnItemChanging.
        /// </summary>
        public void remove_InitContextMenu(_IHardwareCtlEvents_InitContextMenuEventHandler value) {
            _IHardwareCtlEvents_SinkHelper _IHardwareCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _IHardwareCtlEvents_SinkHelper = ((_IHardwareCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            if (((_IHardwareCtlEvents_SinkHelper.m_InitContextMenuDelegate != null) 
                                        && _IHardwareCtlEvents_SinkHelper.m_InitContextMenuDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_IHardwareCtlEvents_SinkHelper.m_dwCookie);
                                if ((num > 1)) {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
                            num2 = (num2 + 1);
                        }
                        while ((num2 < num));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// The cast throws InvalidCastException when container lacks IConnectionPointContainer.
        /// </summary>
        public _IHardwareCtlEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs Finalize through reflection, then suppresses finalization so it does not run a
        /// second time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
