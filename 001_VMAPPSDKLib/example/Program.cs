// Subscribes to a policy control's events the way a caller does, with += on the control's
// _IPolicyCtlEvents_Event interface. The COM runtime's part, creating the event provider that the
// interface names, is done here by hand, with a stand-in control in place of the native one.
using System;
using System.Runtime.InteropServices;
using VMAPPSDKLib;
using VMAPPSDKLib.Stubs;

static class Program
{
    static void Main()
    {
        var control = new StandInControl(typeof(_IPolicyCtlEvents));
        var attribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(
            typeof(_IPolicyCtlEvents_Event), typeof(ComEventInterfaceAttribute));
        var events = (_IPolicyCtlEvents_Event)Activator.CreateInstance(attribute.EventProvider, control);

        events.OnSelChanging += (string app, int index, ref int status) =>
        {
            Console.WriteLine("OnSelChanging({0}, {1}, {2}): writes status 1", app, index, status);
            status = 1;
        };
        _IPolicyCtlEvents_OnSelChangedEventHandler changed =
            (app, index) => Console.WriteLine("OnSelChanged({0}, {1})", app, index);
        events.OnSelChanged += changed;

        object[] args = control.Raise(typeof(_IPolicyCtlEvents), 1, "player", 3, 0);
        Console.WriteLine("control got status {0}", args[2]);
        control.Raise(typeof(_IPolicyCtlEvents), 2, "player", 4);

        events.OnSelChanged -= changed;
        Console.WriteLine("OnSelChanged removed; sinks left: {0}", control.Sinks(typeof(_IPolicyCtlEvents)).Count);
        control.Raise(typeof(_IPolicyCtlEvents), 2, "player", 5);

        ((IDisposable)events).Dispose();
        Console.WriteLine("provider disposed; sinks left: {0}", control.Sinks(typeof(_IPolicyCtlEvents)).Count);
    }
}
