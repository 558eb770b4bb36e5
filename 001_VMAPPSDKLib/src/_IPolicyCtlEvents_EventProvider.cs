/*
 * Turns the policy control's COM connection-point events into three .NET events. The constructor
 * only stores the container. The first handler added to any event calls Init, which finds the
 * connection point and creates the sink list that all three events share. Each handler gets its
 * own advised sink holding its cookie. Removing the last sink releases the connection point, so a
 * later add runs Init again.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	internal sealed partial class _IPolicyCtlEvents_EventProvider : 
		_IPolicyCtlEvents_Event, IDisposable
	{
		#region Private members
		/// <summary>
		/// Kept for the object's lifetime so that Init can run again after the connection point has
		/// been released.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Sinks for all three events, in the order they were added; null before the first add and
		/// after the last remove.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Null means not connected; each add checks it to decide whether Init must run first.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("d02907c8-5096-4718-88ea-e0c0d58634df");
			// The GUID is passed as the interface identifier of the event interface whose
			// connection point is wanted.
			m_ConnectionPointContainer.FindConnectionPoint(
				ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		#endregion
		
		#region _IPolicyCtlEvents_Event Members

		public event _IPolicyCtlEvents_OnSelChangingEventHandler OnSelChanging
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					// One sink per handler, so each subscription has its own cookie and can be
					// unadvised on its own.
					_IPolicyCtlEvents_SinkHelper eventSink =
							new _IPolicyCtlEvents_SinkHelper();
					
					int cookie = 0;
					// The sink is advised before its delegate is set; the sink helper checks for a
					// null delegate, so a call arriving in between does nothing.
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_OnSelChangingDelegate = value;
					m_aEventSinkHelpers.Add(eventSink);
				}
			}
			remove
			{
				lock (this)
				{
					// A null list means nothing is subscribed, so the remove does nothing.
					if (m_aEventSinkHelpers == null)
						return;

					// count is the total number of sinks before removal, across all three events.
					// With two sinks, removing one sees count 2 and keeps the connection point.
					// Removing the other then sees count 1 and releases it.
					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IPolicyCtlEvents_SinkHelper eventSink =
							(_IPolicyCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						// Only the first matching sink is removed, so a handler added twice needs
						// two removes; sinks for the other events have null here and are skipped.
						if ((eventSink.m_OnSelChangingDelegate != null) && 
							eventSink.m_OnSelChangingDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							// Nulling both fields puts the provider back in its unconnected state.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public event _IPolicyCtlEvents_OnSelChangedEventHandler OnSelChanged
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IPolicyCtlEvents_SinkHelper eventSink =
							new _IPolicyCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_OnSelChangedDelegate = value;
					m_aEventSinkHelpers.Add(eventSink);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;

					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IPolicyCtlEvents_SinkHelper eventSink =
							(_IPolicyCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_OnSelChangedDelegate != null) && 
							eventSink.m_OnSelChangedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		public event _IPolicyCtlEvents_OpenVMConfigEventHandler OpenVMConfig
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IPolicyCtlEvents_SinkHelper eventSink =
							new _IPolicyCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_OpenVMConfigDelegate = value;
					m_aEventSinkHelpers.Add(eventSink);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;

					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IPolicyCtlEvents_SinkHelper eventSink =
							(_IPolicyCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_OpenVMConfigDelegate != null) && 
							eventSink.m_OpenVMConfigDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}
		#endregion

		#region Constructor/Destructor
		/// <summary>
		/// The cast throws InvalidCastException unless obj implements IConnectionPointContainer; no
		/// COM call happens until the first add.
		/// </summary>
		public _IPolicyCtlEvents_EventProvider(Object obj)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) obj;
		}

		/// <summary>
		/// Unadvises every sink still in the list and releases the connection point. A finalizer
		/// must not throw, so a failure ends it quietly.
		/// </summary>
		~_IPolicyCtlEvents_EventProvider()
		{
			lock (this)
			{
				try
				{
					if (m_ConnectionPoint != null)
					{
						// Each remaining sink is unadvised by its own cookie before the connection
						// point is released.
						foreach (_IPolicyCtlEvents_SinkHelper eventSink in m_aEventSinkHelpers)
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
						Marshal.ReleaseComObject(m_ConnectionPoint);
					}
				}
				catch (Exception)
				{
				}
			}
		}
		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			// Runs the finalizer body directly through reflection, then suppresses the later
			// finalizer run so the cleanup is not repeated.
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
