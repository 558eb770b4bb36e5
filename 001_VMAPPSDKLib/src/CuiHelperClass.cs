/*
 * Declares the creatable COM helper class that accepts an implementation object and answers
 * lookups about teams: a team's configuration file, its LANs by index, and a team helper object.
 */
namespace VMAPPSDKLib
{
    using System;
    
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Permissions;
    
    [ComImport()]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [GuidAttribute("8434F459-9FC6-45A8-8370-EB72712D115E")]
    public class CuiHelperClass : ICuiHelper, CuiHelper
    {
        
        /// <summary>
        /// The DispIds give the numbers used for late-bound calls through IDispatch and have to
        /// match the type library, so they are kept exactly as they stand.
        /// </summary>
        [DispIdAttribute(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetCuiHelperImpl([In()] [MarshalAs(UnmanagedType.IUnknown)] object pHelperImplUnk);
        
        [DispIdAttribute(4)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetTeamFromVM([In()] [MarshalAs(UnmanagedType.BStr)] string teamVmPath, [Out()] [MarshalAs(UnmanagedType.BStr)] out string pteamCfgFile);
        
        /// <summary>
        /// A caller can pass the string returned through pteamCfgFile as teamCfgFile here; both
        /// output strings come back as BSTRs converted to managed strings.
        /// </summary>
        [DispIdAttribute(5)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetTeamLAN([In()] [MarshalAs(UnmanagedType.BStr)] string teamCfgFile, [In()] int index, [Out()] [MarshalAs(UnmanagedType.BStr)] out string pLanName, [Out()] [MarshalAs(UnmanagedType.BStr)] out string pNetworkID);
        
        /// <summary>
        /// The IntPtr is passed through as a raw pointer value, and the result is marshaled as a
        /// COM interface and wrapped as ICuiTeamHelper.
        /// </summary>
        [DispIdAttribute(6)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetTeamHelper([In()] System.IntPtr teamEditable, [Out()] [MarshalAs(UnmanagedType.Interface)] out ICuiTeamHelper ppTeamHelper);
    }
}
