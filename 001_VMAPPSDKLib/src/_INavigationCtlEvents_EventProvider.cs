namespace VMAPPSDKLib {
    using System;
    using System.Collections;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class _INavigationCtlEvents_EventProvider : _INavigationCtlEvents_Event, IDisposable {
        
        /// <summary>
        /// Set by the constructor and read only by Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One sink per subscribed handler. It is null until the first add, and set back to null
        /// when the last sink is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null whenever no sink is connected. Every add checks it before advising.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for the event interface whose ID is in the byte array,
        /// then creates the sink list. If the container has no such connection point,
        /// FindConnectionPoint throws and both fields keep their old values.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmp = null;
            Guid tmp2 = new Guid(new byte[] {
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
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmp2, out tmp);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(tmp));
            this.m_aEventSinkHelpers = new ArrayList();
        }
        
        /// <summary>
        /// Creates and advises a fresh sink for this handler. Duplicate adds give duplicate sinks,
        /// and each one fires.
        /// </summary>
        public void add_OnSelChanging(_INavigationCtlEvents_OnSelChangingEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int tmp = 0;
            // The lock on this serialises every add and remove on this provider.
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _INavigationCtlEvents_SinkHelper = new _INavigationCtlEvents_SinkHelper();
                tmp = 0;
                // If Advise throws, the sink is not listed, and the lock is still released by
                // finally.
                this.m_ConnectionPoint.Advise(_INavigationCtlEvents_SinkHelper, out tmp);
                _INavigationCtlEvents_SinkHelper.m_dwCookie = tmp;
                // The delegate is stored after Advise, so an event arriving between the two is
                // dropped.
                _INavigationCtlEvents_SinkHelper.m_OnSelChangingDelegate = value;
                this.m_aEventSinkHelpers.Add(_INavigationCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Detaches the first sink holding an equal delegate, then stops. Equal means the same
        /// method and target. An unknown handler, or a call before any add, leaves everything as
        /// is.
        /// </summary>
        public void remove_OnSelChanging(_INavigationCtlEvents_OnSelChangingEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _INavigationCtlEvents_SinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            // Sinks made for other navigation events have null here and never
                            // match.
                            if (((_INavigationCtlEvents_SinkHelper.m_OnSelChangingDelegate != null) 
                                        && _INavigationCtlEvents_SinkHelper.m_OnSelChangingDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_INavigationCtlEvents_SinkHelper.m_dwCookie);
                                // num was read before RemoveAt. More than 1 means the connection
                                // still serves other sinks.
                                if ((num > 1)) {
                                    break;
                                }
                                // This was the only sink, so release the connection point and null
                                // both fields. A later add starts over with Init.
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
        /// Same steps as add_OnSelChanging, for the selection-changed handler.
        /// </summary>
        public void add_OnSelChanged(_INavigationCtlEvents_OnSelChangedEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int tmp = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _INavigationCtlEvents_SinkHelper = new _INavigationCtlEvents_SinkHelper();
                tmp = 0;
                // Each Advise yields its own cookie. It is stored on the sink so that removal can
                // unadvise exactly this one.
                this.m_ConnectionPoint.Advise(_INavigationCtlEvents_SinkHelper, out tmp);
                _INavigationCtlEvents_SinkHelper.m_dwCookie = tmp;
                _INavigationCtlEvents_SinkHelper.m_OnSelChangedDelegate = value;
                this.m_aEventSinkHelpers.Add(_INavigationCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same matching and teardown as remove_OnSelChanging.
        /// </summary>
        public void remove_OnSelChanged(_INavigationCtlEvents_OnSelChangedEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _INavigationCtlEvents_SinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            if (((_INavigationCtlEvents_SinkHelper.m_OnSelChangedDelegate != null) 
                                        && _INavigationCtlEvents_SinkHelper.m_OnSelChangedDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_INavigationCtlEvents_SinkHelper.m_dwCookie);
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
        /// Same steps as add_OnSelChanging, for the page-added handler.
        /// </summary>
        public void add_OnAddPage(_INavigationCtlEvents_OnAddPageEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int tmp = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _INavigationCtlEvents_SinkHelper = new _INavigationCtlEvents_SinkHelper();
                tmp = 0;
                this.m_ConnectionPoint.Advise(_INavigationCtlEvents_SinkHelper, out tmp);
                _INavigationCtlEvents_SinkHelper.m_dwCookie = tmp;
                _INavigationCtlEvents_SinkHelper.m_OnAddPageDelegate = value;
                this.m_aEventSinkHelpers.Add(_INavigationCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same matching and teardown as remove_OnSelChanging. Only one sink goes per call.
        /// </summary>
        public void remove_OnAddPage(_INavigationCtlEvents_OnAddPageEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _INavigationCtlEvents_SinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            if (((_INavigationCtlEvents_SinkHelper.m_OnAddPageDelegate != null) 
                                        && _INavigationCtlEvents_SinkHelper.m_OnAddPageDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_INavigationCtlEvents_SinkHelper.m_dwCookie);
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
        /// Same steps as add_OnSelChanging, for the page-removed handler.
        /// </summary>
        public void add_OnRemovePage(_INavigationCtlEvents_OnRemovePageEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int tmp = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                _INavigationCtlEvents_SinkHelper = new _INavigationCtlEvents_SinkHelper();
                tmp = 0;
                this.m_ConnectionPoint.Advise(_INavigationCtlEvents_SinkHelper, out tmp);
                _INavigationCtlEvents_SinkHelper.m_dwCookie = tmp;
                _INavigationCtlEvents_SinkHelper.m_OnRemovePageDelegate = value;
                this.m_aEventSinkHelpers.Add(_INavigationCtlEvents_SinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same matching and teardown as remove_OnSelChanging.
        /// </summary>
        public void remove_OnRemovePage(_INavigationCtlEvents_OnRemovePageEventHandler value) {
            _INavigationCtlEvents_SinkHelper _INavigationCtlEvents_SinkHelper = null;
            int num = 0;
            int num2 = 0;
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    num = this.m_aEventSinkHelpers.Count;
                    num2 = 0;
                    if ((num2 < num)) {
                        do {
                            _INavigationCtlEvents_SinkHelper = ((_INavigationCtlEvents_SinkHelper)(this.m_aEventSinkHelpers[num2]));
                            if (((_INavigationCtlEvents_SinkHelper.m_OnRemovePageDelegate != null) 
                                        && _INavigationCtlEvents_SinkHelper.m_OnRemovePageDelegate.Equals(value))) {
                                this.m_aEventSinkHelpers.RemoveAt(num2);
                                this.m_ConnectionPoint.Unadvise(_INavigationCtlEvents_SinkHelper.m_dwCookie);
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
        /// The cast throws InvalidCastException when container does not provide
        /// IConnectionPointContainer. Nothing connects until the first add.
        /// </summary>
        public _INavigationCtlEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Runs Finalize through reflection, then suppresses finalization so it is not run again.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
