/*
 * Tests the event provider against an in-process fake container. The provider type comes from the
 * ComEventInterface attribute on _IcctalkPMEvents_Event, and the fake records each Advise cookie
 * and sink. Adding and removing CoinEvent handlers shows that each handler gets its own sink, a
 * call reaches only that sink's handler, and removal unadvises that handler's cookie alone.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using cctalk;
using Xunit;

public class EventProviderTests
{
    // A connection-point container as a COM component offers one: it hands out cookies and keeps the advised sinks.
    class Container : IConnectionPointContainer, IConnectionPoint
    {
        public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
        public Guid Requested;
        int next = 1;

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Requested = riid; ppCP = this; }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        /// <summary>
        /// Cookies count up from 1, so two Advise calls give 1 and 2.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = next++; Sinks.Add(pdwCookie, pUnkSink); }
        /// <summary>
        /// Fails on a cookie never advised or already removed.
        /// </summary>
        public void Unadvise(int dwCookie) { Assert.True(Sinks.Remove(dwCookie)); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }

    [Fact]
    public void CoinEventHandlersAreAdvisedCalledAndUnadvisedByCookie()
    {
        var container = new Container();
        var attribute = typeof(_IcctalkPMEvents_Event).GetCustomAttribute<ComEventInterfaceAttribute>();
        // The provider is internal, so the attribute gives its type and reflection creates it.
        var events = (_IcctalkPMEvents_Event)Activator.CreateInstance(attribute.EventProvider, container);

        var first = new List<byte>();
        var second = new List<byte>();
        _IcctalkPMEvents_CoinEventEventHandler firstHandler = c => first.Add(c);
        events.CoinEvent += firstHandler;
        events.CoinEvent += c => second.Add(c);
        Assert.Equal(typeof(_IcctalkPMEvents).GUID, container.Requested);
        Assert.Equal(new[] { 1, 2 }, container.Sinks.Keys);

        ((_IcctalkPMEvents)container.Sinks[1]).CoinEvent(5);
        Assert.Equal(new byte[] { 5 }, first);
        Assert.Empty(second);

        events.CoinEvent -= firstHandler;
        // Cookie 1 alone is gone; sink 2 keeps its handler.
        Assert.Equal(new[] { 2 }, container.Sinks.Keys);
    }
}
