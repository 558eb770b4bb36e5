/*
 * Declares the vtable interface through which managed code drives the native checked list-view
 * window: creating and placing it, subscribing to events, and managing columns, rows, per-cell
 * states and selection. CheckedListViewWndClass implements it, and its extern members reach the
 * native object through these slots.
 */
namespace VMAPPSDKLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    
    /// <summary>
    /// Because this interface is IUnknown-based, the order of the declarations below fixes the
    /// vtable slots; inserting, removing or reordering a method shifts every later slot and sends
    /// calls to the wrong native method.
    /// </summary>
    [ComImportAttribute()]
    [GuidAttribute("C5D9CFAF-8673-4DBF-AE12-904E2FD84359")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIUnknown)]
    public interface ICheckedListViewWnd
    {
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Create([In()] int HwndParent, [In()] int idCtrl, [In()] int hImageList, [In()] int x, [In()] int y, [In()] int width, [In()] int height);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Move([In()] int x, [In()] int y, [In()] int width, [In()] int height);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Show([In()] bool visible);

        /// <summary>
        /// Unlike most members here, this parameter has no explicit Out attribute; the out keyword
        /// alone makes it marshal back from the native side.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void IsWindowVisible(out bool pVisible);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void Advise([In(), MarshalAs(UnmanagedType.IUnknown)] object pEventsUnk);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InsertColumn([In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text, [In()] int width, [In()] int fmt, [ComAliasName("VMAPPSDKLib.ColumnType")] ColumnType ColumnType);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void DeleteColumn([In()] int col);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetColumnWidth([In()] int col, [In()] int width);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetColumnWidth([In()] int col, [Out()] out int pWidth);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetColumnText([In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetColumnCount([Out()] out int pColCount);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void DeleteAllItems();
        
        /// <summary>
        /// Row text crosses as a BSTR, while the image index and the data value cross as plain
        /// 32-bit ints.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void InsertItem([In()] int row, [In()] [MarshalAs(UnmanagedType.BStr)] string text, [In()] int imageIndex, [In()] int data);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void DeleteItem([In()] int row);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetItemText([In()] int row, [In()] int col, [In()] [MarshalAs(UnmanagedType.BStr)] string text);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetItemImage([In()] int row, [In()] int imageIndex);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetItemCount([Out()] out int pItemCount);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SetItemState([In()] int row, [In()] int col, [ComAliasName("VMAPPSDKLib.ItemState")] [In()] ItemState state);
        
        /// <summary>
        /// The state comes back through an out parameter typed as the ItemState enum, so the native
        /// value lands directly in the enum even if it matches no declared member.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetItemState([In()] int row, [In()] int col, [ComAliasName("VMAPPSDKLib.ItemState")] [Out()] out ItemState pState);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void SelectItem([In()] int row);
        
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetSelectedItem([Out()] out int pRow);
        
        /// <summary>
        /// The data value is returned as a 32-bit int.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        void GetItemData([In()] int row, [Out()] out int pData);
    }
}
