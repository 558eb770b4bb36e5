/*
 * Connects handlers for the snapshot toolbar's ButtonClicked event to a COM connection point.
 * Adding a handler calls Init if needed, advises a new sink that holds the handler, and keeps the
 * sink together with its cookie. Removing a handler unadvises the first sink with an equal
 * delegate and releases the connection point once no sink remains. The finalizer, which Dispose
 * also runs, unadvises any leftover sinks.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	internal sealed class _ISnapshotToolbarCtlEvents_EventProvider : 
		_ISnapshotToolbarCtlEvents_Event, IDisposable
	{
		#region Private members
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		private System.Collections.ArrayList m_aEventSinkHelpers;
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Called under the lock from add whenever no connection point is held, including after the
		/// last handler was removed.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("d80a2e2e-21d4-49f0-ae1c-0ae19287e6a4");
			m_ConnectionPointContainer.FindConnectionPoint(
				ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		#endregion
		
		#region _ISnapshotToolbarCtlEvents_Event Members

		public event _ISnapshotToolbarCtlEvents_ButtonClickedEventHandler ButtonClicked
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_ISnapshotToolbarCtlEvents_SinkHelper eventSink =
							new _ISnapshotToolbarCtlEvents_SinkHelper();
					
					int cookie = 0;
					// Each added handler gets its own sink and cookie, so a handler added twice
					// must be removed twice.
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
					// No handler has been added yet, or all handlers were removed.
					if (m_aEventSinkHelpers == null)
						return;

					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_ISnapshotToolbarCtlEvents_SinkHelper eventSink =
							(_ISnapshotToolbarCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_ButtonClickedDelegate != null) && 
							eventSink.m_ButtonClickedDelegate.Equals(value))
						{
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							if (count <= 1)
							{
								// count is taken before RemoveAt. With one sink (count 1), the
								// list ends empty and the connection point is released. With two
								// sinks (count 2), one stays advised and nothing is released.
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
		public _ISnapshotToolbarCtlEvents_EventProvider(Object obj)
		{
			// The cast does a QueryInterface and throws InvalidCastException if obj is not a
			// connection point container.
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) obj;
		}

		/// <summary>
		/// Unadvises every sink still in the list and releases the connection point. A finalizer
		/// must not throw, so a failure ends it quietly.
		/// </summary>
		~_ISnapshotToolbarCtlEvents_EventProvider()
		{
			lock (this)
			{
				try
				{
					if (m_ConnectionPoint != null)
					{
						foreach (_ISnapshotToolbarCtlEvents_SinkHelper eventSink in m_aEventSinkHelpers)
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
			// Runs the finalizer's cleanup now, then suppresses finalization so it does not run
			// again.
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
