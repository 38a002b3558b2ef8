// Stand-in for the host application's event source, which cannot be had here: a managed
// IConnectionPointContainer with one connection point for each outgoing event interface it is
// given. A connection point records every sink advised on it under its cookie and can fire an event
// into each of them, calling the interface method that carries the given DispId as the host does.
// Compiled as source into the programs that use it.
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace ConnectionPoints
{
    public sealed class ConnectionPointContainer : IConnectionPointContainer
    {
        /// <summary>The connection points, keyed by the IID of their event interface.</summary>
        public Dictionary<Guid, ConnectionPoint> Points { get; } = new Dictionary<Guid, ConnectionPoint>();

        public ConnectionPointContainer(params Type[] eventInterfaces)
        {
            foreach (Type events in eventInterfaces)
            {
                Points.Add(events.GUID, new ConnectionPoint(this, events));
            }
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (!Points.TryGetValue(riid, out ConnectionPoint point))
            {
                throw new COMException("No connection point for " + riid, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
            }
            ppCP = point;
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();
    }

    public sealed class ConnectionPoint : IConnectionPoint
    {
        private readonly IConnectionPointContainer container;
        private readonly Type events;
        private int lastCookie;

        /// <summary>The sinks advised and not yet unadvised, keyed by their cookie (so in the order they were advised).</summary>
        public SortedDictionary<int, object> Sinks { get; } = new SortedDictionary<int, object>();

        public ConnectionPoint(IConnectionPointContainer container, Type events)
        {
            this.container = container;
            this.events = events;
        }

        public void GetConnectionInterface(out Guid pIID) => pIID = events.GUID;

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => ppCPC = container;

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            if (!events.IsInstanceOfType(pUnkSink))
            {
                throw new COMException("The sink does not implement " + events.Name, unchecked((int)0x80040202)); // CONNECT_E_CANNOTCONNECT
            }
            pdwCookie = ++lastCookie;
            Sinks.Add(pdwCookie, pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            if (!Sinks.Remove(dwCookie))
            {
                throw new COMException("No sink with cookie " + dwCookie, unchecked((int)0x80040200)); // CONNECT_E_NOCONNECTION
            }
        }

        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();

        /// <summary>Calls the event method with this DispId on every sink, in the order they were advised.</summary>
        public void Fire(int dispId, params object[] args)
        {
            MethodInfo method = Array.Find(events.GetMethods(), m => m.GetCustomAttribute<DispIdAttribute>()?.Value == dispId)
                ?? throw new COMException("No event with DispId " + dispId, unchecked((int)0x80020003)); // DISP_E_MEMBERNOTFOUND
            foreach (object sink in new List<object>(Sinks.Values))
            {
                method.Invoke(sink, args);
            }
        }
    }
}
