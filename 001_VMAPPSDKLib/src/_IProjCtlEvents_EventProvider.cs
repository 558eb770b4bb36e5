/*
 * Connects .NET handlers for five project-control events to a COM connection point. Each add calls
 * Init if no connection point is held, advises a new _IProjCtlEvents_SinkHelper that carries the
 * handler, and records the sink with its cookie in a list all five events share. Each remove finds
 * the first sink holding an equal delegate and unadvises it by cookie. It releases the connection
 * point once that sink was the last one in the list. The finalizer, which Dispose also runs,
 * unadvises any sinks that remain and releases the connection point.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;

namespace VMAPPSDKLib
{
	internal sealed class _IProjCtlEvents_EventProvider : 
		_IProjCtlEvents_Event, IDisposable
	{
		#region Private members
		/// <summary>
		/// Set once by the constructor and kept for the provider's lifetime. Init asks it for a
		/// connection point again whenever the previous one has been released.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
		/// <summary>
		/// Holds one sink per subscription across all five events. It is null until the first add
		/// and is set back to null when the last sink is removed, which is why remove checks it
		/// first.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;
		/// <summary>
		/// Shared by all five events. Null means no sink is advised, and that is what makes add
		/// call Init.
		/// </summary>
		private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Looks up the connection point for the event interface's GUID and starts an empty sink
		/// list. It is called only from add, under the lock, whenever m_ConnectionPoint is null.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
			Guid eventsGuid = new Guid("7c4b2153-748c-43cd-b645-1f61d0bd5159");
			m_ConnectionPointContainer.FindConnectionPoint(
				ref eventsGuid, out connectionPoint);
			m_ConnectionPoint = connectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}
		#endregion
		
		#region _IProjCtlEvents_Event Members

		public event _IProjCtlEvents_BrowseProjEventHandler BrowseProj
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjCtlEvents_SinkHelper eventSink =
							new _IProjCtlEvents_SinkHelper();
					
					int cookie = 0;
					// Each handler gets its own sink and cookie, so adding the same delegate twice
					// advises two sinks and needs two removes. The delegate is stored after
					// Advise, so an event arriving in between finds a null delegate and the sink
					// ignores it.
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_BrowseProjDelegate = value;
					m_aEventSinkHelpers.Add(eventSink);
				}
			}
			remove
			{
				lock (this)
				{
					// Nothing has been added since construction or since the last sink was
					// removed, so there is nothing to unadvise.
					if (m_aEventSinkHelpers == null)
						return;

					int count = m_aEventSinkHelpers.Count;
					for(int i = 0; i < count; ++i)
					{
						_IProjCtlEvents_SinkHelper eventSink =
							(_IProjCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						// For a single-method delegate, equality compares target and method, so a
						// new delegate built from the same method on the same object matches.
						// Sinks added for other events have this field null and are skipped. A
						// handler that is not found leaves everything unchanged.
						if ((eventSink.m_BrowseProjDelegate != null) && 
							eventSink.m_BrowseProjDelegate.Equals(value))
						{
							// The sink leaves the list before Unadvise. The loop breaks right
							// after, so the shifted indices are never read.
							m_aEventSinkHelpers.RemoveAt(i);
							m_ConnectionPoint.Unadvise(eventSink.m_dwCookie);
							// count is the size before removal. With one sink, count is 1, the
							// list is now empty and the connection point is released. With three
							// sinks, count is 3 and the two remaining sinks stay advised.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								// Nulling both fields makes the next add call Init for a fresh
								// connection point.
								m_aEventSinkHelpers = null;
							}
							break;
						}
					}
				}
			}
		}

		/// <summary>
		/// Same pattern as BrowseProj, storing the handler in the sink's BrowseProjApp field.
		/// Because the list is shared, the connection point is released only when the removed sink
		/// was the last one of any event.
		/// </summary>
		public event _IProjCtlEvents_BrowseProjAppEventHandler BrowseProjApp
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjCtlEvents_SinkHelper eventSink =
							new _IProjCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_BrowseProjAppDelegate = value;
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
						_IProjCtlEvents_SinkHelper eventSink =
							(_IProjCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_BrowseProjAppDelegate != null) && 
							eventSink.m_BrowseProjAppDelegate.Equals(value))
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

		/// <summary>
		/// Same pattern, using the sink's BrowseProjMVM field.
		/// </summary>
		public event _IProjCtlEvents_BrowseProjMVMEventHandler BrowseProjMVM
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjCtlEvents_SinkHelper eventSink =
							new _IProjCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_BrowseProjMVMDelegate = value;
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
						_IProjCtlEvents_SinkHelper eventSink =
							(_IProjCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_BrowseProjMVMDelegate != null) && 
							eventSink.m_BrowseProjMVMDelegate.Equals(value))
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

		/// <summary>
		/// Same pattern, using the sink's InitContextMenu field.
		/// </summary>
		public event _IProjCtlEvents_InitContextMenuEventHandler InitContextMenu
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjCtlEvents_SinkHelper eventSink =
							new _IProjCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_InitContextMenuDelegate = value;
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
						_IProjCtlEvents_SinkHelper eventSink =
							(_IProjCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_InitContextMenuDelegate != null) && 
							eventSink.m_InitContextMenuDelegate.Equals(value))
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

		/// <summary>
		/// Same pattern, using the sink's RemoveProjMVM field.
		/// </summary>
		public event _IProjCtlEvents_RemoveProjMVMEventHandler RemoveProjMVM
		{
			add
			{
				lock (this)
				{
					if (m_ConnectionPoint == null) 
					{
						this.Init();
					}

					_IProjCtlEvents_SinkHelper eventSink =
							new _IProjCtlEvents_SinkHelper();
					
					int cookie = 0;
					m_ConnectionPoint.Advise(eventSink, out cookie);
					eventSink.m_dwCookie = cookie;
					eventSink.m_RemoveProjMVMDelegate = value;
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
						_IProjCtlEvents_SinkHelper eventSink =
							(_IProjCtlEvents_SinkHelper)(m_aEventSinkHelpers[i]);

						if ((eventSink.m_RemoveProjMVMDelegate != null) && 
							eventSink.m_RemoveProjMVMDelegate.Equals(value))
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
		/// Casting a COM object does a QueryInterface and throws InvalidCastException if obj is not
		/// a connection point container. No connection point is looked up until the first add.
		/// </summary>
		public _IProjCtlEvents_EventProvider(Object obj)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer) obj;
		}

		/// <summary>
		/// Unadvises every sink still in the list and releases the connection point. A finalizer
		/// must not throw, so a failure ends it quietly.
		/// </summary>
		~_IProjCtlEvents_EventProvider()
		{
			lock (this)
			{
				try
				{
					// A null connection point means no sinks are advised, or all were removed, so
					// there is nothing to release.
					if (m_ConnectionPoint != null)
					{
						foreach (_IProjCtlEvents_SinkHelper eventSink in m_aEventSinkHelpers)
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
			// Runs the finalizer body by reflection, so Dispose and finalization share one cleanup
			// path. It then stops the GC from running that body again.
			GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
			GC.SuppressFinalize(this);
		}
		#endregion
	}
}
