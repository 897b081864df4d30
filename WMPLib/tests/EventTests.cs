using System;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Reflection;
using System.Runtime.InteropServices;
using MediaPlayerStandIn;
using WMPLib;
using Xunit;

public class EventTests
{
    /// <summary>A delegate of the given type that records the arguments of each call.</summary>
    private static Delegate Recorder(Type delegateType, List<object[]> calls)
    {
        // Builds a lambda whose parameters match the delegate's Invoke signature and whose body is
        // calls.Add(new object[] { (object)p0, ... }). For Warning raised with (3, 7, "low disk"),
        // that adds one array holding those three values. Convert boxes value-type arguments so
        // they fit in the object array.
        ParameterExpression[] parameters = delegateType.GetMethod("Invoke").GetParameters()
            .Select(p => Expression.Parameter(p.ParameterType, p.Name)).ToArray();
        Expression record = Expression.Call(Expression.Constant(calls), typeof(List<object[]>).GetMethod("Add"),
            Expression.NewArrayInit(typeof(object), parameters.Select(p => Expression.Convert(p, typeof(object)))));
        return Expression.Lambda(delegateType, record, parameters).Compile();
    }

    /// <summary>A provider as the runtime joins it: named by the _Event interface's attribute and made with the player.</summary>
    private class Joined
    {
        public readonly ComEventInterfaceAttribute Attribute;
        public readonly Player Player;
        public readonly object Provider;
        private readonly string eventName;

        public Joined(Type eventInterface, string eventName, Player player = null)
        {
            // The attribute links the _Event interface to its source interface and its provider
            // type, so every test finds both from this one type.
            Attribute = eventInterface.GetCustomAttribute<ComEventInterfaceAttribute>();
            // A supplied Player is used as it is, so a Player with no connection points can be
            // passed in to test failure. Otherwise a Player is made with exactly one connection
            // point, for the source interface.
            Player = player ?? new Player(Attribute.SourceInterface);
            Provider = Activator.CreateInstance(Attribute.EventProvider, Player);
            this.eventName = eventName;
        }

        public ConnectionPoint Point { get { return Player[Attribute.SourceInterface]; } }

        public Delegate Handler(List<object[]> calls)
        {
            // Takes the handler's delegate type from the first parameter of the provider's add_
            // method, so the recorder matches the exact type that method expects.
            return Recorder(Attribute.EventProvider.GetMethod("add_" + eventName).GetParameters()[0].ParameterType, calls);
        }

        public void Add(Delegate handler) { Call("add_", handler); }

        public void Remove(Delegate handler) { Call("remove_", handler); }

        public void Dispose() { Call("Dispose"); }

        private void Call(string method, params object[] args)
        {
            // Only add_ and remove_ take an argument and get the event name appended, so a call
            // with no arguments stays plain "Dispose".
            if (args.Length > 0) method += eventName;
            try
            {
                Attribute.EventProvider.GetMethod(method).Invoke(Provider, args);
            }
            catch (TargetInvocationException e)
            {
                // Rethrows the exception from inside the provider, so Assert.Throws sees
                // COMException or ArgumentException and not the reflection wrapper.
                throw e.InnerException;
            }
        }
    }

    public static IEnumerable<object[]> Providers()
    {
        yield return new object[] { typeof(_WMPCoreEvents_Event), "Warning", new object[] { 3, 7, "low disk" } };
        yield return new object[] { typeof(IWMPRegionalButtonEvents_Event), "onmouseover", new object[0] };
        yield return new object[] { typeof(IWMPButtonCtrlEvents_Event), "onclick", new object[0] };
    }

    [Theory, MemberData(nameof(Providers))]
    public void AddedHandlerReceivesTheEventTheStandInRaises(Type eventInterface, string eventName, object[] args)
    {
        Joined joined = new Joined(eventInterface, eventName);
        List<object[]> calls = new List<object[]>();

        joined.Add(joined.Handler(calls));
        joined.Point.Raise(eventName, args);

        Assert.Equal(new[] { args }, calls);
    }

    [Theory, MemberData(nameof(Providers))]
    public void RemovingOneOfTwoHandlersUnadvisesOnlyItsSink(Type eventInterface, string eventName, object[] args)
    {
        Joined joined = new Joined(eventInterface, eventName);
        List<object[]> first = new List<object[]>(), second = new List<object[]>();
        Delegate firstHandler = joined.Handler(first);
        joined.Add(firstHandler);
        joined.Add(joined.Handler(second));
        int[] cookies = joined.Point.Cookies.ToArray();

        joined.Remove(firstHandler);
        joined.Point.Raise(eventName, args);

        Assert.Equal(new[] { cookies[1] }, joined.Point.Cookies);
        Assert.Empty(first);
        Assert.Single(second);
    }

