/*
 * Bridges .NET events to COM connection points for several control event sources. Each explicit
 * event accessor here passes the subscriber's delegate to the provider's add_X or remove_X method,
 * and the finalizer undoes the connections still recorded. The two halves share m_ConnectionPoint
 * and the list m_aEventSinkHelpers, in which each sink helper carries the cookie for one
 * connection. All nine classes repeat one pattern and differ only in the sink helper type and the
 * set of events, so a change to one finalizer usually needs the same change in the rest.
 */
namespace VMAPPSDKLib
{
    using System;
    using System.Runtime.InteropServices;

    // The parts of the event providers that their own files lack: the _Event interface's events
    // for the providers written with add_X/remove_X methods (each event calls those methods), and
    // the finalizer that Dispose runs. The finalizer Unadvises every sink still in the list and
    // releases the connection point; a finalizer must not throw, so a failure ends it quietly.

    internal sealed partial class _IVmdbTreeCtlEvents_EventProvider
    {
        /// <summary>
        /// This is an explicit interface member, so += and -= on AfterSelect compile only through a
        /// _IVmdbTreeCtlEvents_Event reference. The accessor adds no logic of its own; any checking
        /// or connecting is left to add_AfterSelect and remove_AfterSelect.
        /// </summary>
        event _IVmdbTreeCtlEvents_AfterSelectEventHandler _IVmdbTreeCtlEvents_Event.AfterSelect { add { add_AfterSelect(value); } remove { remove_AfterSelect(value); } }

