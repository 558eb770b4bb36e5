/*
 * Declares managed bindings to a COM type library: dual interfaces that native code can serve
 * through vtable slots or IDispatch dispatch IDs, enumerations whose positions cross the boundary
 * as integers, and creatable coclass wrappers that expose native methods and connection-point
 * events. No member has a managed body, so the runtime marshals every call to the COM object
 * registered under the matching Guid. Strings travel as BSTRs, and objects travel as IDispatch or
 * IUnknown pointers, as their MarshalAs attributes say. Declaration order, DispIds and enum
 * positions must all stay in step with the native type library.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	/// <summary>
	/// The Dispatchable and Dual flags together let this interface be called through its vtable
	/// or through IDispatch.
	/// </summary>
	[ComImport]
	[Guid("0D2B3C6C-156F-4ADD-BC02-18DED9A4ABEE")]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IVMWz
	{
		/// <summary>
		/// For a ComImport interface, declaration order fixes the vtable slots while DispId only
		/// drives IDispatch calls; here DispId 10 comes before 1, so moving a member would shift
		/// every later slot for vtable callers without touching late-bound ones.
		/// </summary>
		[DispId(10)]
		string Username { [DispId(10), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(10), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		/// <summary>
		/// Both accessors repeat the property's DispId 11, so a late-bound get and put reach the
		/// same dispatch member.
		/// </summary>
		[DispId(11)]
		string Password { [DispId(11), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(11), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		/// <summary>
		/// Has only a setter, so managed code can turn the flag on or off but never read it back.
		/// </summary>
		[DispId(12)]
		bool AllowLegacy { [DispId(12), MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

		/// <summary>
		/// Has only a getter, so the value can be read from the object but never set from managed
		/// code.
		/// </summary>
		[DispId(8)]
		bool Cancel { [DispId(8), MethodImpl(MethodImplOptions.InternalCall)] get; }

		[DispId(9)]
		string DiskJobPath { [DispId(9), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

		/// <summary>
		/// The parent window handle is declared as a 32-bit int, so callers pass a handle value
		/// narrowed to int.
		/// </summary>
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void StartWizard([In] int HwndParent);

		/// <summary>
		/// Marshaled as IDispatch in both directions, so any object assigned here must be reachable
		/// through IDispatch.
		/// </summary>
		[DispId(2)]
		object Ctx { [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.IDispatch)] get; [DispId(2), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.IDispatch), In] set; }

		/// <summary>
		/// This path and the two host paths below are write-only BSTR properties.
		/// </summary>
		[DispId(3)]
		string NewItemPath { [DispId(3), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		[DispId(4)]
		string HostPath { [DispId(4), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		[DispId(5)]
		string DeployConfigPath { [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(5), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		[DispId(6)]
		string VmGroupPath { [DispId(6), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [DispId(6), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }

		[DispId(7)]
		string LocalHostPath { [DispId(7), MethodImpl(MethodImplOptions.InternalCall)] [param: MarshalAs(UnmanagedType.BStr), In] set; }
	}

	/// <summary>
	/// Only DispIds 5 and 7 are declared; the vtable slots follow this order of declaration, not
	/// the numbers.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("87461DAB-60DE-49C8-AAC7-A5D8FC1EADDD")]
	public interface IViewToolbarCtl
	{
		/// <summary>
		/// ComAliasName records the type library alias of the button id, which is marshaled as the
		/// enum's integer value.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetTooltip([In] [ComAliasName("VMAPPSDKLib.VMToolbarButtonId")] VMToolbarButtonId btnId, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		void CustomizeToolbar();
	}

	/// <summary>
	/// Method-only dual interface; the calls marshal page class names and objects to the native
	/// frame.
	/// </summary>
	[Guid("5119AB89-B964-4916-9EE3-921FC6984863")]
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	public interface IVmappPropFrame
	{
		[DispId(1)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddPage([In] [MarshalAs(UnmanagedType.BStr)] string className);

		[DispId(2)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void AddObject([In] [MarshalAs(UnmanagedType.IUnknown)] object propObj);

		/// <summary>
		/// Returns the native result as a managed bool; the caption goes across as a BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		bool Popup([In] int HwndParent, [In] [MarshalAs(UnmanagedType.BStr)] string caption);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		void SetLegacyText([In] [MarshalAs(UnmanagedType.BStr)] string legacyText);

		/// <summary>
		/// Returns the page at the given index as a raw IUnknown-backed object, which callers must
		/// cast to whatever interface they need.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		[return: MarshalAs(UnmanagedType.IUnknown)]
		object GetPage([In] int index);

		[DispId(6)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetSinglePageOptions([In] bool removeTab, [In] bool useTabTitle);
	}

	/// <summary>
	/// Two of these members are exposed as get_ methods, not as properties.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
	[Guid("82C5A726-BF8A-4FA7-8738-854D6CDDC75D")]
	public interface IVmappPropPath
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(11)]
		void InitVpxClientAppdataSchema([In] [MarshalAs(UnmanagedType.IDispatch)] object newVal);

		[DispId(12)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		void SetHostConfigPath([In] [MarshalAs(UnmanagedType.IDispatch)] object Ctx, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);

		/// <summary>
		/// SpecialName marks this as the getter of a parameterized property, which C# can only call
		/// as a method, passing the context and a path string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(16)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[SpecialName]
		string get_HostPath([MarshalAs(UnmanagedType.IDispatch)] object Ctx, [MarshalAs(UnmanagedType.BStr)] string path);

		[DispId(17)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[SpecialName]
		string get_CfgLimitsPath([MarshalAs(UnmanagedType.IDispatch)] object Ctx, [MarshalAs(UnmanagedType.BStr)] string path);
	}

	/// <summary>
	/// Values are implicit and positional: isUnchecked is 0, isChecked 1, isInvisible 2, and those
	/// integers are what native code sees.
	/// </summary>
	public enum ItemState
	{
		isUnchecked,
		isChecked,
		isInvisible
	}

	/// <summary>
	/// Twenty-eight positional values run from menuFavFolder at 0 to menuMain at 27; inserting an
	/// entry would renumber every later one.
	/// </summary>
	public enum MenuType
	{
		menuFavFolder,
		menuTabHome,
		menuFavTeam,
		menuTabTeam,
		menuFavVM,
		menuInvVM,
		menuProjlistMVM,
		menuTeamVM,
		menuTabVM,
		menuTabMVM,
		menuProjlistProj,
		menuTabProj,
		menuProjlistApp,
		menuTabApp,
		menuTabHotFix,
		menuProjlistEmpty,
		menuFavWhitespace,
		menuInvWhitespace,
		menuProjStatusMVM,
		menuProjStatusMVMWhitespace,
		menuProjStatusApp,
		menuProjStatusImage,
		menuAppStatusPolicies,
		menuAppStatusPrefs,
		menuMVMStatusPolicies,
		menuMVMStatusHwCtl,
		menuCmdbar,
		menuMain
	}

	/// <summary>
	/// Creating this class with new activates the COM class whose CLSID is this Guid, since
	/// FCanCreate marks it as creatable; its events come through the _IMksCtlEvents source
	/// interface.
	/// </summary>
	[ComSourceInterfaces(typeof(_IMksCtlEvents))]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("A170CD00-5CE4-46D0-B013-E804FFD1D929")]
	[ComImport]
	public class MksCompatCtlClass : IMksCtl, MksCompatCtl, _IMksCtlEvents_Event
	{
		/// <summary>
		/// These extern methods carry the same DispIds as the interface members they implement, so
		/// both calling paths reach one native method.
		/// </summary>
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ReleaseInput([In] bool release);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(8)]
		public virtual extern void SendCAD();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ResetTeam();

		/// <summary>
		/// Adding a handler to any of these events subscribes to the object's _IMksCtlEvents
		/// connection point, and removing it unsubscribes.
		/// </summary>
		public virtual extern event _IMksCtlEvents_VirtualScreenResizedEventHandler VirtualScreenResized;
		public virtual extern event _IMksCtlEvents_InputGrabChangedEventHandler InputGrabChanged;
		public virtual extern event _IMksCtlEvents_MsgEventHandler Msg;
		public virtual extern event _IMksCtlEvents_InitContextMenuEventHandler InitContextMenu;
		public virtual extern event _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler EnterMultiMKSSplitterMoved;
		public virtual extern event _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler ExitMultiMKSSplitterMoved;
	}

	/// <summary>
	/// Declares the same methods and events as the compatibility class above but under a different
	/// CLSID, so each activates a separate native class.
	/// </summary>
	[Guid("EC24C86E-34DD-45F3-928D-ECB7C2B3AFB4")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(_IMksCtlEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class MksCtlClass : IMksCtl, MksCtl, _IMksCtlEvents_Event
	{
		[DispId(7)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ReleaseInput([In] bool release);

		[DispId(8)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void SendCAD();

		[DispId(13)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ResetTeam();

		public virtual extern event _IMksCtlEvents_VirtualScreenResizedEventHandler VirtualScreenResized;
		public virtual extern event _IMksCtlEvents_InputGrabChangedEventHandler InputGrabChanged;
		public virtual extern event _IMksCtlEvents_MsgEventHandler Msg;
		public virtual extern event _IMksCtlEvents_InitContextMenuEventHandler InitContextMenu;
		public virtual extern event _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler EnterMultiMKSSplitterMoved;
		public virtual extern event _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler ExitMultiMKSSplitterMoved;
	}

	/// <summary>
	/// Its events are raised through _INavigationCtlEvents, while methods manage links keyed by
	/// integer ids.
	/// </summary>
	[Guid("F665FA34-EFA7-4DFF-BEE6-AD27FA396C2B")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComSourceInterfaces(typeof(_INavigationCtlEvents))]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class NavigationCtlClass : INavigationCtl, NavigationCtl, _INavigationCtlEvents_Event
	{
		/// <summary>
		/// A caller that passes only name, page and id sends parent -1, insertAfter 0 and enabled
		/// 1, with the flags carried as ints, not bools.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1)]
		public virtual extern void AddLink([In] [MarshalAs(UnmanagedType.BStr)] string name, [In] [MarshalAs(UnmanagedType.IUnknown)] object propPage, [In] int linkID, [In] int parent = -1, [In] int insertAfter = 0, [In] int enabled = 1);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2)]
		public virtual extern void RemoveLink([In] int linkID);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(3)]
		public virtual extern void RemoveInactiveLinks();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(4)]
		public virtual extern void Clear();

		/// <summary>
		/// When enable is left out, it goes across as 1.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void EnableLink([In] int linkID, [In] int enable = 1);

		/// <summary>
		/// When force is left out, it goes across as 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(6)]
		public virtual extern void ActivateLink([In] int linkID, [In] int force = 0);

		public virtual extern event _INavigationCtlEvents_OnSelChangingEventHandler OnSelChanging;
		public virtual extern event _INavigationCtlEvents_OnSelChangedEventHandler OnSelChanged;
		public virtual extern event _INavigationCtlEvents_OnAddPageEventHandler OnAddPage;
		public virtual extern event _INavigationCtlEvents_OnRemovePageEventHandler OnRemovePage;
	}

	/// <summary>
	/// Its events are raised through the _IPolicyCtlEvents connection point.
	/// </summary>
	[Guid("EDC2CFE2-97C9-41C3-80E9-9BB55B5A1ADE")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(_IPolicyCtlEvents))]
	[ComImport]
	public class PolicyCtlClass : IPolicyCtl, PolicyCtl, _IPolicyCtlEvents_Event
	{
		/// <summary>
		/// The DispIds are not in declaration order here; 5 comes before 4, and dispatch uses only
		/// the ids.
		/// </summary>
		[DispId(5)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void AddVMPolicies([In] [MarshalAs(UnmanagedType.BStr)] string itemPath, [In] bool Add);

		[DispId(4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void SelectItem([In] [MarshalAs(UnmanagedType.BStr)] string itemPath, [In] int node, [In] bool expand);

		public virtual extern event _IPolicyCtlEvents_OnSelChangingEventHandler OnSelChanging;
		public virtual extern event _IPolicyCtlEvents_OnSelChangedEventHandler OnSelChanged;
		public virtual extern event _IPolicyCtlEvents_OpenVMConfigEventHandler OpenVMConfig;
	}

	/// <summary>
	/// Twenty-three positional values run from pcnNone at 0 to pcnPrinter at 22.
	/// </summary>
	public enum PolicyCtlNode
	{
		pcnNone,
		pcnVMPolicies,
		pcnVMDefault,
		pcnVM,
		pcnAuthentication,
		pcnExpiration,
		pcnCopyProtect,
		pcnNetwork,
		pcnAppPolicies,
		pcnPlayerPref,
		pcnPlayerWindow,
		pcnPlayerTrouble,
		pcnAdminOverride,
		pcnDevicePolicies,
		pcnDeviceGroup,
		pcnDeviceCdrom,
		pcnDeviceFloppy,
		pcnDeviceSerial,
		pcnDeviceParallel,
		pcnDeviceUSB,
		pcnDeviceGenSCSI,
		pcnHotFix,
		pcnPrinter
	}

	/// <summary>
	/// Declares one method, and its five events arrive through _IProjCtlEvents.
	/// </summary>
	[Guid("18894A79-8648-437D-A291-F36AE8DAF993")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(_IProjCtlEvents))]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class ProjCtlClass : IProjCtl, ProjCtl, _IProjCtlEvents_Event
	{
		[DispId(3)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void EditProjName();

		public virtual extern event _IProjCtlEvents_BrowseProjEventHandler BrowseProj;
		public virtual extern event _IProjCtlEvents_BrowseProjAppEventHandler BrowseProjApp;
		public virtual extern event _IProjCtlEvents_BrowseProjMVMEventHandler BrowseProjMVM;
		public virtual extern event _IProjCtlEvents_InitContextMenuEventHandler InitContextMenu;
		public virtual extern event _IProjCtlEvents_RemoveProjMVMEventHandler RemoveProjMVM;
	}

	/// <summary>
	/// Only toolbar customization is declared here; button clicks come back through the
	/// ButtonClicked event.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces(typeof(_IProjToolbarCtlEvents))]
	[Guid("6F0C6A28-9D98-4B7A-905B-BACB44914582")]
	[ComImport]
	public class ProjToolbarCtlClass : IProjToolbarCtl, ProjToolbarCtl, _IProjToolbarCtlEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(5)]
		public virtual extern void CustomizeToolbar();

		public virtual extern event _IProjToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked;
	}

	/// <summary>
	/// Declares one method, with four events arriving through _IRegVmsCtlEvents.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComSourceInterfaces(typeof(_IRegVmsCtlEvents))]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("6BC34D15-EE92-46B3-8C6A-03DE589AB727")]
	[ComImport]
	public class RegVmsCtlClass : IRegVmsCtl, RegVmsCtl, _IRegVmsCtlEvents_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(7)]
		public virtual extern void HandleVmRename();

		/// <summary>
		/// As with the other coclasses, attaching a handler here hooks the native connection point
		/// instead of a managed delegate field.
		/// </summary>
		public virtual extern event _IRegVmsCtlEvents_BrowseVMEventHandler BrowseVM;
		public virtual extern event _IRegVmsCtlEvents_RegVmsButtonClickedEventHandler RegVmsButtonClicked;
		public virtual extern event _IRegVmsCtlEvents_WatchReqStatusEventHandler WatchReqStatus;
		public virtual extern event _IRegVmsCtlEvents_InitContextMenuEventHandler InitContextMenu;
	}
}
