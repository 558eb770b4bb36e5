/*
 * Declares managed wrappers for a COM type library: creatable coclasses for toolbar, list, team
 * view, string collection and property objects, two button-id enumerations, and one dispatch event
 * interface with its handler delegates. Each class carries its CLSID in Guid, so constructing it
 * with new asks COM to create that object. Every extern member is supplied by the runtime, which
 * forwards the call to the COM object through the interfaces the class lists. Classes marked with
 * ComSourceInterfaces raise that sink interface's callbacks as ordinary managed events.
 */
namespace VMAPPSDKLib
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None means no extra class interface is generated, so callers reach the
    /// object only through the listed interfaces. The ComSourceInterfaces string names the sink
    /// interfaces separated by NUL characters and ended by a double NUL, here just one interface.
    /// </summary>
    [ComImport, Guid("9FF0FC31-11B0-4CC8-97CE-EE1F5F7EB3E9"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("VMAPPSDKLib._ISnapshotToolbarCtlEvents\0\0")]
    public class SnapshotToolbarCtlClass : ISnapshotToolbarCtl, SnapshotToolbarCtl, _ISnapshotToolbarCtlEvents_Event
    {
        /// <summary>
        /// DispId is the dispatch identifier COM uses to find this member when it is called through
        /// IDispatch.
        /// </summary>
        [DispId(6)]
        public virtual extern void CustomizeToolbar();
        /// <summary>
        /// Adding a handler makes the runtime attach to the object's connection point for the named
        /// sink interface.
        /// </summary>
        public virtual extern event _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    /// <summary>
    /// No ComSourceInterfaces here, so this class exposes no COM events.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), Guid("13E86A0C-FE7D-4573-A41D-6B5B00CCFE22"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class TeamListViewWndClass : ITeamListViewWnd, TeamListViewWnd
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime means the body comes from the runtime's COM
        /// call forwarding, not from managed code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetEditableTeamObj([In] IntPtr pObj);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Load();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Save();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCanAddDevice([In] int row, out bool pCanAdd);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetCanRemoveDevice([In] int row, out bool pCanRemove);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddDevice([In] int row, out int pNewRow);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RemoveDevice([In] int row);
    }

    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("92D37A66-DC23-4244-8ADD-2E8BDCAFA9B2")]
    public class VMEnumStringsClass : IVMEnumStrings, VMEnumStrings, IEnumerable
    {
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM; the custom marshaler turns the returned
        /// IEnumVARIANT into a managed IEnumerator, which is what lets foreach walk the strings.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Text crosses as a BSTR; Remove takes a position rather than a string, so removing by
        /// value needs the caller to find its index first.
        /// </summary>
        [DispId(3)]
        public virtual extern void Add([In, MarshalAs(UnmanagedType.BStr)] string text);
        [DispId(4)]
        public virtual extern void Remove([In] int index);
    }

    /// <summary>
    /// One sink interface is listed, so all six events below come from it.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("VMAPPSDKLib._IVMListCtlEvents\0\0"), Guid("E2D82F32-B4B0-4763-80D6-87323173D571"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VMListCtlClass : IVMListCtl, VMListCtl, _IVMListCtlEvents_Event
    {
        [DispId(7)]
        public virtual extern void HandleVmRename();
        [DispId(8)]
        public virtual extern void HandleNewFolder([In] bool openDialog);
        [DispId(9)]
        public virtual extern void SetSelectedItemState([In, MarshalAs(UnmanagedType.BStr)] string newState);
        /// <summary>
        /// Each delegate type names the sink method it corresponds to, so a subscriber to one event
        /// hears only that callback.
        /// </summary>
        public virtual extern event _IVMListCtlEvents_BrowseVMEventHandler BrowseVM;
        public virtual extern event _IVMListCtlEvents_ButtonClickedEventHandler ButtonClicked;
        public virtual extern event _IVMListCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
        public virtual extern event _IVMListCtlEvents_InitContextMenuEventHandler InitContextMenu;
        public virtual extern event _IVMListCtlEvents_BrowseTeamEventHandler BrowseTeam;
        public virtual extern event _IVMListCtlEvents_BrowseVMorTeamEventHandler BrowseVMorTeam;
    }

    /// <summary>
    /// Values start at 1, so a zero value of this enum matches none of the named members.
    /// </summary>
    public enum VMTabButtonId
    {
        vmtabClose = 1,
        vmtabDelete = 2,
        vmtabNew = 3,
        vmtabOpen = 4,
        vmtabEdit = 5
    }

    /// <summary>
    /// Numbered 1 through 20 with no gaps; ViewToolbarCtlClass.SetTooltip takes one of these to
    /// pick the button.
    /// </summary>
    public enum VMToolbarButtonId
    {
        vmtbNavBar = 1,
        vmtbKVM = 2,
        vmtbProjAddVM = 3,
        vmtbProjPolicies = 4,
        vmtbProjPkgNew = 5,
        vmtbFullscreen = 6,
        vmtbPowerOn = 7,
        vmtbPowerOff = 8,
        vmtbPowerSuspend = 9,
        vmtbPowerReset = 10,
        vmtbRevert = 11,
        vmtbSnapshot = 12,
        vmtbPreview = 13,
        vmtbProjSettings = 14,
        vmtbSummary = 15,
        vmtbConsole = 16,
        vmtbSnapshotMgr = 17,
        vmtbQuickMinimize = 18,
        vmtbExit = 19,
        vmtbStopMovie = 20
    }

    /// <summary>
    /// Same event wiring as the list control: both events come from one sink interface.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("49F21B2C-6877-4836-BD3A-0CA0AEC5668B"), ComSourceInterfaces("VMAPPSDKLib._IVMToolbarCtlEvents\0\0")]
    public class VMToolbarCtlClass : IVMToolbarCtl, VMToolbarCtl, _IVMToolbarCtlEvents_Event
    {
        [DispId(12)]
        public virtual extern void CustomizeToolbar();
        public virtual extern event _IVMToolbarCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
        public virtual extern event _IVMToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    [ComImport, Guid("BEF9DF7B-55D8-4AE4-ADF6-12E8D4F9A123"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("VMAPPSDKLib._IViewToolbarCtlEvents\0\0"), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class ViewToolbarCtlClass : IViewToolbarCtl, ViewToolbarCtl, _IViewToolbarCtlEvents_Event
    {
        /// <summary>
        /// ComAliasName records the type-library alias for the enum parameter, which crosses COM as
        /// its integer value.
        /// </summary>
        [DispId(5)]
        public virtual extern void SetTooltip([In, ComAliasName("VMAPPSDKLib.VMToolbarButtonId")] VMToolbarButtonId btnId, [In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(7)]
        public virtual extern void CustomizeToolbar();
        public virtual extern event _IViewToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
    }

    [ComImport, Guid("C0F98577-FC80-4D0A-86B2-6D4E045EDF8E"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VmappPropFrameClass : IVmappPropFrame, VmappPropFrame
    {
        /// <summary>
        /// Pages are added by class-name string and property objects as IUnknown; GetPage later
        /// hands a page back by index, also as IUnknown.
        /// </summary>
        [DispId(1)]
        public virtual extern void AddPage([In, MarshalAs(UnmanagedType.BStr)] string className);
        [DispId(2)]
        public virtual extern void AddObject([In, MarshalAs(UnmanagedType.IUnknown)] object propObj);
        /// <summary>
        /// Takes the parent window as an int and a BSTR caption, and returns the bool result of the
        /// COM call.
        /// </summary>
        [DispId(3)]
        public virtual extern bool Popup([In] int HwndParent, [In, MarshalAs(UnmanagedType.BStr)] string caption);
        [DispId(4)]
        public virtual extern void SetLegacyText([In, MarshalAs(UnmanagedType.BStr)] string legacyText);
        [DispId(5)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        public virtual extern object GetPage([In] int index);
        [DispId(6)]
        public virtual extern void SetSinglePageOptions([In] bool removeTab, [In] bool useTabTitle);
    }

    [ComImport, Guid("48A70F00-AE14-46CE-AC17-D2290D504B37"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VmappPropObj2Class : IVmappPropObj2, VmappPropObj2
    {
        /// <summary>
        /// UnmanagedType.Struct on object marshals the value as a VARIANT, so any type a VARIANT
        /// can hold may come back and callers must check its runtime type.
        /// </summary>
        [DispId(3)]
        public virtual extern void GetProperty([In, MarshalAs(UnmanagedType.BStr)] string name, [MarshalAs(UnmanagedType.Struct)] out object pVal);
        /// <summary>
        /// Passed by ref, so the VARIANT travels in both directions and may be changed by the
        /// callee.
        /// </summary>
        [DispId(4)]
        public virtual extern void SetProperty([In, MarshalAs(UnmanagedType.BStr)] string name, [In, MarshalAs(UnmanagedType.Struct)] ref object pVal);
    }

    [ComImport, Guid("EC891881-BE63-45CF-97C9-34615AA209C1"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class VmappPropPathClass : IVmappPropPath, VmappPropPath
    {
        /// <summary>
        /// Arguments marshaled as IDispatch must be objects that COM can reach through IDispatch.
        /// </summary>
        [DispId(11)]
        public virtual extern void InitVpxClientAppdataSchema([In, MarshalAs(UnmanagedType.IDispatch)] object newVal);
        [DispId(12)]
        public virtual extern void SetHostConfigPath([In, MarshalAs(UnmanagedType.IDispatch)] object Ctx, [In, MarshalAs(UnmanagedType.BStr)] string newVal);
        /// <summary>
        /// Named like property getters but declared as plain methods taking Ctx and path, each
        /// returning a BSTR as a managed string.
        /// </summary>
        [DispId(0x10)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_HostPath([MarshalAs(UnmanagedType.IDispatch)] object Ctx, [MarshalAs(UnmanagedType.BStr)] string path);
        [DispId(0x11)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_CfgLimitsPath([MarshalAs(UnmanagedType.IDispatch)] object Ctx, [MarshalAs(UnmanagedType.BStr)] string path);
    }

    /// <summary>
    /// A pure dispatch interface: calls arrive through IDispatch::Invoke keyed by the DispIds, so
    /// the ids, not the order of declaration, tie each method to its callback.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("EAD80EA4-B8CE-4AA9-8333-C6D4C8AC9A92"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IHardwareCtlEvents
    {
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnItemChanging();
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnDblClick();
        /// <summary>
        /// PreserveSig tells the runtime to keep this signature as written rather than rewriting it
        /// around an HRESULT return.
        /// </summary>
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), PreserveSig]
        void InitContextMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM type export; its empty parameter list
    /// matches OnDblClick.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IHardwareCtlEvents_OnDblClickEventHandler();

    /// <summary>
    /// Handler type for OnItemChanging, which likewise takes no arguments.
    /// </summary>
    [ComVisible(false)]
    public delegate void _IHardwareCtlEvents_OnItemChangingEventHandler();
}
