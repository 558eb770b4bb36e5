/*
 * Declares the COM dispatch event interfaces that several native controls fire, plus .NET delegate
 * types for some of those events. Each interface is IDispatch-only and imported rather than
 * implemented here, so calls arrive through IDispatch::Invoke and are routed by DispId, not by
 * name or declaration order. Parameters marked In/Out are passed by reference, so a handler's
 * assignments travel back to the firing control. Several events have no matching delegate here,
 * among them Msg, the InitContextMenu events and every navigation event except OnSelChanging.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
    
    
    /// <summary>
    /// _IMksCtlEvents Interface
    /// </summary>
    [Guid("E5BE93C5-C88F-4CAB-8133-3A65E439B3F5")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IMksCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void VirtualScreenResized();
        
        /// <summary>
        /// DispId 2 must match the number the source control uses. A mismatch would send this
        /// notification to the wrong method or drop it.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InputGrabChanged();
        
        /// <summary>
        /// The text and type strings arrive as BSTRs, and choices arrives as a COM interface
        /// pointer. suppress and choice are by-reference ints, so values the handler assigns are
        /// read by the control after the call returns. If the handler leaves them untouched, the
        /// control gets back whatever it passed in.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Msg([In, MarshalAs(UnmanagedType.BStr)] string text, [In, MarshalAs(UnmanagedType.BStr)] string msgType, [In, MarshalAs(UnmanagedType.BStr)] string choiceType, [In, MarshalAs(UnmanagedType.Interface)] VMEnumStrings choices, [In] int defaultChoice, [In] int cancelChoice, [In, Out] ref int suppress, [In, Out] ref int choice);
        
        /// <summary>
        /// Screen coordinates arrive as plain ints, and MenuType is passed through as an
        /// unconverted int. _IProjCtlEvents declares an event with the same name and DispId 4. The
        /// two do not collide because each interface is a separate sink with its own dispatch
        /// table.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InitContextMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string VmPath, [In] int MenuType);
        
        /// <summary>
        /// DispIds 5 and 6 are paired with the enter and exit delegates declared after this
        /// interface. Renumbering either one would break that routing.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void EnterMultiMKSSplitterMoved();
        
        /// <summary>
        /// Takes no arguments, so a handler gets no data beyond the fact that the event fired.
        /// </summary>
        [DispId(6)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ExitMultiMKSSplitterMoved();
    }
    
    /// <summary>
    /// _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler();
    
    /// <summary>
    /// _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler();
    
    /// <summary>
    /// _IMksCtlEvents_InputGrabChangedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IMksCtlEvents_InputGrabChangedEventHandler();
    
    /// <summary>
    /// _IMksCtlEvents_VirtualScreenResizedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IMksCtlEvents_VirtualScreenResizedEventHandler();
    
    /// <summary>
    /// _INavigationCtlEvents Interface
    /// </summary>
    [Guid("390E25B6-EA01-45F7-B62B-407E38BE32F9")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _INavigationCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnSelChanging([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page, [In] int force, [In, Out] ref int allow);
        
        /// <summary>
        /// Unlike the Mks events, these methods lack PreserveSig. A failing HRESULT therefore
        /// surfaces as an exception under standard interop rather than being returned.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnSelChanged([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);
        
        /// <summary>
        /// The page object is marshalled from IUnknown. It is an opaque COM reference, and a
        /// handler needs a cast or query to use it.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnAddPage([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);
        
        /// <summary>
        /// Has the same shape as OnAddPage: a link id plus the affected page as IUnknown.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnRemovePage([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page);
    }
    
    /// <summary>
    /// _INavigationCtlEvents_OnSelChangingEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _INavigationCtlEvents_OnSelChangingEventHandler([In] int linkID, [In, MarshalAs(UnmanagedType.IUnknown)] object page, [In] int force, [In, Out] ref int allow);
    
    /// <summary>
    /// _IProjCtlEvents Interface
    /// </summary>
    [Guid("7C4B2153-748C-43CD-B645-1F61D0BD5159")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IProjCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseProj([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] ref int failed);
        
        /// <summary>
        /// Uses the same signature as BrowseProj and is told apart only by DispId 2. Writing a
        /// nonzero value to failed is how a handler reports back through the by-reference int.
        /// </summary>
        [DispId(2)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseProjApp([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] ref int failed);
        
        /// <summary>
        /// bstrVmPath is an in/out BSTR. If the handler assigns a new string, it is marshalled back
        /// to the control as a BSTR, along with the failed flag.
        /// </summary>
        [DispId(3)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void BrowseProjMVM([In, MarshalAs(UnmanagedType.BStr)] string bstrPath, [In] int open, [In, Out] [MarshalAs(UnmanagedType.BStr)] ref string bstrVmPath, [In, Out] ref int failed);
        
        /// <summary>
        /// Mirrors the Mks InitContextMenu event, but carries objPath instead of VmPath. The
        /// coordinates and MenuType are again raw ints.
        /// </summary>
        [DispId(4)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void InitContextMenu([In] int x, [In] int y, [In, MarshalAs(UnmanagedType.BStr)] string objPath, [In] int MenuType);
        
        /// <summary>
        /// Carries only a path string and returns nothing to the control, since the method has no
        /// by-reference parameters.
        /// </summary>
        [DispId(5)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void RemoveProjMVM([In, MarshalAs(UnmanagedType.BStr)] string mvmPath);
    }
    
    /// <summary>
    /// _IProjToolbarCtlEvents Interface
    /// </summary>
    [Guid("78787409-6B2A-441A-92D2-6DB462B5B1B6")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IProjToolbarCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClicked([In] int button);
    }
    
    /// <summary>
    /// _IProjToolbarCtlEvents_ButtonClickedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IProjToolbarCtlEvents_ButtonClickedEventHandler([In] int button);
    
    /// <summary>
    /// _IQuickSwitchToolbarCtlEvents Interface
    /// </summary>
    [Guid("93619443-A626-47EF-953C-EDB122004506")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _IQuickSwitchToolbarCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClicked([In] int button);
    }
    
    /// <summary>
    /// _IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler([In] int button);
    
    /// <summary>
    /// _ISnapshotToolbarCtlEvents Interface
    /// </summary>
    [Guid("D80A2E2E-21D4-49F0-AE1C-0AE19287E6A4")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [ComImport()]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _ISnapshotToolbarCtlEvents
    {
        
        // Methods:
        [DispId(1)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ButtonClicked([In] int button);
    }
    
    /// <summary>
    /// _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler Delegate
    /// </summary>
    [ComVisible(false)]
    public delegate void _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler([In] int button);
}
