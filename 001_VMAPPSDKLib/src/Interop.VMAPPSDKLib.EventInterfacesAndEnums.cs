/*
 * Declares the managed side of a COM event contract: dispatch-only source interfaces that a COM
 * object calls back through IDispatch, delegates that carry a single int for button events in
 * managed code, and int-valued enums whose numbers must agree with the native side. The interfaces
 * have no managed bodies. The runtime routes each incoming call by its DispId, converts BSTR
 * arguments to strings and passes ints through unchanged. No signature here takes an enum type, so
 * the enums constrain nothing at the call boundary, and any int, named or not, arrives as is.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ComVisible(false) hides this delegate from COM clients, so it serves only managed
    /// subscribers. A handler receives just the int buttonID, with no path argument.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IVMListCtlEvents_ButtonClickedEventHandler([System.Runtime.InteropServices.InAttribute()] int buttonID);
    
    /// <summary>
    /// The GUID is the interface identity a COM source matches when events are connected. If it
    /// differs from the native one, no connection is made and no events arrive. Because the
    /// interface is IDispatch-only, the DispId selects each method, not its place in the
    /// declaration.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("A536560E-5C76-463E-B803-0D0D656EF954")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _IVMStatusbarCtlEvents
    {
        /// <summary>
        /// PreserveSig with InternalCall means there is no managed body and no HRESULT-to-exception
        /// translation. VmPath arrives as a BSTR converted to a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ButtonClicked([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string VmPath, [System.Runtime.InteropServices.InAttribute()] int button);
    }
    
    /// <summary>
    /// This interface carries two events, told apart only by their DispIds, 1 and 2.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("D888B45F-C4BF-41C2-9C49-6D5F2BB4315C")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _IVMSwitchCtlEvents
    {
        /// <summary>
        /// Arguments bind by position under DispId 1. Renaming OpenedPath or buttonID changes
        /// nothing at run time, but reordering them would swap what each parameter receives.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ButtonClicked([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string OpenedPath, [System.Runtime.InteropServices.InAttribute()] int buttonID);
        
        /// <summary>
        /// x, y and MenuType are plain ints. Any MenuType value the source sends is accepted,
        /// including one outside every enum below.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void InitContextMenu([System.Runtime.InteropServices.InAttribute()] int x, [System.Runtime.InteropServices.InAttribute()] int y, [System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string objPath, [System.Runtime.InteropServices.InAttribute()] int MenuType);
    }
    
    [System.Runtime.InteropServices.GuidAttribute("0613B532-BA6B-4565-88CF-3FB1E131D1BC")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _IVMToolbarCtlEvents
    {
        
        /// <summary>
        /// Here DispId 1 is WatchReqStatus and 2 is ButtonClicked, the reverse of the switch
        /// interface. ButtonClicked cannot be assumed to be DispId 1 across these interfaces.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void WatchReqStatus([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string ReqPath);
        
        [System.Runtime.InteropServices.DispIdAttribute(2)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ButtonClicked([System.Runtime.InteropServices.InAttribute()] int button);
    }
    
    /// <summary>
    /// Its int parameter matches ButtonClicked(int button) in the toolbar event interface, so a
    /// handler of this type fits that event's argument.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IVMToolbarCtlEvents_ButtonClickedEventHandler([System.Runtime.InteropServices.InAttribute()] int button);
    
    /// <summary>
    /// A single-event interface with its own GUID. Its ButtonClicked has the same shape as the
    /// toolbar's, but the two are distinct COM interfaces.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("9813FDDD-9161-4D1E-B67B-558F38C4AF3F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _IViewToolbarCtlEvents
    {
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void ButtonClicked([System.Runtime.InteropServices.InAttribute()] int button);
    }
    
    /// <summary>
    /// Same int-only shape as the toolbar delegate, kept as a separate type for the view toolbar's
    /// ButtonClicked.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void _IViewToolbarCtlEvents_ButtonClickedEventHandler([System.Runtime.InteropServices.InAttribute()] int button);
    
    /// <summary>
    /// Reports a selection change with one BSTR argument and nothing else.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("F7998D89-E774-4F9E-AE31-0255D3817D77")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.ComImportAttribute()]
    public interface _IVmdbTreeCtlEvents
    {
        /// <summary>
        /// The only argument is VmdbPath, passed as a BSTR and received as a managed string.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AfterSelect([System.Runtime.InteropServices.InAttribute()] [System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)] string VmdbPath);
    }
    
    /// <summary>
    /// Numbered 1 to 20 with no gaps and no zero member. default of this enum is 0, which is not a
    /// named value, and casting 0 or 21 gives an unnamed value rather than an error.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0000_0001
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
        vmtbStopMovie = 20,
    }
    
    /// <summary>
    /// Runs from 16 to 19, so 0 to 15 have no name here. An uninitialised field of this type holds
    /// 0, which is also unnamed.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0000_0002
    {
        hwctlAdded = 16,
        hwctlRemoved = 17,
        hwctlReqPath = 18,
        hwctlCtx = 19,
    }
    
    /// <summary>
    /// Holds 28 contiguous members, 0 to 27. menuFavFolder is 0, so an unset field of this type
    /// reads as menuFavFolder rather than as no menu.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0000_0003
    {
        menuFavFolder = 0,
        menuTabHome = 1,
        menuFavTeam = 2,
        menuTabTeam = 3,
        menuFavVM = 4,
        menuInvVM = 5,
        menuProjlistMVM = 6,
        menuTeamVM = 7,
        menuTabVM = 8,
        menuTabMVM = 9,
        menuProjlistProj = 10,
        menuTabProj = 11,
        menuProjlistApp = 12,
        menuTabApp = 13,
        menuTabHotFix = 14,
        menuProjlistEmpty = 15,
        menuFavWhitespace = 16,
        menuInvWhitespace = 17,
        menuProjStatusMVM = 18,
        menuProjStatusMVMWhitespace = 19,
        menuProjStatusApp = 20,
        menuProjStatusImage = 21,
        menuAppStatusPolicies = 22,
        menuAppStatusPrefs = 23,
        menuMVMStatusPolicies = 24,
        menuMVMStatusHwCtl = 25,
        menuCmdbar = 26,
        menuMain = 27,
    }
    
    /// <summary>
    /// Holds 23 members, 0 to 22. pcnNone is 0, so the default value is the named pcnNone member.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0000_0004
    {
        pcnNone = 0,
        pcnVMPolicies = 1,
        pcnVMDefault = 2,
        pcnVM = 3,
        pcnAuthentication = 4,
        pcnExpiration = 5,
        pcnCopyProtect = 6,
        pcnNetwork = 7,
        pcnAppPolicies = 8,
        pcnPlayerPref = 9,
        pcnPlayerWindow = 10,
        pcnPlayerTrouble = 11,
        pcnAdminOverride = 12,
        pcnDevicePolicies = 13,
        pcnDeviceGroup = 14,
        pcnDeviceCdrom = 15,
        pcnDeviceFloppy = 16,
        pcnDeviceSerial = 17,
        pcnDeviceParallel = 18,
        pcnDeviceUSB = 19,
        pcnDeviceGenSCSI = 20,
        pcnHotFix = 21,
        pcnPrinter = 22,
    }
    
    /// <summary>
    /// Numbered 1 to 5. 0 is not a member, so default gives an unnamed value.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0277_0001
    {
        vmtabClose = 1,
        vmtabDelete = 2,
        vmtabNew = 3,
        vmtabOpen = 4,
        vmtabEdit = 5,
    }
    
    /// <summary>
    /// ctTextOnly is 0 and therefore the default. The three values name distinct kinds rather than
    /// combinable flags.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0302_0001
    {
        ctTextOnly = 0,
        ctCheckbox = 1,
        ctCheckmark = 2,
    }
    
    /// <summary>
    /// Three states rather than a bool. isUnchecked is 0 and the default, and isInvisible, 2, sits
    /// beside checked and unchecked, so a value of 2 is neither of those.
    /// </summary>
    public enum __MIDL___MIDL_itf_vmappsdk_0302_0002
    {
        isUnchecked = 0,
        isChecked = 1,
        isInvisible = 2,
    }
}
