using System;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	/// <summary>
	/// One instance per subscription, holding one non-null delegate; events without a handler are
	/// dropped.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _IVMListCtlEvents_SinkHelper: _IVMListCtlEvents
	{
		#region Implementation of _IVMListCtlEvents
		/// <summary>
		/// ConfigId and pOK are by reference; the handler's values go back to the control, and
		/// without a handler they come back unchanged.
		/// </summary>
		public void BrowseVM(string appname, string configid, string filter, string configpath, int ConfigRequired, ref string ConfigId, ref int pOK)
		{
			// If the user has added their handler, call it back.
			if (m_BrowseVMDelegate != null)
			{
				// configid and ConfigId differ only in case and are separate parameters; the in
				// value and the returned value must not be swapped.
				m_BrowseVMDelegate(appname, configid, filter, configpath, ConfigRequired, ref ConfigId, ref pOK);
			}
		}
		public void ButtonClicked(int Kind)
		{
			// If the user has added their handler, call it back.
			if (m_ButtonClickedDelegate != null)
			{
				m_ButtonClickedDelegate(Kind);
			}
		}
		public void WatchReqStatus(string _reqXml)
		{
			// If the user has added their handler, call it back.
			if (m_WatchReqStatusDelegate != null)
			{
				m_WatchReqStatusDelegate(_reqXml);
			}
		}
		public void InitContextMenu(int X, int Y, string configid, int Type)
		{
			// If the user has added their handler, call it back.
			if (m_InitContextMenuDelegate != null)
			{
				m_InitContextMenuDelegate(X, Y, configid, Type);
			}
		}
		/// <summary>
		/// Only pOK is returned; unlike BrowseVM, no config id comes back.
		/// </summary>
		public void BrowseTeam(string appname, string configid, string filter, string configpath, int ConfigRequired, ref int pOK)
		{
			// If the user has added their handler, call it back.
			if (m_BrowseTeamDelegate != null)
			{
				m_BrowseTeamDelegate(appname, configid, filter, configpath, ConfigRequired, ref pOK);
			}
		}
		/// <summary>
		/// pOK keeps the control's own value when no handler is set.
		/// </summary>
		public void BrowseVMorTeam(string appname, int ConfigRequired, ref int pOK)
		{
			// If the user has added their handler, call it back.
			if (m_BrowseVMorTeamDelegate != null)
			{
				m_BrowseVMorTeamDelegate(appname, ConfigRequired, ref pOK);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _IVMListCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_BrowseVMDelegate = null;
			this.m_ButtonClickedDelegate = null;
			this.m_WatchReqStatusDelegate = null;
			this.m_InitContextMenuDelegate = null;
			this.m_BrowseTeamDelegate = null;
			this.m_BrowseVMorTeamDelegate = null;
		}

		#endregion

		public _IVMListCtlEvents_BrowseVMEventHandler m_BrowseVMDelegate;
		public _IVMListCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
		public _IVMListCtlEvents_WatchReqStatusEventHandler m_WatchReqStatusDelegate;
		public _IVMListCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
		public _IVMListCtlEvents_BrowseTeamEventHandler m_BrowseTeamDelegate;
		public _IVMListCtlEvents_BrowseVMorTeamEventHandler m_BrowseVMorTeamDelegate;
		/// <summary>
		/// Cookie returned by Advise for this sink; needed by Unadvise on removal.
		/// </summary>
		public int m_dwCookie;
	}
}
