/*
 * Exposes the project toolbar's COM ButtonClicked event as a .NET event. The connection point is
 * looked up on the first add. Each handler gets its own advised sink, kept in a list together with
 * its cookie. Removing the last sink releases the connection point and nulls the list, so the next
 * add looks the connection point up again.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	internal sealed partial class _IProjToolbarCtlEvents_EventProvider : 
		_IProjToolbarCtlEvents_Event, IDisposable
	{
		#region Private members
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Null before the first add and after the last remove; the remove accessor then returns at
		/// once.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("78787409-6b2a-441a-92d2-6db462b5b1b6");
			m_ConnectionPointContainer.FindConnectionPoint(
				ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		#endregion
		
		#region _IProjToolbarCtlEvents_Event Members

		public event _IProjToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjToolbarCtlEvents_SinkHelper eventSink =
							new _IProjToolbarCtlEvents_SinkHelper();
					
					int cookie = 0;
					// The cookie from Advise is stored on the sink because Unadvise needs it to
					// detach that one sink.
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_ButtonClickedDelegate = value;
					m_aEventSinkHelpers.Add(eventSink);
				}
			}
			remove
			{
				lock (this)
				{
					if (m_aEventSinkHelpers == null)
						return;

					// count is taken before RemoveAt, so a value of 1 means the sink being removed
					// was the last one.
					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IProjToolbarCtlEvents_SinkHelper eventSink =
							(_IProjToolbarCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_ButtonClickedDelegate != null) && 
							eventSink.m_ButtonClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							// Releasing the connection point and nulling it makes the next add
							// call Init again.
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
		public _IProjToolbarCtlEvents_EventProvider(Object obj)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) obj;
		}
		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			// Invokes Finalize by reflection and then suppresses finalization, so it is not called
			// a second time.
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
