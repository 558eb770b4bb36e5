/*
 * Receives the view toolbar's ButtonClicked call as a COM event sink and passes Kind on to the
 * stored delegate when one is set; the event provider advises it and fills in its cookie and
 * handler.
 */
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IViewToolbarCtlEvents_SinkHelper: _IViewToolbarCtlEvents
	{
		#region Implementation of _IViewToolbarCtlEvents
		public void ButtonClicked(int Kind)
		{
			// If the user has added their handler, call it back.
			if (m_ButtonClickedDelegate != null)
			{
				m_ButtonClickedDelegate(Kind);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _IViewToolbarCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_ButtonClickedDelegate = null;
		}

		#endregion
		public _IViewToolbarCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
		public int m_dwCookie;
	}
}
