/*
 * Declares the .NET side of the COM controls' outgoing events, in three layers. The first is the
 * dispatch interfaces a control calls on its sinks, the second is the delegate types handlers must
 * match, and the third is the _Event interfaces that let C# code subscribe with += and -=. The
 * ComEventInterface attribute on each _Event interface names both the COM source interface and the
 * provider class, which is how the runtime routes a subscription made on a control to that
 * provider. Each delegate repeats the parameter list of one source method, attributes included. If
 * the delegate and the method disagree in type, order or by-ref passing, the call is not received
 * as declared.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid is the interface ID the event source is matched on. Changing it breaks the match
    /// with the outgoing interface the COM control exposes.
    /// </summary>
    [Guid("D02907C8-5096-4718-88EA-E0C0D58634DF")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IPolicyCtlEvents
    {
        /// <summary>
        /// The interface is IDispatch-based, so the control selects a method by its DispId, not by
        /// its position. Renumbering or swapping DispIds sends calls to the wrong handler.
        /// PreserveSig keeps the declared void signature as it stands. pSiteStatus is passed by
        /// reference, so the value a handler stores is what the control reads back.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnSelChanging([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In] int nIndex, [In, Out] ref int pSiteStatus);

        /// <summary>
        /// Carries the same two inputs as OnSelChanging but has no by-ref status, so it cannot send
        /// anything back.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OnSelChanged([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In] int nIndex);

        /// <summary>
        /// pPolicyXml is an in/out BSTR. The control passes a string in and reads back whatever the
        /// handler leaves in it.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OpenVMConfig([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string pPolicyXml);
    }

    /// <summary>
    /// Its members are DispIds 1 to 4 in declaration order. These numbers must keep matching the
    /// ones the control invokes.
    /// </summary>
    [Guid("3A60A95E-969F-4F50-AB2E-B51FA59EB777")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IRegVmsCtlEvents
    {
        /// <summary>
        /// Of the parameters a, b, c and d, only d travels back to the control, being the only one
        /// passed by reference.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseVM([In, MarshalAs(UnmanagedType.BStr)] string a, [In, MarshalAs(UnmanagedType.BStr)] string b, [In] int c, [In, Out] ref int d);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RegVmsButtonClicked([In] int a, [In, MarshalAs(UnmanagedType.BStr)] string b);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void WatchReqStatus([In, MarshalAs(UnmanagedType.BStr)] string ReqPath);

        /// <summary>
        /// Same x, y, objPath, MenuType shape as the hardware, project, switch and registered-VMs
        /// context menu delegates. One method with that parameter list can therefore be converted
        /// to any of those delegate types.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InitContextMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);
    }

    /// <summary>
    /// The widest source interface here, with six DispIds.
    /// </summary>
    [Guid("DEBE3E68-F405-485F-A477-914E4ECDEA69")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IVMListCtlEvents
    {
        /// <summary>
        /// configid and ConfigId are two different parameters, since C# names are case-sensitive.
        /// The first is a BSTR input; the second is an in/out BSTR the handler may replace. pOK is
        /// a separate in/out int.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseVM([In, MarshalAs(UnmanagedType.BStr)] string appname, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In, MarshalAs(UnmanagedType.BStr)] string filter, [In, MarshalAs(UnmanagedType.BStr)] string configpath, [In] int ConfigRequired, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string ConfigId, [In, Out] ref int pOK);

        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClicked([In] int Kind);

        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void WatchReqStatus([In, MarshalAs(UnmanagedType.BStr)] string _reqXml);

        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InitContextMenu([In] int X, [In] int Y, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In] int Type);

        /// <summary>
        /// Takes the same five inputs and pOK as BrowseVM, but no in/out ConfigId, so a handler can
        /// only report back through pOK.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseTeam([In, MarshalAs(UnmanagedType.BStr)] string appname, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In, MarshalAs(UnmanagedType.BStr)] string filter, [In, MarshalAs(UnmanagedType.BStr)] string configpath, [In] int ConfigRequired, [In, Out] ref int pOK);

        /// <summary>
        /// Keeps only appname, ConfigRequired and the in/out pOK.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseVMorTeam([In, MarshalAs(UnmanagedType.BStr)] string appname, [In] int ConfigRequired, [In, Out] ref int pOK);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type export; it exists only for .NET
    /// subscribers.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IHardwareCtlEvents_InitContextMenuEventHandler([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);

    /// <summary>
    /// Hands over the choices as a VMEnumStrings COM interface and takes two values back by
    /// reference, suppress and choice. The delegate returns void, so a handler answers only by
    /// writing into those refs.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IMksCtlEvents_MsgEventHandler([In, MarshalAs(UnmanagedType.BStr)] string text, [In, MarshalAs(UnmanagedType.BStr)] string msgType, [In, MarshalAs(UnmanagedType.BStr)] string choiceType, [In, MarshalAs(UnmanagedType.Interface)] VMEnumStrings choices, [In] int defaultChoice, [In] int cancelChoice, [In, Out] ref int suppress, [In, Out] ref int choice);

    [ComVisible(false)]
    public delegate void _IMksCtlEvents_InitContextMenuEventHandler([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string VmPath, [In] int MenuType);

    /// <summary>
    /// page is a raw IUnknown wrapped in object. A handler must cast it to a COM interface it knows
    /// before calling anything on it.
    /// </summary>
    [ComVisible(false)]
    public delegate void _INavigationCtlEvents_OnSelChangedEventHandler([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);

    [ComVisible(false)]
    public delegate void _INavigationCtlEvents_OnAddPageEventHandler([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);

    [ComVisible(false)]
    public delegate void _INavigationCtlEvents_OnRemovePageEventHandler([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);

    /// <summary>
    /// When one delegate instance holds several handlers, the ref pSiteStatus passes through them
    /// in subscription order. Each handler sees the previous one's write, and the last write is the
    /// value that comes back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IPolicyCtlEvents_OnSelChangingEventHandler([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In] int nIndex, [In, Out] ref int pSiteStatus);

    [ComVisible(false)]
    public delegate void _IPolicyCtlEvents_OnSelChangedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In] int nIndex);

    [ComVisible(false)]
    public delegate void _IPolicyCtlEvents_OpenVMConfigEventHandler([In, MarshalAs(UnmanagedType.BStr)] string pAppname, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string pPolicyXml);

    /// <summary>
    /// failed is an in/out int the handler sets. BrowseProjApp has this exact shape.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IProjCtlEvents_BrowseProjEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] ref int failed);

    [ComVisible(false)]
    public delegate void _IProjCtlEvents_BrowseProjAppEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] ref int failed);

    /// <summary>
    /// Adds an in/out bstrVmPath before failed, so a handler can return a path as well as the
    /// failure flag.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IProjCtlEvents_BrowseProjMVMEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string bstrVmPath, [In, Out] ref int failed);

    [ComVisible(false)]
    public delegate void _IProjCtlEvents_InitContextMenuEventHandler([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);

    /// <summary>
    /// Passes only mvmPath and takes nothing back.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IProjCtlEvents_RemoveProjMVMEventHandler([In, MarshalAs(UnmanagedType.BStr)] string mvmPath);

    /// <summary>
    /// Keeps the a, b, c, d names of _IRegVmsCtlEvents.BrowseVM; d is the only value a handler can
    /// return.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IRegVmsCtlEvents_BrowseVMEventHandler([In, MarshalAs(UnmanagedType.BStr)] string a, [In, MarshalAs(UnmanagedType.BStr)] string b, [In] int c, [In, Out] ref int d);

    [ComVisible(false)]
    public delegate void _IRegVmsCtlEvents_RegVmsButtonClickedEventHandler([In] int a, [In, MarshalAs(UnmanagedType.BStr)] string b);

    [ComVisible(false)]
    public delegate void _IRegVmsCtlEvents_WatchReqStatusEventHandler([In, MarshalAs(UnmanagedType.BStr)] string ReqPath);

    [ComVisible(false)]
    public delegate void _IRegVmsCtlEvents_InitContextMenuEventHandler([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);

    /// <summary>
    /// Must match _IVMListCtlEvents.BrowseVM exactly, including the case-differing pair configid
    /// and ConfigId and the two trailing by-ref parameters.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IVMListCtlEvents_BrowseVMEventHandler([In, MarshalAs(UnmanagedType.BStr)] string appname, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In, MarshalAs(UnmanagedType.BStr)] string filter, [In, MarshalAs(UnmanagedType.BStr)] string configpath, [In] int ConfigRequired, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string ConfigId, [In, Out] ref int pOK);

    [ComVisible(false)]
    public delegate void _IVMListCtlEvents_WatchReqStatusEventHandler([In, MarshalAs(UnmanagedType.BStr)] string _reqXml);

    [ComVisible(false)]
    public delegate void _IVMListCtlEvents_InitContextMenuEventHandler([In] int X, [In] int Y, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In] int Type);

    [ComVisible(false)]
    public delegate void _IVMListCtlEvents_BrowseTeamEventHandler([In, MarshalAs(UnmanagedType.BStr)] string appname, [In, MarshalAs(UnmanagedType.BStr)] string configid, [In, MarshalAs(UnmanagedType.BStr)] string filter, [In, MarshalAs(UnmanagedType.BStr)] string configpath, [In] int ConfigRequired, [In, Out] ref int pOK);

    [ComVisible(false)]
    public delegate void _IVMListCtlEvents_BrowseVMorTeamEventHandler([In, MarshalAs(UnmanagedType.BStr)] string appname, [In] int ConfigRequired, [In, Out] ref int pOK);

    /// <summary>
    /// Passes an OpenedPath string together with a button ID, unlike InitContextMenu's
    /// coordinates-and-path form on the same control.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IVMSwitchCtlEvents_ButtonClickedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string OpenedPath, [In] int buttonID);

    [ComVisible(false)]
    public delegate void _IVMSwitchCtlEvents_InitContextMenuEventHandler([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);

    [ComVisible(false)]
    public delegate void _IVMToolbarCtlEvents_WatchReqStatusEventHandler([In, MarshalAs(UnmanagedType.BStr)] string ReqPath);

    /// <summary>
    /// Delivers a single VmdbPath string; this is the one event of the VMDB tree control.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IVmdbTreeCtlEvents_AfterSelectEventHandler([In, MarshalAs(UnmanagedType.BStr)] string VmdbPath);

    /// <summary>
    /// Pairs this event interface with _IHardwareCtlEvents as the source and
    /// _IHardwareCtlEvents_EventProvider as the class that implements its events. Renaming either
    /// type means updating the typeof here.
    /// </summary>
    [ComEventInterface(typeof(_IHardwareCtlEvents), typeof(_IHardwareCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IHardwareCtlEvents_Event
    {
        event _IHardwareCtlEvents_OnItemChangingEventHandler OnItemChanging;
        event _IHardwareCtlEvents_OnDblClickEventHandler OnDblClick;
        event _IHardwareCtlEvents_InitContextMenuEventHandler InitContextMenu;
    }

    /// <summary>
    /// Six events, one for each explicit accessor in _IMksCtlEvents_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_IMksCtlEvents), typeof(_IMksCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IMksCtlEvents_Event
    {
        event _IMksCtlEvents_VirtualScreenResizedEventHandler VirtualScreenResized;
        event _IMksCtlEvents_InputGrabChangedEventHandler InputGrabChanged;
        event _IMksCtlEvents_MsgEventHandler Msg;
        event _IMksCtlEvents_InitContextMenuEventHandler InitContextMenu;
        event _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler EnterMultiMKSSplitterMoved;
        event _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler ExitMultiMKSSplitterMoved;
    }

    [ComEventInterface(typeof(_INavigationCtlEvents), typeof(_INavigationCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _INavigationCtlEvents_Event
    {
        event _INavigationCtlEvents_OnSelChangingEventHandler OnSelChanging;
        event _INavigationCtlEvents_OnSelChangedEventHandler OnSelChanged;
        event _INavigationCtlEvents_OnAddPageEventHandler OnAddPage;
        event _INavigationCtlEvents_OnRemovePageEventHandler OnRemovePage;
    }

    /// <summary>
    /// The source interface _IPolicyCtlEvents and all three delegates it needs are declared in this
    /// file, so the three layers can be checked against each other here.
    /// </summary>
    [ComEventInterface(typeof(_IPolicyCtlEvents), typeof(_IPolicyCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IPolicyCtlEvents_Event
    {
        event _IPolicyCtlEvents_OnSelChangingEventHandler OnSelChanging;
        event _IPolicyCtlEvents_OnSelChangedEventHandler OnSelChanged;
        event _IPolicyCtlEvents_OpenVMConfigEventHandler OpenVMConfig;
    }

    [ComEventInterface(typeof(_IProjCtlEvents), typeof(_IProjCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IProjCtlEvents_Event
    {
        event _IProjCtlEvents_BrowseProjEventHandler BrowseProj;
        event _IProjCtlEvents_BrowseProjAppEventHandler BrowseProjApp;
        event _IProjCtlEvents_BrowseProjMVMEventHandler BrowseProjMVM;
        event _IProjCtlEvents_InitContextMenuEventHandler InitContextMenu;
        event _IProjCtlEvents_RemoveProjMVMEventHandler RemoveProjMVM;
    }

    /// <summary>
    /// A one-event interface exposing only ButtonClicked, like the quick-switch, snapshot and view
    /// toolbar ones.
    /// </summary>
    [ComEventInterface(typeof(_IProjToolbarCtlEvents), typeof(_IProjToolbarCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IProjToolbarCtlEvents_Event
    {
        event _IProjToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    [ComEventInterface(typeof(_IQuickSwitchToolbarCtlEvents), typeof(_IQuickSwitchToolbarCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IQuickSwitchToolbarCtlEvents_Event
    {
        event _IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    [ComEventInterface(typeof(_IRegVmsCtlEvents), typeof(_IRegVmsCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IRegVmsCtlEvents_Event
    {
        event _IRegVmsCtlEvents_BrowseVMEventHandler BrowseVM;
        event _IRegVmsCtlEvents_RegVmsButtonClickedEventHandler RegVmsButtonClicked;
        event _IRegVmsCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
        event _IRegVmsCtlEvents_InitContextMenuEventHandler InitContextMenu;
    }

    [ComEventInterface(typeof(_ISnapshotToolbarCtlEvents), typeof(_ISnapshotToolbarCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _ISnapshotToolbarCtlEvents_Event
    {
        event _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    /// <summary>
    /// Six events, in the same order as DispIds 1 to 6 of _IVMListCtlEvents.
    /// </summary>
    [ComEventInterface(typeof(_IVMListCtlEvents), typeof(_IVMListCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IVMListCtlEvents_Event
    {
        event _IVMListCtlEvents_BrowseVMEventHandler BrowseVM;
        event _IVMListCtlEvents_ButtonClickedEventHandler ButtonClicked;
        event _IVMListCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
        event _IVMListCtlEvents_InitContextMenuEventHandler InitContextMenu;
        event _IVMListCtlEvents_BrowseTeamEventHandler BrowseTeam;
        event _IVMListCtlEvents_BrowseVMorTeamEventHandler BrowseVMorTeam;
    }

    [ComEventInterface(typeof(_IVMSwitchCtlEvents), typeof(_IVMSwitchCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IVMSwitchCtlEvents_Event
    {
        event _IVMSwitchCtlEvents_ButtonClickedEventHandler ButtonClicked;
        event _IVMSwitchCtlEvents_InitContextMenuEventHandler InitContextMenu;
    }

    /// <summary>
    /// Pairs WatchReqStatus, whose delegate takes ReqPath, with ButtonClicked.
    /// </summary>
    [ComEventInterface(typeof(_IVMToolbarCtlEvents), typeof(_IVMToolbarCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IVMToolbarCtlEvents_Event
    {
        event _IVMToolbarCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
        event _IVMToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    [ComEventInterface(typeof(_IViewToolbarCtlEvents), typeof(_IViewToolbarCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IViewToolbarCtlEvents_Event
    {
        event _IViewToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    /// <summary>
    /// Subscriptions to AfterSelect go through the explicit accessor in
    /// _IVmdbTreeCtlEvents_EventProvider, which forwards to add_AfterSelect and remove_AfterSelect.
    /// </summary>
    [ComEventInterface(typeof(_IVmdbTreeCtlEvents), typeof(_IVmdbTreeCtlEvents_EventProvider))]
    [ComVisible(false)]
    public interface _IVmdbTreeCtlEvents_Event
    {
        event _IVmdbTreeCtlEvents_AfterSelectEventHandler AfterSelect;
    }
}
