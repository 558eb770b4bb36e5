/*
 * Receives calls on the _IProjCtlEvents COM interface and forwards each one to a .NET delegate.
 * The event provider creates one sink per subscription and sets just one of its delegate fields.
 * The sink therefore gets all five event calls but forwards only the one whose delegate is set,
 * and the rest return without effect.
 */
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	/// <summary>
	/// FHidden hides the sink from type-library browsers. ClassInterfaceType.None means COM sees
	/// the sink only through _IProjCtlEvents.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IProjCtlEvents_SinkHelper: _IProjCtlEvents
	{
		#region Implementation of _IProjCtlEvents
		/// <summary>
		/// A value the handler writes to failed flows back through the ref parameter to the event
		/// source.
		/// </summary>
		public void BrowseProj(string bstrPath, int open, ref int failed)
		{
			if (m_BrowseProjDelegate != null)
			{
				m_BrowseProjDelegate(bstrPath, open, ref failed);
			}
		}
		public void BrowseProjApp(string bstrPath, int open, ref int failed)
		{
			if (m_BrowseProjAppDelegate != null)
			{
				m_BrowseProjAppDelegate(bstrPath, open, ref failed);
			}
		}
		/// <summary>
		/// Both bstrVmPath and failed are ref, so the handler can hand back a path as well as a
		/// failure value.
		/// </summary>
		public void BrowseProjMVM(string bstrPath, int open, ref string bstrVmPath, ref int failed)
		{
			if (m_BrowseProjMVMDelegate != null)
			{
				m_BrowseProjMVMDelegate(bstrPath, open, ref bstrVmPath, ref failed);
			}
		}
		public void InitContextMenu(int x, int y, string objPath, int MenuType)
		{
			if (m_InitContextMenuDelegate != null)
			{
				m_InitContextMenuDelegate(x, y, objPath, MenuType);
			}
		}
		public void RemoveProjMVM(string mvmPath)
		{
			if (m_RemoveProjMVMDelegate != null)
			{
				m_RemoveProjMVMDelegate(mvmPath);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _IProjCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_BrowseProjDelegate = null;
			this.m_BrowseProjAppDelegate = null;
			this.m_BrowseProjMVMDelegate = null;
			this.m_InitContextMenuDelegate = null;
			this.m_RemoveProjMVMDelegate = null;
		}

		#endregion

		public _IProjCtlEvents_BrowseProjEventHandler m_BrowseProjDelegate;
		public _IProjCtlEvents_BrowseProjAppEventHandler m_BrowseProjAppDelegate;
		public _IProjCtlEvents_BrowseProjMVMEventHandler m_BrowseProjMVMDelegate;
		public _IProjCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
		public _IProjCtlEvents_RemoveProjMVMEventHandler m_RemoveProjMVMDelegate;
		/// <summary>
		/// The cookie returned by Advise. The provider passes it to Unadvise when this subscription
		/// is removed or cleaned up.
		/// </summary>
		public int m_dwCookie;
	}
}
