/*
 * Declares the managed view of a COM list-view window class whose columns can show checkboxes or
 * checkmarks, along with the column-type enum and the callback interface that reports item state
 * changes. Creating CheckedListViewWndClass with new creates the COM object from its GUID, and
 * each extern member then forwards to the native object through the interfaces the class
 * implements. Native results come back through out parameters, not return values.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security.Permissions;
    
    /// <summary>
    /// ComImport with FCanCreate lets managed code create the coclass directly with new; the GUID
    /// must match the registered class, or creation throws.
    /// </summary>
    [ComImport()]
    [GuidAttribute("e3aa8d10-02e2-4615-b524-908a3b8716e9")]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FCanCreate)]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    public class CheckedListViewWndClass : ICheckedListViewWnd, CheckedListViewWnd
    {
        
        /// <summary>
        /// The parent window, control id, image-list handle, position and size all travel as 32-bit
        /// int values in this single call, so the control gets its parent and geometry when it is
        /// created.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Create([In()] int HwndParent, [In()] int idCtrl, [In()] int hImageList, [In()] int x, [In()] int y, [In()] int width, [In()] int height);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Move([In()] int x, [In()] int y, [In()] int width, [In()] int height);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Show([In()] bool visible);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void IsWindowVisible(out bool pVisible);
        
        /// <summary>
        /// The events object is marshaled as a bare IUnknown; ICheckedListViewWndEvents, declared
        /// below, is the callback interface in this file, and it reports row and column pairs like
        /// those taken by SetItemState and GetItemState.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void Advise([In()] [MarshalAs(UnmanagedType.IUnknown)] object pEventsUnk);
        
        /// <summary>
        /// The header text is marshaled as a BSTR, and the ColumnType argument picks plain text,
        /// checkbox or checkmark for the column.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InsertColumn([In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text, [In()] int width, [In()] int fmt, [ComAliasName("VMAPPSDKLib.ColumnType")] ColumnType ColumnType);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteColumn([In()] int col);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetColumnWidth([In()] int col, [In()] int width);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetColumnWidth([In()] int col, [Out()] out int pWidth);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetColumnText([In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetColumnCount([Out()] out int pColCount);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteAllItems();
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void InsertItem([In()] int row, [In()] [MarshalAs(UnmanagedType.BStr)] string text, [In()] int imageIndex, [In()] int data);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void DeleteItem([In()] int row);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetItemText([In()] int row, [In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetItemImage([In()] int row, [In()] int imageIndex);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetItemCount([Out()] out int pItemCount);
        
        /// <summary>
        /// Takes a row and a column, so a state is set per cell rather than per row; ItemState is
        /// marshaled under its type-library alias.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SetItemState([In()] int row, [In()] int col, [ComAliasName("VMAPPSDKLib.ItemState")] [In()] ItemState state);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetItemState([In()] int row, [In()] int col, [ComAliasName("VMAPPSDKLib.ItemState")] [Out()] out ItemState pState);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void SelectItem([In()] int row);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetSelectedItem([Out()] out int pRow);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        public virtual extern void GetItemData([In()] int row, [Out()] out int pData);
    }
    
    /// <summary>
    /// These numeric values are what crosses to the native side in InsertColumn, so each member
    /// must keep its value if members are added or renamed.
    /// </summary>
    public enum ColumnType
    {
        
        ctTextOnly = 0,
        
        ctCheckbox = 1,
        
        ctCheckmark = 2,
    }
    
    /// <summary>
    /// InterfaceIsIUnknown makes this a vtable interface, so a managed implementation is called by
    /// slot position, not by name or DispId.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("F7C86582-AD83-405E-81BD-88B61CD5EB9A")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    public interface ICheckedListViewWndEvents
    {
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void OnItemStateChange([In()] int row, [In()] int col);
    }
}
