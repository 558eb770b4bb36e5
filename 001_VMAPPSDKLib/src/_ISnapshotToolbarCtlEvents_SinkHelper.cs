/*
 * Forwards ButtonClicked calls from the COM source to the delegate stored by the event provider,
 * and does nothing while that delegate is null. m_dwCookie holds the Advise cookie the provider
 * uses to unadvise.
 */
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _ISnapshotToolbarCtlEvents_SinkHelper: _ISnapshotToolbarCtlEvents
	{
		#region Implementation of _ISnapshotToolbarCtlEvents
		public void ButtonClicked(int button)
		{
			if (m_ButtonClickedDelegate != null)
			{
				m_ButtonClickedDelegate(button);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _ISnapshotToolbarCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_ButtonClickedDelegate = null;
		}

		#endregion

		public _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
		public int m_dwCookie;
	}
}
