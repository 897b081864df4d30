// Stand-in for the media player's COM server, which does not exist here (there is no COM under
// Mono on Linux). It is not the player: a plain managed connection point container that hands out
// one connection point for each source interface ID it was made with, keeps the advised sinks by
// cookie, drops them on Unadvise, and raises an event by calling that method on every advised sink.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace MediaPlayerStandIn
{
    public class Player : IConnectionPointContainer
    {
        // What COM answers for an interface ID that has no connection point here.
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        private readonly Dictionary<Guid, ConnectionPoint> points = new Dictionary<Guid, ConnectionPoint>();

        public Player(params Type[] sourceInterfaces)
        {
            foreach (Type source in sourceInterfaces)
            {
                points[source.GUID] = new ConnectionPoint();
            }
        }

        public ConnectionPoint this[Type sourceInterface]
        {
            get { return points[sourceInterface.GUID]; }
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            ConnectionPoint point;
            if (!points.TryGetValue(riid, out point))
            {
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
            }
            ppCP = point;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotSupportedException();
        }
    }

    public class ConnectionPoint : IConnectionPoint
    {
        private const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);

        private readonly SortedDictionary<int, object> sinks = new SortedDictionary<int, object>();
        private int lastCookie;

        /// <summary>The cookies of the sinks advised now, in the order they were advised.</summary>
        public IList<int> Cookies
        {
            get { return sinks.Keys.ToList(); }
        }

        /// <summary>Calls the event's method on every advised sink, with the given arguments.</summary>
        public void Raise(string eventName, params object[] args)
        {
            foreach (object sink in sinks.Values.ToList())
            {
                sink.GetType().GetMethod(eventName).Invoke(sink, args);
            }
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = ++lastCookie;
            sinks.Add(pdwCookie, pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!sinks.Remove(dwCookie))
            {
                throw new COMException("No sink has cookie " + dwCookie, CONNECT_E_NOCONNECTION);
            }
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            throw new NotSupportedException();
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            throw new NotSupportedException();
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            throw new NotSupportedException();
        }
    }
}
