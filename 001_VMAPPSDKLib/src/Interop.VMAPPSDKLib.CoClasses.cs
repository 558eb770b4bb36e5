/*
 * Declares the COM interface for getting and setting named properties, then one interface per
 * native class, each marked with CoClass so that C# code can write new PolicyCtl() and get the
 * matching ...Class object. Most of these interfaces add a _..._Event interface to the method
 * interface, so one reference carries both the calls and the += event subscriptions. Only
 * IVmappPropObj2 declares members in this file; the others take all of theirs from their base
 * interfaces.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The GUID below is not the type library's: that value was not to be had here. Replace it with
    /// the IID the library registers for this interface before calling it through COM.
    /// </summary>
    [ComImport, Guid("EF98D95A-52EB-4786-AFA9-991169587939"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IVmappPropObj2
    {
        /// <summary>
        /// DispIds 3 and 4 are the same ones VmappPropObj2Class declares for these methods, so both
        /// paths reach the same native members. The out VARIANT comes back as a boxed object whose
        /// type the caller has to check.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetProperty([In, MarshalAs(UnmanagedType.BStr)] string name, [MarshalAs(UnmanagedType.Struct)] out object pVal);

        /// <summary>
        /// The ref VARIANT is marshalled both ways, so pVal can hold a different value after the
        /// call.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetProperty([In, MarshalAs(UnmanagedType.BStr)] string name, [In, MarshalAs(UnmanagedType.Struct)] ref object pVal);
    }

    /// <summary>
    /// Because of the CoClass attribute, new CheckedListViewWnd() builds a CheckedListViewWndClass
    /// and returns it typed as this interface.
    /// </summary>
    [ComImport, Guid("C5D9CFAF-8673-4DBF-AE12-904E2FD84359"), CoClass(typeof(CheckedListViewWndClass))]
    public interface CheckedListViewWnd : ICheckedListViewWnd { }

    [ComImport, Guid("1BEEEC07-FD74-4DFF-85B1-8B164E44ACF3"), CoClass(typeof(CuiHelperClass))]
    public interface CuiHelper : ICuiHelper { }

    /// <summary>
    /// _IHardwareCtlEvents_Event lets a caller hook the hardware events on the same reference that
    /// it uses for IHardwareCtl calls.
    /// </summary>
    [ComImport, Guid("D90B0628-C67A-4944-AB5B-7AB5FD7618DB"), CoClass(typeof(HardwareCtlClass))]
    public interface HardwareCtl : IHardwareCtl, _IHardwareCtlEvents_Event { }

    /// <summary>
    /// MksCompatCtl and MksCtl have the same bases and differ only in their CoClass target, so the
    /// interface named in new decides which class is created.
    /// </summary>
    [ComImport, Guid("FE87A995-28C3-4184-A5FA-FEAE6C41B502"), CoClass(typeof(MksCompatCtlClass))]
    public interface MksCompatCtl : IMksCtl, _IMksCtlEvents_Event { }

    [ComImport, Guid("FE87A995-28C3-4184-A5FA-FEAE6C41B502"), CoClass(typeof(MksCtlClass))]
    public interface MksCtl : IMksCtl, _IMksCtlEvents_Event { }

    [ComImport, Guid("1230208F-04D6-42D8-AC9A-55EBDC0D799B"), CoClass(typeof(NavigationCtlClass))]
    public interface NavigationCtl : INavigationCtl, _INavigationCtlEvents_Event { }

    /// <summary>
    /// The example program subscribes through _IPolicyCtlEvents_Event, which a PolicyCtl reference
    /// already includes.
    /// </summary>
    [ComImport, Guid("B976402C-A963-4113-8978-EA05DF59B5FC"), CoClass(typeof(PolicyCtlClass))]
    public interface PolicyCtl : IPolicyCtl, _IPolicyCtlEvents_Event { }

    [ComImport, Guid("7F60540E-FEC0-444E-875D-C35F8C280989"), CoClass(typeof(ProjCtlClass))]
    public interface ProjCtl : IProjCtl, _IProjCtlEvents_Event { }

    [ComImport, Guid("EB30342F-7FA5-42B3-921A-C851D10295F3"), CoClass(typeof(ProjToolbarCtlClass))]
    public interface ProjToolbarCtl : IProjToolbarCtl, _IProjToolbarCtlEvents_Event { }

    [ComImport, Guid("90299F87-2EF8-45D0-9EEA-0F214ABF573C"), CoClass(typeof(RegVmsCtlClass))]
    public interface RegVmsCtl : IRegVmsCtl, _IRegVmsCtlEvents_Event { }

    [ComImport, Guid("59E7BA0B-CA37-499E-84D9-0C80DD4865F5"), CoClass(typeof(SnapshotToolbarCtlClass))]
    public interface SnapshotToolbarCtl : ISnapshotToolbarCtl, _ISnapshotToolbarCtlEvents_Event { }

    [ComImport, Guid("6C0B56A1-4F21-43F0-8413-99BF2238BFD0"), CoClass(typeof(TeamListViewWndClass))]
    public interface TeamListViewWnd : ITeamListViewWnd { }

    /// <summary>
    /// VMEnumStrings is the type of the choices argument in the console's Msg event.
    /// </summary>
    [ComImport, Guid("E460F057-240E-40F1-B548-5CC6A1AA87A7"), CoClass(typeof(VMEnumStringsClass))]
    public interface VMEnumStrings : IVMEnumStrings { }

    [ComImport, Guid("F1C4477B-C357-488F-A965-355AAB458B29"), CoClass(typeof(VMListCtlClass))]
    public interface VMListCtl : IVMListCtl, _IVMListCtlEvents_Event { }

    [ComImport, Guid("CE06BB6A-6E91-412C-94A2-591E284D13F2"), CoClass(typeof(VMToolbarCtlClass))]
    public interface VMToolbarCtl : IVMToolbarCtl, _IVMToolbarCtlEvents_Event { }

    [ComImport, Guid("87461DAB-60DE-49C8-AAC7-A5D8FC1EADDD"), CoClass(typeof(ViewToolbarCtlClass))]
    public interface ViewToolbarCtl : IViewToolbarCtl, _IViewToolbarCtlEvents_Event { }

    [ComImport, Guid("5119AB89-B964-4916-9EE3-921FC6984863"), CoClass(typeof(VmappPropFrameClass))]
    public interface VmappPropFrame : IVmappPropFrame { }

    [ComImport, Guid("EF98D95A-52EB-4786-AFA9-991169587939"), CoClass(typeof(VmappPropObj2Class))]
    public interface VmappPropObj2 : IVmappPropObj2 { }

    [ComImport, Guid("82C5A726-BF8A-4FA7-8738-854D6CDDC75D"), CoClass(typeof(VmappPropPathClass))]
    public interface VmappPropPath : IVmappPropPath { }
}
