/*
 * Turns managed event subscriptions for the list control's events into COM connection-point
 * subscriptions. The constructor keeps the object's connection point container, and the first
 * handler added looks up the connection point for the events interface; every add then creates a
 * sink helper, advises it, and records its cookie and delegate. Each remove finds the first helper
 * holding an equal delegate for that event and unadvises it, and when that was the last helper it
 * releases the connection point so the next add starts over. All six events share one helper list
 * and one connection point, and every access locks on the instance.
 */
namespace VMAPPSDKLib
{
    using System;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;

    internal sealed class _IVMListCtlEvents_EventProvider : _IVMListCtlEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor from the wrapped COM object and never cleared, so Init can
        /// run again after the connection point has been released.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per added handler across all six events; it is null before the
        /// first add and again after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last helper is removed; each add tests it
        /// to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point for the events interface identified by the GUID built
        /// below and starts an empty helper list. It is called only from inside an add, with the
        /// lock held.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            Guid gid = new Guid(new byte[]{0x68, 0x3E, 0xBE, 0xDE, 0x05, 0xF4, 0x5F, 0x48, 0xA4, 0x77, 0x91, 0x4E, 0x4E, 0xCD, 0xEA, 0x69});
            // FindConnectionPoint throws if the object has no connection point for that interface,
            // so the add fails before any helper is created.
            this.m_ConnectionPointContainer.FindConnectionPoint(
                ref gid, out pCP);
            this.m_ConnectionPoint = pCP;
            // Starting a new list here matches remove, which nulls the list together with the
            // connection point.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public event _IVMListCtlEvents_BrowseVMEventHandler BrowseVM
        {
            add
            {
                lock (this)
                {
                    // This check runs on every add, so the connection point is found on the first
                    // subscription to any of the six events, not at construction.
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    // Each handler gets its own helper and its own Advise cookie, so two handlers
                    // for the same event make two separate subscriptions, and the source calls
                    // each helper.
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    // Advise hands the helper to the COM object as the sink and returns the cookie
                    // that Unadvise needs later; if Advise throws, nothing is added to the list.
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    // Only the BrowseVM delegate is set on this helper, so its other delegate
                    // fields stay null and a remove for another event never matches it.
                    eventSinkHelper.m_BrowseVMDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    // The list is null when nothing was ever added or the last helper was removed,
                    // and a remove then does nothing.
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        // The count is taken before RemoveAt, so after a match it still includes
                        // the removed helper; the break right after keeps the loop from using it
                        // again.
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            // Delegate equality compares target and method, so a new delegate
                            // built for the same handler still matches. Only the first match is
                            // removed, so a handler added twice needs two removes.
                            if ((eventSinkHelper.m_BrowseVMDelegate != null) && (eventSinkHelper.m_BrowseVMDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                // Unadvise uses the cookie stored at add time to end exactly this
                                // helper's subscription.
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                // helperCount is the count before removal, so 1 means the list is
                                // now empty. For example, with one BrowseVM handler added and then
                                // removed, helperCount is 1, the connection point is released and
                                // both fields are nulled, so the next add calls Init again. With
                                // one BrowseVM and one ButtonClicked handler, removing either sees
                                // 2 and keeps the connection.
                                if (helperCount <= 1)
                                {
                                    // ReleaseComObject drops the runtime wrapper's reference to
                                    // the connection point, which is why the field is nulled right
                                    // after.
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Uses the same subscribe and unsubscribe pattern as BrowseVM, storing the delegate in the
        /// ButtonClicked field of a new helper; it shares the helper list and connection point, so
        /// its remove releases the connection only when it holds the last helper of any event.
        /// </summary>
        public event _IVMListCtlEvents_ButtonClickedEventHandler ButtonClicked
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_ButtonClickedDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            if ((eventSinkHelper.m_ButtonClickedDelegate != null) && (eventSinkHelper.m_ButtonClickedDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the BrowseVM pattern with the WatchReqStatus field, and handlers of this event
        /// count toward the shared helper list like all the others.
        /// </summary>
        public event _IVMListCtlEvents_WatchReqStatusEventHandler WatchReqStatus
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_WatchReqStatusDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            if ((eventSinkHelper.m_WatchReqStatusDelegate != null) && (eventSinkHelper.m_WatchReqStatusDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the BrowseVM pattern with the InitContextMenu field; remove checks only this
        /// field, so a handler equal to one registered for another event is not removed here.
        /// </summary>
        public event _IVMListCtlEvents_InitContextMenuEventHandler InitContextMenu
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_InitContextMenuDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            if ((eventSinkHelper.m_InitContextMenuDelegate != null) && (eventSinkHelper.m_InitContextMenuDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the BrowseVM pattern, matching on the BrowseTeam field of each helper.
        /// </summary>
        public event _IVMListCtlEvents_BrowseTeamEventHandler BrowseTeam
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_BrowseTeamDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            if ((eventSinkHelper.m_BrowseTeamDelegate != null) && (eventSinkHelper.m_BrowseTeamDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Follows the BrowseVM pattern, matching on the BrowseVMorTeam field; this is the last of
        /// the six events that share the list.
        /// </summary>
        public event _IVMListCtlEvents_BrowseVMorTeamEventHandler BrowseVMorTeam
        {
            add
            {
                lock (this)
                {
                    if (this.m_ConnectionPoint == null)
                        this.Init();
                    _IVMListCtlEvents_SinkHelper eventSinkHelper = new _IVMListCtlEvents_SinkHelper();
                    int cookie = 0;
                    this.m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                    eventSinkHelper.m_dwCookie = cookie;
                    eventSinkHelper.m_BrowseVMorTeamDelegate = value;
                    this.m_aEventSinkHelpers.Add(eventSinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (this.m_aEventSinkHelpers != null)
                    {
                        int helperIndex = 0;
                        int helperCount = this.m_aEventSinkHelpers.Count;
                        for (; helperIndex < helperCount; helperIndex++)
                        {
                            _IVMListCtlEvents_SinkHelper eventSinkHelper = 
                                (_IVMListCtlEvents_SinkHelper)this.m_aEventSinkHelpers[helperIndex];
                            if ((eventSinkHelper.m_BrowseVMorTeamDelegate != null) && (eventSinkHelper.m_BrowseVMorTeamDelegate.Equals(value)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(helperIndex);
                                this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                                if (helperCount <= 1)
                                {
                                    Marshal.ReleaseComObject(
                                        this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
            }
        }
        
        /// <summary>
        /// Only casts the wrapped object to IConnectionPointContainer, which throws
        /// InvalidCastException if the object doesn't implement it; no connection point is looked
        /// up until the first handler is added.
        /// </summary>
        public _IVMListCtlEvents_EventProvider(
                    object RCWobj)
        {
            this.m_ConnectionPointContainer = 
                (IConnectionPointContainer)RCWobj;
        }
        
        /// <summary>
        /// Unadvises every helper still in the list and releases the connection point. A finalizer
        /// must not throw, so a failure ends it quietly.
        /// </summary>
        ~_IVMListCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    // A null connection point means no handler is registered or the last one was
                    // removed, so there is nothing to unadvise.
                    if (this.m_ConnectionPoint != null)
                    {
                        foreach (_IVMListCtlEvents_SinkHelper eventSinkHelper in this.m_aEventSinkHelpers)
                            this.m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
                        Marshal.ReleaseComObject(this.m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
        
        /// <summary>
        /// Runs the finalizer body right away by invoking Object.Finalize through reflection, which
        /// dispatches to the override above, and then tells the garbage collector not to run it
        /// again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
