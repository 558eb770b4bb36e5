/*
 * Declares managed views of native COM interfaces, so .NET code can call native controls and
 * helpers through runtime-callable wrappers. Each method is marked InternalCall with the Runtime
 * code type, so the CLR forwards the call to the COM object and no managed body exists. ICuiHelper
 * hands out an ICuiTeamHelper for a raw team pointer, and that helper runs wizards and applies
 * edits; the other interfaces each expose a few commands on separate controls. No method uses
 * PreserveSig, so a failing HRESULT is thrown as an exception, and a returned bool comes from the
 * native trailing out value.
 */
namespace VMAPPSDKLib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Only FDual is set here. The other interfaces also set FDispatchable.
    /// </summary>
    [Guid("1BEEEC07-FD74-4DFF-85B1-8B164E44ACF3")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual)]
    public interface ICuiHelper {
        
        /// <summary>
        /// Early-bound calls pick the native slot by the order methods are declared in the
        /// interface, not by DispId, so inserting or reordering methods here would call the wrong
        /// entry. The DispId only matters for late-bound IDispatch calls. MarshalAs IUnknown passes
        /// the object's IUnknown pointer rather than an IDispatch or VARIANT.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCuiHelperImpl([In()] [MarshalAs(UnmanagedType.IUnknown)] object pHelperImplUnk);
        
        /// <summary>
        /// Takes one string and returns another through the out parameter; the marshaler turns the
        /// returned BSTR into a managed string and frees the native copy.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTeamFromVM([In()] [MarshalAs(UnmanagedType.BStr)] string teamVmPath, [MarshalAs(UnmanagedType.BStr)] out string pteamCfgFile);
        
        /// <summary>
        /// A single call fills both out strings for the entry chosen by index.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTeamLAN([In()] [MarshalAs(UnmanagedType.BStr)] string teamCfgFile, [In()] int index, [MarshalAs(UnmanagedType.BStr)] out string pLanName, [MarshalAs(UnmanagedType.BStr)] out string pNetworkID);
        
        /// <summary>
        /// The IntPtr crosses as a raw value that the marshaler neither reference-counts nor
        /// checks, so the caller stays responsible for what it points to. The returned interface
        /// arrives wrapped in a runtime-callable wrapper.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTeamHelper([In()] System.IntPtr teamEditable, [MarshalAs(UnmanagedType.Interface)] out VMAPPSDKLib.ICuiTeamHelper ppTeamHelper);
    }
    
    /// <summary>
    /// GetTeamHelper returns this interface; SetTeamEditable and GetTeamEditable exchange the same
    /// kind of raw pointer that GetTeamHelper takes.
    /// </summary>
    [Guid("C17A4903-E945-4703-86E0-29C4609968FF")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual)]
    public interface ICuiTeamHelper {
        
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetTeamEditable([In()] System.IntPtr teamEditable);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTeamEditable(out System.IntPtr teamEditable);
        
        /// <summary>
        /// The wizard's only result is the path string in the out parameter.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NewVMWizard([MarshalAs(UnmanagedType.BStr)] out string pcfgPath);
        
        /// <summary>
        /// Takes the source path and returns the clone's path through the out parameter.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CloneVMWizard([In()] [MarshalAs(UnmanagedType.BStr)] string cfgPath, [MarshalAs(UnmanagedType.BStr)] out string pcfgClonePath);
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Apply([In()] int hEvent);
    }
    
    /// <summary>
    /// Without an InterfaceType attribute the runtime treats the interface as dual, the layout that
    /// the FDual flag also records.
    /// </summary>
    [Guid("D90B0628-C67A-4944-AB5B-7AB5FD7618DB")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IHardwareCtl {
        
        /// <summary>
        /// DispId 8 is declared before DispId 4 because slot order follows declaration order, not
        /// DispId order.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetErrorItem();
        
        /// <summary>
        /// ComAliasName keeps the type library's name for the enum parameter; the value crosses as
        /// its underlying integer.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Refresh([In()] [ComAliasName("VMAPPSDKLib.HardwareCtlRefreshType")] VMAPPSDKLib.HardwareCtlRefreshType reason);
    }
    
    [Guid("508A6008-BD6A-4237-B9EF-0551469DCA21")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IHardwareCtlContainer {
        
        /// <summary>
        /// The native out value becomes the return value. In a COM interface a bool is marshaled as
        /// VARIANT_BOOL by default, so native true (-1) arrives as true.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ApplyCurPage();
    }
    
    [Guid("FE87A995-28C3-4184-A5FA-FEAE6C41B502")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IMksCtl {
        
        /// <summary>
        /// The bool argument is also sent as VARIANT_BOOL.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ReleaseInput([In()] bool release);
        
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SendCAD();
        
        [DispId(13)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetTeam();
    }
    
    [Guid("1230208F-04D6-42D8-AC9A-55EBDC0D799B")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface INavigationCtl {
        
        /// <summary>
        /// Callers may omit the last three arguments: AddLink("x", page, 7) sends parent -1,
        /// insertAfter 0 and enabled 1. propPage crosses as its IUnknown pointer.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddLink([In()] [MarshalAs(UnmanagedType.BStr)] string name, [In()] [MarshalAs(UnmanagedType.IUnknown)] object propPage, [In()] int linkID, [In()] [Optional()] [DefaultParameterValue(-1)] int parent, [In()] [Optional()] [DefaultParameterValue(0)] int insertAfter, [In()] [Optional()] [DefaultParameterValue(1)] int enabled);
        
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveLink([In()] int linkID);
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveInactiveLinks();
        
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Clear();
        
        /// <summary>
        /// EnableLink(id) with enable omitted sends 1.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EnableLink([In()] int linkID, [In()] [Optional()] [DefaultParameterValue(1)] int enable);
        
        /// <summary>
        /// ActivateLink(id) with force omitted sends 0.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ActivateLink([In()] int linkID, [In()] [Optional()] [DefaultParameterValue(0)] int force);
    }
    
    [Guid("B976402C-A963-4113-8978-EA05DF59B5FC")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IPolicyCtl {
        
        /// <summary>
        /// Add is sent as VARIANT_BOOL together with the item path.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddVMPolicies([In()] [MarshalAs(UnmanagedType.BStr)] string itemPath, [In()] bool Add);
        
        /// <summary>
        /// Selects by path and node number; expand is a VARIANT_BOOL flag.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SelectItem([In()] [MarshalAs(UnmanagedType.BStr)] string itemPath, [In()] int node, [In()] bool expand);
    }
    
    [Guid("7F60540E-FEC0-444E-875D-C35F8C280989")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IProjCtl {
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void EditProjName();
    }
    
    [Guid("EB30342F-7FA5-42B3-921A-C851D10295F3")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IProjToolbarCtl {
        
        /// <summary>
        /// CustomizeToolbar also appears on ISnapshotToolbarCtl and IVMToolbarCtl with DispIds 6
        /// and 12, so a late-bound caller must use the id of the interface it holds.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CustomizeToolbar();
    }
    
    [Guid("90299F87-2EF8-45D0-9EEA-0F214ABF573C")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IRegVmsCtl {
        
        /// <summary>
        /// IVMListCtl declares HandleVmRename with the same DispId 7.
        /// </summary>
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HandleVmRename();
    }
    
    [Guid("59E7BA0B-CA37-499E-84D9-0C80DD4865F5")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface ISnapshotToolbarCtl {
        
        [DispId(6)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CustomizeToolbar();
    }
    
    /// <summary>
    /// None of its methods carries a DispId or TypeLibType flags, so early-bound calls depend
    /// entirely on the declaration order below.
    /// </summary>
    [Guid("6C0B56A1-4F21-43F0-8413-99BF2238BFD0")]
    [InterfaceType(ComInterfaceType.InterfaceIsDual)]
    [ComImport()]
    public interface ITeamListViewWnd {
        
        /// <summary>
        /// Takes a raw pointer that the marshaler passes unchanged, as SetTeamEditable does.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetEditableTeamObj([In()] System.IntPtr pObj);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Load();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Save();
        
        /// <summary>
        /// Each query answers for one row index through an out bool, so a caller can test a row
        /// before calling AddDevice on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCanAddDevice([In()] int row, out bool pCanAdd);
        
        /// <summary>
        /// Use this to test a row before calling RemoveDevice on it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCanRemoveDevice([In()] int row, out bool pCanRemove);
        
        /// <summary>
        /// The index of the row that was added comes back through pNewRow.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddDevice([In()] int row, out int pNewRow);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveDevice([In()] int row);
    }
    
    /// <summary>
    /// Extends IEnumerable so a foreach loop can walk the native collection; each item arrives as
    /// object and needs a cast to string.
    /// </summary>
    [Guid("E460F057-240E-40F1-B548-5CC6A1AA87A7")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IVMEnumStrings : System.Collections.IEnumerable {
        
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the native
        /// IEnumVARIANT in a managed IEnumerator. The new modifier hides the inherited
        /// IEnumerable.GetEnumerator so this marshaled version is the one called.
        /// </summary>
        [DispId(-4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler" +
            ", CustomMarshalers, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d" +
            "50a3a")]
        new System.Collections.IEnumerator GetEnumerator();
        
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Add([In()] [MarshalAs(UnmanagedType.BStr)] string text);
        
        /// <summary>
        /// Removal is by int index, not by the text given to Add.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Remove([In()] int index);
    }
    
    [Guid("F1C4477B-C357-488F-A965-355AAB458B29")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IVMListCtl {
        
        [DispId(7)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HandleVmRename();
        
        /// <summary>
        /// openDialog crosses as VARIANT_BOOL.
        /// </summary>
        [DispId(8)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HandleNewFolder([In()] bool openDialog);
        
        /// <summary>
        /// The new state crosses as a BSTR that the marshaler builds from the managed string.
        /// </summary>
        [DispId(9)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetSelectedItemState([In()] [MarshalAs(UnmanagedType.BStr)] string newState);
    }
    
    [Guid("CE06BB6A-6E91-412C-94A2-591E284D13F2")]
    [ComImport()]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IVMToolbarCtl {
        
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CustomizeToolbar();
    }
}