        /// <summary>
        /// Runs on the finalizer thread when the garbage collector chooses. Nothing may be assumed
        /// about which thread advised the sinks, or whether other finalizable objects are still
        /// alive.
        /// </summary>
        ~_IVmdbTreeCtlEvents_EventProvider()
        {
            // Locks on the provider instance itself, so teardown cannot interleave with other code
            // holding the same monitor on this object.
            lock (this)
            {
                // One try wraps both the loop and the release, so the first exception skips every
                // step after it. For example, with three sinks whose second Unadvise throws, the
                // third Unadvise and the ReleaseComObject call never run.
                try
                {
                    // When no connection point is held, there is nothing to undo and the sink list
                    // is not read.
                    if (m_ConnectionPoint != null)
                    {
                        // Each sink's m_dwCookie is the key Unadvise uses to pick which connection
                        // to drop. An empty list goes straight to the release.
                        foreach (_IVmdbTreeCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        // Drops this wrapper's reference to the COM connection point.
                        // m_ConnectionPoint itself is left non-null, so any later call through it
                        // after the count reaches zero fails.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IMksCtlEvents_EventProvider
    {
        /// <summary>
        /// Six events, each forwarded unchanged to its add_/remove_ pair. Because the class
        /// implements _IMksCtlEvents_Event explicitly, every event added to that interface needs a
        /// matching accessor before the class compiles.
        /// </summary>
        event _IMksCtlEvents_VirtualScreenResizedEventHandler _IMksCtlEvents_Event.VirtualScreenResized { add { add_VirtualScreenResized(value); } remove { remove_VirtualScreenResized(value); } }
        event _IMksCtlEvents_InputGrabChangedEventHandler _IMksCtlEvents_Event.InputGrabChanged { add { add_InputGrabChanged(value); } remove { remove_InputGrabChanged(value); } }
        event _IMksCtlEvents_MsgEventHandler _IMksCtlEvents_Event.Msg { add { add_Msg(value); } remove { remove_Msg(value); } }
        event _IMksCtlEvents_InitContextMenuEventHandler _IMksCtlEvents_Event.InitContextMenu { add { add_InitContextMenu(value); } remove { remove_InitContextMenu(value); } }
        event _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler _IMksCtlEvents_Event.EnterMultiMKSSplitterMoved { add { add_EnterMultiMKSSplitterMoved(value); } remove { remove_EnterMultiMKSSplitterMoved(value); } }
        event _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler _IMksCtlEvents_Event.ExitMultiMKSSplitterMoved { add { add_ExitMultiMKSSplitterMoved(value); } remove { remove_ExitMultiMKSSplitterMoved(value); } }

        /// <summary>
        /// Same teardown as the other providers, walking _IMksCtlEvents_SinkHelper entries.
        /// </summary>
        ~_IMksCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IMksCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IQuickSwitchToolbarCtlEvents_EventProvider
    {
        /// <summary>
        /// The only event of _IQuickSwitchToolbarCtlEvents_Event, so this accessor is the sole
        /// subscription path for that interface.
        /// </summary>
        event _IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler _IQuickSwitchToolbarCtlEvents_Event.ButtonClicked { add { add_ButtonClicked(value); } remove { remove_ButtonClicked(value); } }

        /// <summary>
        /// The catch below is empty because an exception escaping a finalizer would end the
        /// process.
        /// </summary>
        ~_IQuickSwitchToolbarCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IQuickSwitchToolbarCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IVMSwitchCtlEvents_EventProvider
    {
        /// <summary>
        /// Covers both members of _IVMSwitchCtlEvents_Event, ButtonClicked and InitContextMenu,
        /// each passing the delegate straight through.
        /// </summary>
        event _IVMSwitchCtlEvents_ButtonClickedEventHandler _IVMSwitchCtlEvents_Event.ButtonClicked { add { add_ButtonClicked(value); } remove { remove_ButtonClicked(value); } }
        event _IVMSwitchCtlEvents_InitContextMenuEventHandler _IVMSwitchCtlEvents_Event.InitContextMenu { add { add_InitContextMenu(value); } remove { remove_InitContextMenu(value); } }

        /// <summary>
        /// Same teardown, over _IVMSwitchCtlEvents_SinkHelper entries.
        /// </summary>
        ~_IVMSwitchCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IVMSwitchCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IHardwareCtlEvents_EventProvider
    {
        /// <summary>
        /// Three accessors, one for each event of _IHardwareCtlEvents_Event.
        /// </summary>
        event _IHardwareCtlEvents_OnItemChangingEventHandler _IHardwareCtlEvents_Event.OnItemChanging { add { add_OnItemChanging(value); } remove { remove_OnItemChanging(value); } }
        event _IHardwareCtlEvents_OnDblClickEventHandler _IHardwareCtlEvents_Event.OnDblClick { add { add_OnDblClick(value); } remove { remove_OnDblClick(value); } }
        event _IHardwareCtlEvents_InitContextMenuEventHandler _IHardwareCtlEvents_Event.InitContextMenu { add { add_InitContextMenu(value); } remove { remove_InitContextMenu(value); } }

        /// <summary>
        /// Same teardown, over _IHardwareCtlEvents_SinkHelper entries.
        /// </summary>
        ~_IHardwareCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IHardwareCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _INavigationCtlEvents_EventProvider
    {
        /// <summary>
        /// OnSelChanged, OnAddPage and OnRemovePage share one handler shape, (linkID, page), where
        /// page arrives as an IUnknown-marshalled object.
        /// </summary>
        event _INavigationCtlEvents_OnSelChangingEventHandler _INavigationCtlEvents_Event.OnSelChanging { add { add_OnSelChanging(value); } remove { remove_OnSelChanging(value); } }
        event _INavigationCtlEvents_OnSelChangedEventHandler _INavigationCtlEvents_Event.OnSelChanged { add { add_OnSelChanged(value); } remove { remove_OnSelChanged(value); } }
        event _INavigationCtlEvents_OnAddPageEventHandler _INavigationCtlEvents_Event.OnAddPage { add { add_OnAddPage(value); } remove { remove_OnAddPage(value); } }
        event _INavigationCtlEvents_OnRemovePageEventHandler _INavigationCtlEvents_Event.OnRemovePage { add { add_OnRemovePage(value); } remove { remove_OnRemovePage(value); } }

        /// <summary>
        /// Same teardown, over _INavigationCtlEvents_SinkHelper entries.
        /// </summary>
        ~_INavigationCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_INavigationCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IRegVmsCtlEvents_EventProvider
    {
        /// <summary>
        /// These four accessors cover every event of _IRegVmsCtlEvents_Event.
        /// </summary>
        event _IRegVmsCtlEvents_BrowseVMEventHandler _IRegVmsCtlEvents_Event.BrowseVM { add { add_BrowseVM(value); } remove { remove_BrowseVM(value); } }
        event _IRegVmsCtlEvents_RegVmsButtonClickedEventHandler _IRegVmsCtlEvents_Event.RegVmsButtonClicked { add { add_RegVmsButtonClicked(value); } remove { remove_RegVmsButtonClicked(value); } }
        event _IRegVmsCtlEvents_WatchReqStatusEventHandler _IRegVmsCtlEvents_Event.WatchReqStatus { add { add_WatchReqStatus(value); } remove { remove_WatchReqStatus(value); } }
        event _IRegVmsCtlEvents_InitContextMenuEventHandler _IRegVmsCtlEvents_Event.InitContextMenu { add { add_InitContextMenu(value); } remove { remove_InitContextMenu(value); } }

        /// <summary>
        /// Same teardown, over _IRegVmsCtlEvents_SinkHelper entries.
        /// </summary>
        ~_IRegVmsCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IRegVmsCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IProjToolbarCtlEvents_EventProvider
    {
        /// <summary>
        /// Same teardown, over _IProjToolbarCtlEvents_SinkHelper entries. Like every finalizer
        /// here, it leaves the list itself untouched.
        /// </summary>
        ~_IProjToolbarCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IProjToolbarCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

    internal sealed partial class _IViewToolbarCtlEvents_EventProvider
    {
        /// <summary>
        /// Identical to the others apart from the element type. The foreach converts each list
        /// entry to _IViewToolbarCtlEvents_SinkHelper, so an entry of any other type would throw
        /// InvalidCastException and end teardown through the catch.
        /// </summary>
        ~_IViewToolbarCtlEvents_EventProvider()
        {
            lock (this)
            {
                try
                {
                    if (m_ConnectionPoint != null)
                    {
                        foreach (_IViewToolbarCtlEvents_SinkHelper sink in m_aEventSinkHelpers)
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                    }
                }
                catch (Exception)
                {
                }
            }
        }
    }

}
