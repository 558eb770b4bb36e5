/*
 * Forwards _IRegVmsCtlEvents callbacks from the COM control to delegates stored by the event
 * provider, one delegate per helper instance. Each method checks its own field and returns at once
 * when that field is null.
 */
namespace VMAPPSDKLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// Hidden from type-library browsing and exposed to COM only through the implemented event
    /// interface.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IRegVmsCtlEvents_SinkHelper : _IRegVmsCtlEvents {
        
        public _IRegVmsCtlEvents_BrowseVMEventHandler m_BrowseVMDelegate;
        
        public _IRegVmsCtlEvents_RegVmsButtonClickedEventHandler m_RegVmsButtonClickedDelegate;
        
        public _IRegVmsCtlEvents_WatchReqStatusEventHandler m_WatchReqStatusDelegate;
        
        public _IRegVmsCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
        
        /// <summary>
        /// Set from the cookie Advise returns, and needed later for Unadvise.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// d is passed by ref, so whatever the handler writes to it goes back to the control. With
        /// no handler, d returns unchanged.
        /// </summary>
        public void BrowseVM(string a, string b, int c, ref int d) {
            if ((this.m_BrowseVMDelegate != null)) {
                this.m_BrowseVMDelegate(a, b, c, ref d);
            }
        }

        public void RegVmsButtonClicked(int a, string b) {
            if ((this.m_RegVmsButtonClickedDelegate != null)) {
                this.m_RegVmsButtonClickedDelegate(a, b);
            }
        }

        public void WatchReqStatus(string ReqPath) {
            if ((this.m_WatchReqStatusDelegate != null)) {
                this.m_WatchReqStatusDelegate(ReqPath);
            }
        }

        public void InitContextMenu(int x, int y, string objPath, int MenuType) {
            if ((this.m_InitContextMenuDelegate != null)) {
                this.m_InitContextMenuDelegate(x, y, objPath, MenuType);
            }
        }
        
        /// <summary>
        /// Starts with cookie 0 and no delegates, so every callback is a no-op until the provider
        /// sets one field.
        /// </summary>
        internal _IRegVmsCtlEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_BrowseVMDelegate = null;
            this.m_RegVmsButtonClickedDelegate = null;
            this.m_WatchReqStatusDelegate = null;
            this.m_InitContextMenuDelegate = null;
        }
    }
}
