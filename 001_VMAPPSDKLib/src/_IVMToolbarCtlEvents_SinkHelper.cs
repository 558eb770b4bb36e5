/*
 * Receives the control's toolbar events as a COM sink and passes each call, with its argument, to
 * the matching public delegate field when one is set; a call with no delegate is dropped. The
 * constructor starts both delegates as null and the cookie at zero.
 */
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IVMToolbarCtlEvents_SinkHelper: _IVMToolbarCtlEvents
	{
		#region Implementation of _IVMToolbarCtlEvents
		public void WatchReqStatus(string ReqPath)
		{
			if (m_WatchReqStatusDelegate != null)
			{
				m_WatchReqStatusDelegate(ReqPath);
			}
		}
		public void ButtonClicked(int button)
		{
			if (m_ButtonClickedDelegate != null)
			{
				m_ButtonClickedDelegate(button);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _IVMToolbarCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_WatchReqStatusDelegate = null;
			this.m_ButtonClickedDelegate = null;
		}

		#endregion

		public _IVMToolbarCtlEvents_WatchReqStatusEventHandler m_WatchReqStatusDelegate;
		public _IVMToolbarCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
		public int m_dwCookie;
	}
}
