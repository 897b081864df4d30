// Does the runtime's part for one event: it takes the provider that _WMPCoreEvents_Event's
// [ComEventInterface] names, creates it with the media player stand-in, adds a handler, has the
// stand-in raise the event, prints what the handler received, and removes the handler.
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using MediaPlayerStandIn;
using WMPLib;

class Program
{
    static int Main()
    {
        ComEventInterfaceAttribute joined = typeof(_WMPCoreEvents_Event).GetCustomAttribute<ComEventInterfaceAttribute>();
        Player player = new Player(joined.SourceInterface);
        object provider = Activator.CreateInstance(joined.EventProvider, player);
        Console.WriteLine("provider: " + joined.EventProvider.Name + " for " + joined.SourceInterface.Name);

        _WMPCoreEvents_PositionChangeEventHandler handler = (oldPosition, newPosition) =>
            Console.WriteLine("PositionChange received: oldPosition=" + oldPosition + ", newPosition=" + newPosition);
        joined.EventProvider.GetMethod("add_PositionChange").Invoke(provider, new object[] { handler });
        Console.WriteLine("sinks advised: " + player[joined.SourceInterface].Cookies.Count);

        player[joined.SourceInterface].Raise("PositionChange", 12.5, 30.0);

        try
        {
            joined.EventProvider.GetMethod("remove_PositionChange").Invoke(provider, new object[] { handler });
        }
        catch (TargetInvocationException e) when (e.InnerException is ArgumentException)
        {
            // The last remove releases the connection point with Marshal.ReleaseComObject, which
            // only a real COM object satisfies; the sink was unadvised before that.
            Console.WriteLine("connection point release refused: the stand-in is not a COM object");
        }
        Console.WriteLine("sinks advised: " + player[joined.SourceInterface].Cookies.Count);
        return player[joined.SourceInterface].Cookies.Count;
    }
}
