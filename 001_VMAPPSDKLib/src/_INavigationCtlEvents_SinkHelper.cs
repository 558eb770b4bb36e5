/*
 * Acts as the COM sink for _INavigationCtlEvents. The control calls its four methods, and each one
 * forwards the arguments to the matching delegate field or does nothing when that field is null.
 * The event provider sets one delegate per helper, so each instance relays a single event and
 * ignores the rest.
 */
namespace VMAPPSDKLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// ClassInterfaceType.None means COM reaches the helper only through the event interface it
    /// implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _INavigationCtlEvents_SinkHelper : _INavigationCtlEvents {
        
        public _INavigationCtlEvents_OnSelChangingEventHandler m_OnSelChangingDelegate;
        
        public _INavigationCtlEvents_OnSelChangedEventHandler m_OnSelChangedDelegate;
        
        public _INavigationCtlEvents_OnAddPageEventHandler m_OnAddPageDelegate;
        
        public _INavigationCtlEvents_OnRemovePageEventHandler m_OnRemovePageDelegate;
        
        /// <summary>
        /// Cookie returned by Advise, which the provider passes to Unadvise. It stays 0 until the
        /// helper is advised.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// allow is passed by ref, so a value the handler writes goes back to the control. With no
        /// handler, allow returns as it came.
        /// </summary>
        public void OnSelChanging(int linkID, object page, int force, ref int allow) {
            if ((this.m_OnSelChangingDelegate != null)) {
                this.m_OnSelChangingDelegate(linkID, page, force, ref allow);
            }
        }

        /// <summary>
        /// Passes the link ID and page straight through and returns nothing to the control.
        /// </summary>
        public void OnSelChanged(int linkID, object page) {
            if ((this.m_OnSelChangedDelegate != null)) {
                this.m_OnSelChangedDelegate(linkID, page);
            }
        }

        public void OnAddPage(int linkID, object page) {
            if ((this.m_OnAddPageDelegate != null)) {
                this.m_OnAddPageDelegate(linkID, page);
            }
        }

        public void OnRemovePage(int linkID, object page) {
            if ((this.m_OnRemovePageDelegate != null)) {
                this.m_OnRemovePageDelegate(linkID, page);
            }
        }
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly, such as the event provider,
        /// creates helpers. Every field starts empty.
        /// </summary>
        internal _INavigationCtlEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_OnSelChangingDelegate = null;
            this.m_OnSelChangedDelegate = null;
            this.m_OnAddPageDelegate = null;
            this.m_OnRemovePageDelegate = null;
        }
    }
}
