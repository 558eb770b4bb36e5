using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	/// <summary>
	/// One instance per subscription; only the delegate field set by the provider is non-null, and
	/// the other events are ignored.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	[ClassInterface(ClassInterfaceType.None)]
	public sealed class _IPolicyCtlEvents_SinkHelper: _IPolicyCtlEvents
	{
		#region Implementation of _IPolicyCtlEvents
		public void OnSelChanging(string pAppname, int nIndex, ref int pSiteStatus)
		{
			// If the user has added their handler, call it back.
			if (m_OnSelChangingDelegate != null)
			{
				// pSiteStatus is passed by reference, so a handler's change goes back to the
				// control.
				m_OnSelChangingDelegate(pAppname, nIndex, ref pSiteStatus);
			}
		}
		public void OnSelChanged(string pAppname, int nIndex)
		{
			// If the user has added their handler, call it back.
			if (m_OnSelChangedDelegate != null)
			{
				m_OnSelChangedDelegate(pAppname, nIndex);
			}
		}
		/// <summary>
		/// pPolicyXml is by reference; if no handler is set, the control gets back the string it
		/// passed in.
		/// </summary>
		public void OpenVMConfig(string pAppname, ref string pPolicyXml)
		{
			// If the user has added their handler, call it back.
			if (m_OpenVMConfigDelegate != null)
			{
				m_OpenVMConfigDelegate(pAppname, ref pPolicyXml);
			}
		}

		#endregion

		#region Constructor/Destructor
		internal _IPolicyCtlEvents_SinkHelper()
		{
			this.m_dwCookie = 0;
			this.m_OnSelChangingDelegate = null;
			this.m_OnSelChangedDelegate = null;
			this.m_OpenVMConfigDelegate = null;
		}

		#endregion

		/// <summary>
		/// Each sink carries one of these three delegates, so one sink answers only one event.
		/// </summary>
		public _IPolicyCtlEvents_OnSelChangingEventHandler m_OnSelChangingDelegate;
		public _IPolicyCtlEvents_OnSelChangedEventHandler m_OnSelChangedDelegate;
		public _IPolicyCtlEvents_OpenVMConfigEventHandler m_OpenVMConfigDelegate;
		/// <summary>
		/// Advise cookie, read by remove for Unadvise.
		/// </summary>
		public int m_dwCookie;
	}
}
