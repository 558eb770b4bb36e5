/*
 * Wraps the view toolbar's COM ButtonClicked connection point as a .NET event. Init runs lazily
 * when a handler is added and no connection point is held. It fetches the point and starts an
 * empty sink list. Each handler is advised through a separate sink. Removing the handler unadvises
 * that sink; if the list held only that sink, the connection point is released and both fields are
 * reset.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	internal sealed partial class _IViewToolbarCtlEvents_EventProvider : 
		_IViewToolbarCtlEvents_Event, IDisposable
	{
		#region Private members
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink per added handler, so a handler added twice appears twice.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("9813fddd-9161-4d1e-b67b-558f38c4af3f");
			m_ConnectionPointContainer.FindConnectionPoint(
				ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		#endregion
		
		#region _IViewToolbarCtlEvents_Event Members

		public event _IViewToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked
		{
			add
			{
				// The lock makes add and remove run one at a time, so Init and the list changes do
				// not interleave.
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IViewToolbarCtlEvents_SinkHelper eventSink =
							new _IViewToolbarCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					// The delegate is set after Advise; until then the sink's null check makes any
					// callback do nothing.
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

					// count is read once and the loop breaks right after RemoveAt, so the
					// shrinking list is never indexed past its end.
					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IViewToolbarCtlEvents_SinkHelper eventSink =
							(_IViewToolbarCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_ButtonClickedDelegate != null) && 
							eventSink.m_ButtonClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							// count is the size before removal; 1 means the list is now empty.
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
		public _IViewToolbarCtlEvents_EventProvider(Object obj)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) obj;
		}
		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			// The reflected Finalize call and SuppressFinalize together make the cleanup run once,
			// on Dispose instead of on collection.
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
