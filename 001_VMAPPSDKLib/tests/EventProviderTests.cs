using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.InteropServices;
using VMAPPSDKLib;
using VMAPPSDKLib.Stubs;
using Xunit;

public class EventProviderTests
{
    /// <summary>
    /// Found once: every type in the assembly marked ComEventInterface, which names an _Event
    /// interface's source interface and its provider type.
    /// </summary>
    static readonly Type[] EventInterfaces = typeof(_IHardwareCtlEvents_Event).Assembly.GetTypes()
        .Where(t => t.IsDefined(typeof(ComEventInterfaceAttribute), false)).ToArray();

    public static IEnumerable<object[]> Events()
    {
        // One test case per interface and event pair, both given by name and looked up again in
        // the test.
        return from i in EventInterfaces from e in i.GetEvents() select new object[] { i.Name, e.Name };
    }

    public static IEnumerable<object[]> Providers()
    {
        return EventInterfaces.Select(i => new object[] { i.Name });
    }

    [Theory, MemberData(nameof(Events))]
    public void HandlerGetsItsEventsArgumentsAndWritesBackRefValues(string eventInterfaceName, string eventName)
    {
        Type eventInterface = EventInterfaces.Single(t => t.Name == eventInterfaceName);
        Type source = Attribute(eventInterface).SourceInterface;
        var control = new StandInControl(source);
        object provider = Provider(eventInterface, control);
        EventInfo ev = eventInterface.GetEvent(eventName);
        var calls = new List<object[]>();
        ev.AddEventHandler(provider, Handler(ev.EventHandlerType, calls));

        // Every event of the source interface is raised; only this one may reach the handler.
        object[] args = null, sent = null;
        foreach (MethodInfo method in source.GetMethods())
        {
            // Values depend on the parameter's position, so a swapped or dropped argument shows in
            // the comparison below.
            object[] a = method.GetParameters().Select(p => Arg(p.ParameterType, p.Position)).ToArray();
            if (method.Name == eventName)
            {
                args = a;
                // Cloned because Invoke writes the handler's ref results back into the array; sent
                // keeps the values as they went out.
                sent = (object[])a.Clone();
            }
            // Raise finds the method again by this DispId and calls it on every advised sink.
            control.Raise(source, ((DispIdAttribute)System.Attribute.GetCustomAttribute(method, typeof(DispIdAttribute))).Value, a);
        }

        // Exactly one recorded call, equal to the values sent; a call from any other raised event
        // would add a second entry.
        Assert.Equal(new[] { sent }, calls);
        // Each ref argument must now hold Written's value, which shows the provider copied the
        // handler's writes back to the sink's ref parameters.
        foreach (ParameterInfo p in source.GetMethod(eventName).GetParameters().Where(p => p.ParameterType.IsByRef))
            Assert.Equal(Written(p.ParameterType.GetElementType()), args[p.Position]);
        ((IDisposable)provider).Dispose();
    }

    [Fact]
    public void RemovingOneOfTwoHandlersUnadvisesItsOwnSinkOnly()
    {
        var control = new StandInControl(typeof(_INavigationCtlEvents));
        var events = (_INavigationCtlEvents_Event)Provider(typeof(_INavigationCtlEvents_Event), control);
        var got = new List<string>();
        _INavigationCtlEvents_OnSelChangedEventHandler first = (id, page) => got.Add("first " + id);
        _INavigationCtlEvents_OnSelChangedEventHandler second = (id, page) => got.Add("second " + id);
        events.OnSelChanged += first;
        events.OnSelChanged += second;
        IReadOnlyDictionary<int, object> sinks = control.Sinks(typeof(_INavigationCtlEvents));
        int secondCookie = sinks.Keys.Last();

        events.OnSelChanged -= first;
        // Raises DispId 2 with id 7 and a null page; the handler records the id, giving "second
        // 7".
        control.Raise(typeof(_INavigationCtlEvents), 2, 7, null);

        // The second sink stays under the cookie it had before the first was removed.
        Assert.Equal(new[] { secondCookie }, sinks.Keys);
        Assert.Equal(new[] { "second 7" }, got);
        // The last remove then releases the connection point with Marshal.ReleaseComObject, which
        // needs a real COM object and throws on the stand-in: the sink was Unadvised before that.
        Assert.Throws<ArgumentException>(() => events.OnSelChanged -= second);
        // The remove threw, yet its sink is gone from the table.
        Assert.Empty(sinks);
    }

    [Theory, MemberData(nameof(Providers))]
    public void DisposeUnadvisesEverySink(string eventInterfaceName)
    {
        Type eventInterface = EventInterfaces.Single(t => t.Name == eventInterfaceName);
        Type source = Attribute(eventInterface).SourceInterface;
        var control = new StandInControl(source);
        object provider = Provider(eventInterface, control);
        foreach (EventInfo ev in eventInterface.GetEvents())
            ev.AddEventHandler(provider, Handler(ev.EventHandlerType, new List<object[]>()));

        ((IDisposable)provider).Dispose();

        Assert.Empty(control.Sinks(source));
    }

    static ComEventInterfaceAttribute Attribute(Type eventInterface)
    {
        return (ComEventInterfaceAttribute)System.Attribute.GetCustomAttribute(eventInterface, typeof(ComEventInterfaceAttribute));
    }

    // Creates the provider that the _Event interface names, with the control, as the COM runtime does.
    static object Provider(Type eventInterface, StandInControl control)
    {
        return Activator.CreateInstance(Attribute(eventInterface).EventProvider, control);
    }

    // A handler of the delegate type that records its arguments and writes Written to each ref one.
    static Delegate Handler(Type delegateType, List<object[]> calls)
    {
        // The parameters copy the delegate's Invoke signature, ref types included, so the compiled
        // lambda fits delegateType.
        ParameterExpression[] ps = delegateType.GetMethod("Invoke").GetParameters()
            .Select(p => Expression.Parameter(p.ParameterType, p.Name)).ToArray();
        var body = new List<Expression>
        {
            Expression.Call(Expression.Constant(calls), "Add", null,
                Expression.NewArrayInit(typeof(object), ps.Select(p => Expression.Convert(p, typeof(object)))))
        };
        // The assignments come after the Add, so the record keeps the incoming values and only the
        // ref arguments change.
        body.AddRange(ps.Where(p => p.IsByRef).Select(p => Expression.Assign(p, Expression.Constant(Written(p.Type)))));
        return Expression.Lambda(delegateType, Expression.Block(body), ps).Compile();
    }

    static object Arg(Type type, int position)
    {
        if (type.IsByRef) type = type.GetElementType();
        // A ref int at position 1 gives 11; a plain object gets a new instance, and any other type
        // gets null.
        if (type == typeof(int)) return 10 + position;
        if (type == typeof(string)) return "arg" + position;
        return type == typeof(object) ? new object() : null;
    }

    static object Written(Type type)
    {
        // Ints get -1, which Arg never makes since its ints start at 10; every other type gets the
        // string "written".
        return type == typeof(int) ? (object)-1 : "written";
    }
}
