// Stand-in for the native control library's control objects, a host program not to be had here.
// It plays a control's connection points: FindConnectionPoint answers for the source interfaces it
// was made for, Advise/Unadvise keep sinks by cookie, and Raise calls an event on every sink.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace VMAPPSDKLib.Stubs
{
    public sealed class StandInControl : IConnectionPointContainer
    {
        const int CONNECT_E_NOCONNECTION = unchecked((int)0x80040200);
        const int CONNECT_E_CANNOTCONNECT = unchecked((int)0x80040202);

        readonly Dictionary<Guid, Point> points = new Dictionary<Guid, Point>();

        public StandInControl(params Type[] sourceInterfaces)
        {
            foreach (Type source in sourceInterfaces)
                points[source.GUID] = new Point(this, source);
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            Point point;
            if (!points.TryGetValue(riid, out point))
                throw new COMException("No connection point for " + riid, CONNECT_E_NOCONNECTION);
            ppCP = point;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotImplementedException();
        }

        /// <summary>The sinks advised on the source interface's connection point, by cookie.</summary>
        public IReadOnlyDictionary<int, object> Sinks(Type source)
        {
            return points[source.GUID].Sinks;
        }

        /// <summary>
        /// Calls the source interface's method with this DispId on every advised sink, in cookie
        /// order, with these arguments; returns them with the values the sinks wrote to ref ones.
        /// </summary>
        public object[] Raise(Type source, int dispId, params object[] args)
        {
            var method = source.GetMethods().Single(m =>
                ((DispIdAttribute)Attribute.GetCustomAttribute(m, typeof(DispIdAttribute))).Value == dispId);
            foreach (object sink in points[source.GUID].Sinks.Values.ToList())
                method.Invoke(sink, args);
            return args;
        }

        sealed class Point : IConnectionPoint
        {
            readonly StandInControl control;
            readonly Type source;
            int lastCookie;
            public readonly SortedDictionary<int, object> Sinks = new SortedDictionary<int, object>();

            public Point(StandInControl control, Type source)
            {
                this.control = control;
                this.source = source;
            }

            public void GetConnectionInterface(out Guid pIID) { pIID = source.GUID; }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { ppCPC = control; }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                if (!source.IsInstanceOfType(pUnkSink))
                    throw new COMException("Sink lacks " + source.Name, CONNECT_E_CANNOTCONNECT);
                pdwCookie = ++lastCookie;
                Sinks.Add(pdwCookie, pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                if (!Sinks.Remove(dwCookie))
                    throw new COMException("No sink with cookie " + dwCookie, CONNECT_E_NOCONNECTION);
            }

            public void EnumConnections(out IEnumConnections ppEnum)
            {
                throw new NotImplementedException();
            }
        }
    }
}
