/*
 * Receives _IHardwareCtlEvents callbacks from the COM control and forwards each one to the
 * delegate the event provider stored for it. A callback whose delegate is null does nothing.
 */
namespace VMAPPSDKLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// FHidden keeps the class out of type-library browsing, and ClassInterfaceType.None exposes
    /// only the implemented event interface to COM.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _IHardwareCtlEvents_SinkHelper : _IHardwareCtlEvents {
        
        public _IHardwareCtlEvents_OnItemChangingEventHandler m_OnItemChangingDelegate;
        
        public _IHardwareCtlEvents_OnDblClickEventHandler m_OnDblClickDelegate;
        
        public _IHardwareCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
        
        /// <summary>
        /// Cookie returned by Advise, which the provider passes to Unadvise to detach this sink. It
        /// stays 0 until then.
        /// </summary>
        public int m_dwCookie;

        public void OnItemChanging() {
            if ((this.m_OnItemChangingDelegate != null)) {
                this.m_OnItemChangingDelegate();
            }
        }

        public void OnDblClick() {
            if ((this.m_OnDblClickDelegate != null)) {
                this.m_OnDblClickDelegate();
            }
        }

        public void InitContextMenu(int x, int y, string objPath, int MenuType) {
            if ((this.m_InitContextMenuDelegate != null)) {
                this.m_InitContextMenuDelegate(x, y, objPath, MenuType);
            }
        }
        
        /// <summary>
        /// Starts with no delegates, so every callback is a no-op until the provider sets one
        /// field.
        /// </summary>
        internal _IHardwareCtlEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnItemChangingDelegate = null;
            this.m_OnDblClickDelegate = null;
            this.m_InitContextMenuDelegate = null;
        }
    }
}