    [Theory, MemberData(nameof(Providers))]
    public void RemovingAHandlerNeverAddedChangesNothing(Type eventInterface, string eventName, object[] args)
    {
        Joined joined = new Joined(eventInterface, eventName);
        List<object[]> calls = new List<object[]>();
        // Removes a handler before any Add, and again after one. Neither call may throw or disturb
        // the sink that is advised.
        joined.Remove(joined.Handler(new List<object[]>()));
        joined.Add(joined.Handler(calls));

        joined.Remove(joined.Handler(new List<object[]>()));
        joined.Point.Raise(eventName, args);

        Assert.Single(joined.Point.Cookies);
        Assert.Single(calls);
    }

    [Theory, MemberData(nameof(Providers))]
    public void LastRemoveUnadvisesAndReleasesTheConnectionPoint(Type eventInterface, string eventName, object[] args)
    {
        Joined joined = new Joined(eventInterface, eventName);
        Delegate handler = joined.Handler(new List<object[]>());
        joined.Add(handler);

        // Marshal.ReleaseComObject takes only a COM object; the stand-in is a managed one.
        Assert.Throws<ArgumentException>(() => joined.Remove(handler));
        // Even though Remove throws, no cookie is left, so the sink was unadvised before the
        // release step failed.
        Assert.Empty(joined.Point.Cookies);
    }

    [Theory, MemberData(nameof(Providers))]
    public void DisposeUnadvisesEverySinkLeft(Type eventInterface, string eventName, object[] args)
    {
        Joined joined = new Joined(eventInterface, eventName);
        joined.Add(joined.Handler(new List<object[]>()));
        joined.Add(joined.Handler(new List<object[]>()));

        Assert.Throws<ArgumentException>(() => joined.Dispose());
        Assert.Empty(joined.Point.Cookies);
    }

    [Fact]
    public void AddFailsWhenThePlayerHasNoConnectionPointForTheSource()
    {
        Joined joined = new Joined(typeof(_WMPCoreEvents_Event), "Warning", new Player());
        Delegate handler = joined.Handler(new List<object[]>());

        // The empty Player throws COMException from FindConnectionPoint. A second Add fails the
        // same way, and the Remove that follows must not throw.
        Assert.Throws<COMException>(() => joined.Add(handler));
        Assert.Throws<COMException>(() => joined.Add(handler));
        joined.Remove(handler);
    }

    private static object Sample(Type type, int index)
    {
        // For value types, Convert.ChangeType turns index + 2 into the parameter's type, so
        // parameter 0 gets 2 and parameter 1 gets 3. Enums get the value 1. Reference types other
        // than string and object get null.
        if (type == typeof(string)) return "value " + index;
        if (type == typeof(bool)) return true;
        if (type == typeof(object)) return new object();
        if (type.IsEnum) return Enum.ToObject(type, 1);
        if (type.IsValueType) return Convert.ChangeType(index + 2, type);
        return null;
    }

    [Fact]
    public void SinkHelpersForwardEachEventToItsDelegateAndDropItWithoutOne()
    {
        Type[] sinks = { typeof(_WMPOCXEvents_SinkHelper), typeof(_WMPCoreEvents_SinkHelper), typeof(IWMPRegionalButtonEvents_SinkHelper),
                         typeof(IWMPSliderCtrlEvents_SinkHelper), typeof(IWMPButtonCtrlEvents_SinkHelper), typeof(IWMPVideoCtrlEvents_SinkHelper) };
        int forwarded = 0;
        foreach (Type sinkType in sinks)
        {
            foreach (MethodInfo ev in sinkType.GetMethods(BindingFlags.Public | BindingFlags.Instance | BindingFlags.DeclaredOnly))
            {
                // Makes a new sink for each method, so no delegate from an earlier method is still
                // set. Passing true to CreateInstance allows a non-public constructor.
                object sink = Activator.CreateInstance(sinkType, true);
                object[] args = ev.GetParameters().Select((p, i) => Sample(p.ParameterType, i)).ToArray();
                // This first call has no delegate set, so it checks that the event is dropped
                // without throwing.
                ev.Invoke(sink, args);

                List<object[]> calls = new List<object[]>();
                // Looks up the helper's delegate field for this event by the naming pattern
                // m_<event>Delegate.
                FieldInfo field = sinkType.GetField("m_" + ev.Name + "Delegate");
                field.SetValue(sink, Recorder(field.FieldType, calls));
                ev.Invoke(sink, args);

                Assert.Equal(new[] { args }, calls);
                forwarded++;
            }
        }
        // forwarded goes up by one for each public declared method of the six helpers. The total
        // of 117 fixes how many events they expose together, so any added or lost method fails
        // this test.
        Assert.Equal(63 + 36 + 12 + 3 + 1 + 2, forwarded);
    }
}
