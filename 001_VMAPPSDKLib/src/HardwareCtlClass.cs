/*
 * Declares the creatable COM hardware control class, which accepts refresh requests and an
 * error-item reset and raises item-changing, double-click and context-menu events.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Permissions;
    
    /// <summary>
    /// ComSourceInterfaces names the outgoing event interface, and adding a handler to one of the
    /// extern events below subscribes to that interface through the object's connection points.
    /// </summary>
    [ComImport()]
    [ComSourceInterfaces(typeof(_IHardwareCtlEvents))]
    [GuidAttribute("44D188A8-F3C4-49FE-96EB-A416259D7C4A")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    public class HardwareCtlClass : IHardwareCtl, HardwareCtl, _IHardwareCtlEvents_Event
    {
        
        [DispIdAttribute(8)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void ResetErrorItem();
        
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Refresh([In()] [ComAliasName("VMAPPSDKLib.HardwareCtlRefreshType")] HardwareCtlRefreshType reason);

        public virtual extern event _IHardwareCtlEvents_OnItemChangingEventHandler OnItemChanging;
        public virtual extern event _IHardwareCtlEvents_OnDblClickEventHandler OnDblClick;
        public virtual extern event _IHardwareCtlEvents_InitContextMenuEventHandler InitContextMenu;
    }
    
    /// <summary>
    /// These values are passed to Refresh exactly as they stand, so the numbers must match what the
    /// native control expects.
    /// </summary>
    public enum HardwareCtlRefreshType
    {
        
        hwctlAdded = 16,
        
        hwctlRemoved = 17,
        
        hwctlReqPath = 18,
        
        hwctlCtx = 19,
    }
}
