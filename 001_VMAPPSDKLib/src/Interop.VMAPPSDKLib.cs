/*
 * Connects COM connection-point events to .NET delegates for several event interfaces. Each event
 * provider holds the server's connection point container and looks up the connection point only
 * when the first handler is added. Every add then creates a new sink helper, advises it to the
 * server, and stores the returned cookie with the delegate in a list. The server calls methods on
 * each advised sink, and a sink forwards a call only to the delegate it holds. Removing a handler
 * unadvises the first matching sink, and when no sinks remain the provider releases the connection
 * point so the next add starts over.
 */
#pragma warning disable 1591

namespace VMAPPSDKLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;
    using System.Diagnostics.CodeAnalysis;

    #region Event Provider Classes


    internal sealed partial class _IVmdbTreeCtlEvents_EventProvider: _IVmdbTreeCtlEvents_Event, IDisposable
    {
    
        // Reference to the server's connection point container.
        private IConnectionPointContainer m_ConnectionPointContainer;

        // Holds the sink helpers; each keeps its cookie and delegate.
        private System.Collections.ArrayList m_aEventSinkHelpers;

        // Reference to the server's IConnectionPoint.
        private IConnectionPoint m_ConnectionPoint;



        /// <summary>
        /// Binds the provider to the server's outgoing interface: it asks the container for the
        /// connection point named by the IID in the byte array and starts an empty sink list. The
        /// add methods call it only while m_ConnectionPoint is null, so it runs on the first add
        /// and again after the last remove has released everything.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // The 16 bytes are laid out as the Guid(byte[]) constructor reads them. They must name
            // the same event interface that _IVmdbTreeCtlEvents_SinkHelper implements, because
            // Advise hands the server a sink of that type.
            Guid tmpEventGuid = new Guid(new Byte[] { 0x89, 0x8D, 0x99, 0xF7, 0x74, 0xE7, 0x9E, 0x4F, 0xAE, 0x31, 0x02, 0x55, 0xD3, 0x81, 0x7D, 0x77 });
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpEventGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            // A fresh list is created each time, so sinks from an earlier, released connection
            // point never carry over.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Each call registers a separate sink with the server, even for a delegate that is already
        /// added. Adding the same handler twice makes it run twice per event and needs two removes.
        /// </summary>
        public void add_AfterSelect(_IVmdbTreeCtlEvents_AfterSelectEventHandler h)
        {
            // Locks on the provider itself so that concurrent adds and removes cannot interleave
            // the lazy Init, the Advise and the list update.
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IVmdbTreeCtlEvents_SinkHelper tempSink = new _IVmdbTreeCtlEvents_SinkHelper();
            int cookie = 0;
            // Advise gives the sink to the server and returns the cookie that Unadvise needs
            // later. If Advise throws, the sink is never added to the list.
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            // The delegate is set after Advise. An event fired in that gap reaches a sink whose
            // null check turns the call into a no-op.
            tempSink.m_AfterSelectDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Removes at most one registration: the first sink, in the order added, whose delegate
        /// equals h. A handler that was never added changes nothing, and neither does a remove
        /// before any add.
        /// </summary>
        public void remove_AfterSelect(_IVmdbTreeCtlEvents_AfterSelectEventHandler h)
        {
            lock(this)
            {
                // The list is null before the first add and again after the last sink has been
                // removed.
                if (m_aEventSinkHelpers == null)
                    return;

            // count is read before RemoveAt. This works only because the loop breaks right after
            // the single removal, so the stale count is never used to index.
            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IVmdbTreeCtlEvents_SinkHelper tempSink = (_IVmdbTreeCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                // Delegate equality compares both target and method. A new delegate built from the
                // same method on the same object therefore matches one added earlier.
                if ((tempSink.m_AfterSelectDelegate != null) && tempSink.m_AfterSelectDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    // Once its cookie is unadvised, the server no longer calls this sink.
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    // count == 1 means the removed sink was the only one, so the list is now
                    // empty. Clearing both references makes the next add call Init again.
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// The constructor only stores the container and looks up no connection point. The cast
        /// throws if the object does not support IConnectionPointContainer.
        /// </summary>
        public _IVmdbTreeCtlEvents_EventProvider(object ContainerObject)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        public void Dispose()
        {
            // Invokes Finalize through reflection on this instance. Reflection dispatches
            // virtually, so whatever finalizer the runtime type has runs now. SuppressFinalize
            // below then stops the collector from running it a second time.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The sink object the server calls back through the event interface, with one instance per
    /// added handler. ClassInterface None exposes only the implemented interface to COM, and
    /// FHidden hides the class from type-library browsing.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IVmdbTreeCtlEvents_SinkHelper: _IVmdbTreeCtlEvents
    {
        /// <summary>
        /// The provider sets this after Advise.
        /// </summary>
        public _IVmdbTreeCtlEvents_AfterSelectEventHandler m_AfterSelectDelegate;
        /// <summary>
        /// Holds the cookie returned by Advise, which the provider passes to Unadvise to detach
        /// exactly this sink.
        /// </summary>
        public int m_dwCookie;
        public void AfterSelect(string VmdbPath)
        {
            // The null check makes the callback a no-op on a sink whose delegate is not set.
            if (m_AfterSelectDelegate != null)
                m_AfterSelectDelegate(VmdbPath);
        }
        /// <summary>
        /// The sink stays inert until the provider fills in the cookie and the delegate.
        /// </summary>
        internal _IVmdbTreeCtlEvents_SinkHelper()
        { 
            m_dwCookie = 0; 
            m_AfterSelectDelegate = null; 
        
        }
    }

    /// <summary>
    /// Implements all six callbacks of the event interface, but each sink the provider creates
    /// carries only the one delegate set by its add method. The server's calls for the other five
    /// events pass through that sink doing nothing.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IMksCtlEvents_SinkHelper: _IMksCtlEvents
    {
        /// <summary>
        /// On any sink built by the provider, only one of these six delegate fields is non-null,
        /// chosen by the add method that created it.
        /// </summary>
        public _IMksCtlEvents_VirtualScreenResizedEventHandler m_VirtualScreenResizedDelegate;
        public _IMksCtlEvents_InputGrabChangedEventHandler m_InputGrabChangedDelegate;
        public _IMksCtlEvents_MsgEventHandler m_MsgDelegate;
        public _IMksCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
        public _IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler m_EnterMultiMKSSplitterMovedDelegate;
        public _IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler m_ExitMultiMKSSplitterMovedDelegate;
        /// <summary>
        /// Holds the Advise cookie, shared by whichever single event this sink serves.
        /// </summary>
        public int m_dwCookie;
        public void VirtualScreenResized()
        {
            // Each forwarding method checks only its own delegate, so a sink built for another
            // event ignores this call.
            if (m_VirtualScreenResizedDelegate != null)
                m_VirtualScreenResizedDelegate();
        }
        public void InputGrabChanged()
        {
            if (m_InputGrabChangedDelegate != null)
                m_InputGrabChangedDelegate();
        }
        /// <summary>
        /// suppress and choice are passed by reference, so values the handler writes go back to the
        /// server. With no handler they return unchanged.
        /// </summary>
        public void Msg(string text, string msgType, string choiceType, VMEnumStrings choices, int defaultChoice, int cancelChoice, ref int suppress, ref int choice)
        {
            if (m_MsgDelegate != null)
                m_MsgDelegate(text, msgType, choiceType, choices, defaultChoice, cancelChoice, ref suppress, ref choice);
        }
        /// <summary>
        /// Forwards the position, VM path and menu type unchanged.
        /// </summary>
        public void InitContextMenu(int x, int y, string VmPath, int MenuType)
        {
            if (m_InitContextMenuDelegate != null)
                m_InitContextMenuDelegate(x, y, VmPath, MenuType);
        }
        public void EnterMultiMKSSplitterMoved()
        {
            if (m_EnterMultiMKSSplitterMovedDelegate != null)
                m_EnterMultiMKSSplitterMovedDelegate();
        }
        public void ExitMultiMKSSplitterMoved()
        {
            if (m_ExitMultiMKSSplitterMovedDelegate != null)
                m_ExitMultiMKSSplitterMovedDelegate();
        }
        /// <summary>
        /// Setting these fields to null and zero matches their defaults; the provider assigns the
        /// cookie and one delegate after construction.
        /// </summary>
        internal _IMksCtlEvents_SinkHelper()
        { 
            m_dwCookie = 0; 
            m_VirtualScreenResizedDelegate = null; 
            m_InputGrabChangedDelegate = null; 
            m_MsgDelegate = null; 
            m_InitContextMenuDelegate = null; 
            m_EnterMultiMKSSplitterMovedDelegate = null; 
            m_ExitMultiMKSSplitterMovedDelegate = null; 
        
        }
    }


    internal sealed partial class _IMksCtlEvents_EventProvider: _IMksCtlEvents_Event, IDisposable
    {
    
        // Reference to the server's connection point container.
        private IConnectionPointContainer m_ConnectionPointContainer;

        // Holds the sink helpers; each keeps its cookie and delegate.
        private System.Collections.ArrayList m_aEventSinkHelpers;

        // Reference to the server's IConnectionPoint.
        private IConnectionPoint m_ConnectionPoint;



        /// <summary>
        /// All six events share this one connection point and one sink list, so Init runs for
        /// whichever event is subscribed first.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // The bytes must name the interface that _IMksCtlEvents_SinkHelper implements, since
            // that is the type handed to Advise.
            Guid tmpEventGuid = new Guid(new Byte[] { 0xC5, 0x93, 0xBE, 0xE5, 0x8F, 0xC8, 0xAB, 0x4C, 0x81, 0x33, 0x3A, 0x65, 0xE4, 0x39, 0xB3, 0xF5 });
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpEventGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Every add method in this provider follows the same pattern and differs only in which
        /// delegate field of the new sink it sets.
        /// </summary>
        public void add_VirtualScreenResized(_IMksCtlEvents_VirtualScreenResizedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_VirtualScreenResizedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Only sinks holding a VirtualScreenResized delegate can match. Sinks created for other
        /// events have a null field here and are skipped.
        /// </summary>
        public void remove_VirtualScreenResized(_IMksCtlEvents_VirtualScreenResizedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_VirtualScreenResizedDelegate != null) && tempSink.m_VirtualScreenResizedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    // count includes sinks for all six events, so the connection point is released
                    // only when the removed sink was the last of any kind. For example, with one
                    // Msg sink and one InputGrabChanged sink, removing the Msg handler sees count
                    // 2 and keeps the connection.
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Adds its own sink even when sinks for other events already exist. Two events with one
        /// handler each therefore cost two separate Advise registrations.
        /// </summary>
        public void add_InputGrabChanged(_IMksCtlEvents_InputGrabChangedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_InputGrabChangedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Searches the shared list but matches only on the InputGrabChanged field.
        /// </summary>
        public void remove_InputGrabChanged(_IMksCtlEvents_InputGrabChangedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_InputGrabChangedDelegate != null) && tempSink.m_InputGrabChangedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Each Msg handler gets its own sink, so the handler sees the suppress and choice values
        /// the server passed to that particular call.
        /// </summary>
        public void add_Msg(_IMksCtlEvents_MsgEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_MsgDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Removes the first sink whose Msg delegate equals h. Other Msg sinks and sinks for other
        /// events stay advised.
        /// </summary>
        public void remove_Msg(_IMksCtlEvents_MsgEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_MsgDelegate != null) && tempSink.m_MsgDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// The context-menu handler is stored like the others; this sink receives the position,
        /// path and menu type.
        /// </summary>
        public void add_InitContextMenu(_IMksCtlEvents_InitContextMenuEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_InitContextMenuDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// If the removed sink was the last in the shared list, the connection point is released
        /// even though other event kinds were subscribed earlier and are gone now.
        /// </summary>
        public void remove_InitContextMenu(_IMksCtlEvents_InitContextMenuEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_InitContextMenuDelegate != null) && tempSink.m_InitContextMenuDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// The Enter and Exit splitter events have separate add methods, and each creates its own
        /// sink.
        /// </summary>
        public void add_EnterMultiMKSSplitterMoved(_IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_EnterMultiMKSSplitterMovedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// A handler added for Exit will not match here, even if it is the same delegate, because
        /// this method compares only the Enter field.
        /// </summary>
        public void remove_EnterMultiMKSSplitterMoved(_IMksCtlEvents_EnterMultiMKSSplitterMovedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_EnterMultiMKSSplitterMovedDelegate != null) && tempSink.m_EnterMultiMKSSplitterMovedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Registers the sink for the Exit splitter event. The lazy Init here is the same one the
        /// other five add methods use.
        /// </summary>
        public void add_ExitMultiMKSSplitterMoved(_IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IMksCtlEvents_SinkHelper tempSink = new _IMksCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_ExitMultiMKSSplitterMovedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Matches only on the Exit field and breaks after the first match, so duplicates need
        /// repeated removes.
        /// </summary>
        public void remove_ExitMultiMKSSplitterMoved(_IMksCtlEvents_ExitMultiMKSSplitterMovedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IMksCtlEvents_SinkHelper tempSink = (_IMksCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_ExitMultiMKSSplitterMovedDelegate != null) && tempSink.m_ExitMultiMKSSplitterMovedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    // A count of 1 means the list is now empty across all six events, so the
                    // shared connection point is released and the list is cleared.
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Stores the container only. Nothing is advised until one of the six add methods runs.
        /// </summary>
        public _IMksCtlEvents_EventProvider(object ContainerObject)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        public void Dispose()
        {
            // Runs the instance's finalizer now through reflection; the next line stops the
            // collector from repeating it.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The sink for the one-callback toolbar interface. There is one instance per added handler,
    /// and the server calls it through COM.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IQuickSwitchToolbarCtlEvents_SinkHelper: _IQuickSwitchToolbarCtlEvents
    {
        /// <summary>
        /// Set by the provider after Advise, and stays null until then.
        /// </summary>
        public _IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
        public int m_dwCookie;
        /// <summary>
        /// Passes ButtonIndex through unchanged; it is a no-op when no delegate is set.
        /// </summary>
        public void ButtonClicked(int ButtonIndex)
        {
            if (m_ButtonClickedDelegate != null)
                m_ButtonClickedDelegate(ButtonIndex);
        }
        /// <summary>
        /// Cookie zero and a null delegate leave the sink inert until the provider fills both in.
        /// </summary>
        internal _IQuickSwitchToolbarCtlEvents_SinkHelper()
        { 
            m_dwCookie = 0; 
            m_ButtonClickedDelegate = null; 
        
        }
    }


    internal sealed partial class _IQuickSwitchToolbarCtlEvents_EventProvider: _IQuickSwitchToolbarCtlEvents_Event, IDisposable
    {
    
        // Reference to the server's connection point container.
        private IConnectionPointContainer m_ConnectionPointContainer;

        // Holds the sink helpers; each keeps its cookie and delegate.
        private System.Collections.ArrayList m_aEventSinkHelpers;

        // Reference to the server's IConnectionPoint.
        private IConnectionPoint m_ConnectionPoint;



        /// <summary>
        /// Looks up the toolbar's connection point the first time a ButtonClicked handler is added,
        /// or after the last one was removed.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // The bytes must name the interface _IQuickSwitchToolbarCtlEvents_SinkHelper
            // implements.
            Guid tmpEventGuid = new Guid(new Byte[] { 0x43, 0x94, 0x61, 0x93, 0x26, 0xA6, 0xEF, 0x47, 0x95, 0x3C, 0xED, 0xB1, 0x22, 0x00, 0x45, 0x06 });
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpEventGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// With only one event in this interface, every sink in the list serves ButtonClicked.
        /// Adding the same handler twice still makes two registrations.
        /// </summary>
        public void add_ButtonClicked(_IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IQuickSwitchToolbarCtlEvents_SinkHelper tempSink = new _IQuickSwitchToolbarCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_ButtonClickedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Removes only the first sink whose delegate equals h. With no list yet, it returns at
        /// once.
        /// </summary>
        public void remove_ButtonClicked(_IQuickSwitchToolbarCtlEvents_ButtonClickedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IQuickSwitchToolbarCtlEvents_SinkHelper tempSink = (_IQuickSwitchToolbarCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_ButtonClickedDelegate != null) && tempSink.m_ButtonClickedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    // A count of 1 means the removed sink was the last one; the connection point
                    // is released so the next add calls Init again.
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Only stores the container. The cast throws if the object lacks
        /// IConnectionPointContainer.
        /// </summary>
        public _IQuickSwitchToolbarCtlEvents_EventProvider(object ContainerObject)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        public void Dispose()
        {
            // Runs the finalizer now through reflection, then suppresses the collector's later
            // call.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Implements both callbacks of its interface, but each sink holds only the delegate for the
    /// event it was added for.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IVMSwitchCtlEvents_SinkHelper: _IVMSwitchCtlEvents
    {
        /// <summary>
        /// Exactly one of the two delegate fields is set, by add_ButtonClicked or
        /// add_InitContextMenu.
        /// </summary>
        public _IVMSwitchCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
        public _IVMSwitchCtlEvents_InitContextMenuEventHandler m_InitContextMenuDelegate;
        public int m_dwCookie;
        /// <summary>
        /// Passes the path and button index to the handler; it does nothing on a sink created for
        /// the context-menu event.
        /// </summary>
        public void ButtonClicked(string VMPath, int ButtonIndex)
        {
            if (m_ButtonClickedDelegate != null)
                m_ButtonClickedDelegate(VMPath, ButtonIndex);
        }
        /// <summary>
        /// Passes the position, object path and menu type unchanged; it does nothing on a sink
        /// created for the button event.
        /// </summary>
        public void InitContextMenu(int x, int y, string objPath, int MenuType)
        {
            if (m_InitContextMenuDelegate != null)
                m_InitContextMenuDelegate(x, y, objPath, MenuType);
        }
        /// <summary>
        /// Both delegates start null, and the provider sets the cookie and one delegate after
        /// construction.
        /// </summary>
        internal _IVMSwitchCtlEvents_SinkHelper()
        { 
            m_dwCookie = 0; 
            m_ButtonClickedDelegate = null; 
            m_InitContextMenuDelegate = null; 
        
        }
    }


    internal sealed partial class _IVMSwitchCtlEvents_EventProvider: _IVMSwitchCtlEvents_Event, IDisposable
    {
    
        // Reference to the server's connection point container.
        private IConnectionPointContainer m_ConnectionPointContainer;

        // Holds the sink helpers; each keeps its cookie and delegate.
        private System.Collections.ArrayList m_aEventSinkHelpers;

        // Reference to the server's IConnectionPoint.
        private IConnectionPoint m_ConnectionPoint;



        /// <summary>
        /// Both events of this interface share one connection point and one sink list, created for
        /// whichever event is subscribed first.
        /// </summary>
        private void Init()
        {
            IConnectionPoint tempConnectionPoint = null;
            // The bytes must name the interface _IVMSwitchCtlEvents_SinkHelper implements.
            Guid tmpEventGuid = new Guid(new Byte[] { 0x5F, 0xB4, 0x88, 0xD8, 0xBF, 0xC4, 0xC2, 0x41, 0x9C, 0x49, 0x6D, 0x5F, 0x2B, 0xB4, 0x31, 0x5C });
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpEventGuid, out tempConnectionPoint);
            m_ConnectionPoint = tempConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Creates and advises a new sink even if InitContextMenu sinks already exist.
        /// </summary>
        public void add_ButtonClicked(_IVMSwitchCtlEvents_ButtonClickedEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IVMSwitchCtlEvents_SinkHelper tempSink = new _IVMSwitchCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_ButtonClickedDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Skips sinks created for InitContextMenu, whose ButtonClicked field is null.
        /// </summary>
        public void remove_ButtonClicked(_IVMSwitchCtlEvents_ButtonClickedEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IVMSwitchCtlEvents_SinkHelper tempSink = (_IVMSwitchCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_ButtonClickedDelegate != null) && tempSink.m_ButtonClickedDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    // count covers sinks for both events. With one ButtonClicked sink and one
                    // InitContextMenu sink, removing either leaves the connection point in place.
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// Same pattern as add_ButtonClicked; only the delegate field set on the new sink differs.
        /// </summary>
        public void add_InitContextMenu(_IVMSwitchCtlEvents_InitContextMenuEventHandler h)
        {
            lock(this)
            {
                if (m_ConnectionPoint == null)
                    Init();

            _IVMSwitchCtlEvents_SinkHelper tempSink = new _IVMSwitchCtlEvents_SinkHelper();
            int cookie = 0;
            m_ConnectionPoint.Advise(tempSink, out cookie);
            tempSink.m_dwCookie = cookie;

            tempSink.m_InitContextMenuDelegate = h;

            // Save the Cookie and SinkHelper for later use.
            m_aEventSinkHelpers.Add(tempSink);
            }
        }
        /// <summary>
        /// Matches only on the InitContextMenu field and removes at most one sink per call.
        /// </summary>
        public void remove_InitContextMenu(_IVMSwitchCtlEvents_InitContextMenuEventHandler h)
        {
            lock(this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

            int count = m_aEventSinkHelpers.Count;
            for (int i = 0; i < count; i++)
            {
                _IVMSwitchCtlEvents_SinkHelper tempSink = (_IVMSwitchCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                if ((tempSink.m_InitContextMenuDelegate != null) && tempSink.m_InitContextMenuDelegate.Equals(h))
                {
                    m_aEventSinkHelpers.RemoveAt(i);
                    m_ConnectionPoint.Unadvise(tempSink.m_dwCookie);
                    if (count == 1)
                    {
                        // This is the last delegate for this connectionpoint release all references.
                        Marshal.ReleaseComObject(m_ConnectionPoint);
                        m_ConnectionPoint = null;
                        m_aEventSinkHelpers = null;
                    }
                    break;
                }
            }
            }
        }
        /// <summary>
        /// No lookup happens here. The first add on either event performs it through Init.
        /// </summary>
        public _IVMSwitchCtlEvents_EventProvider(object ContainerObject)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)ContainerObject;
        }

        public void Dispose()
        {
            // Calls the finalizer immediately through reflection, then suppresses the collector's
            // later call.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// The sink for the single-callback project toolbar interface. ClassInterface None exposes only
    /// that interface to COM.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _IProjToolbarCtlEvents_SinkHelper: _IProjToolbarCtlEvents
    {
        /// <summary>
        /// Holds the handler for ButtonClicked and is null until someone assigns it.
        /// </summary>
        public _IProjToolbarCtlEvents_ButtonClickedEventHandler m_ButtonClickedDelegate;
        public int m_dwCookie;
        /// <summary>
        /// Forwards the button index only when a delegate has been set.
        /// </summary>
        public void ButtonClicked(int ButtonIndex)
        {
            if (m_ButtonClickedDelegate != null)
                m_ButtonClickedDelegate(ButtonIndex);
        }
        /// <summary>
        /// Starts with cookie zero and no delegate, so calls are ignored until a delegate is
        /// assigned.
        /// </summary>
        internal _IProjToolbarCtlEvents_SinkHelper()
        { 
            m_dwCookie = 0; 
            m_ButtonClickedDelegate = null; 
        
        }
    }

    #endregion
}
#pragma warning restore 1591
