/*
 * Drives _IDynamicTwainEvents_EventProvider against a fake connection point. The fake records
 * which interface was asked for, hands out cookies 1, 2 and so on for each Advise, and logs each
 * cookie passed to Unadvise. The test adds two handlers and fires events through the recorded
 * sinks. It then removes one handler twice and disposes the provider, checking which cookies get
 * unadvised.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using DYNAMICTWAINCTRLLib;
using Xunit;

public class EventProviderTests
{
    // The control's connection point as the provider sees it: it records what is advised.
    class Point : IConnectionPoint, IConnectionPointContainer
    {
        public Guid Asked;
        public Dictionary<int, object> Sinks = new Dictionary<int, object>();
        public List<int> Unadvised = new List<int>();

        /// <summary>
        /// Returns itself as the point, so Advise and Unadvise calls land in this object's records.
        /// </summary>
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Asked = riid; ppCP = this; }
        /// <summary>
        /// Cookies count from 1, so the first sink gets 1 and the second gets 2. Sinks never
        /// shrinks, so the keys stay unique.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = Sinks.Count + 1; Sinks.Add(pdwCookie, pUnkSink); }
        public void Unadvise(int dwCookie) { Unadvised.Add(dwCookie); }
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out IEnumConnections ppEnum) { throw new NotSupportedException(); }
    }

    [Fact]
    public void Adding_a_handler_advises_a_sink_that_calls_it_and_removing_or_disposing_unadvises_it()
    {
        Point point = new Point();
        _IDynamicTwainEvents_EventProvider provider = new _IDynamicTwainEvents_EventProvider(point);
        _IDynamicTwainEvents_Event events = provider;
        int posted = 0, errors = 0;
        _IDynamicTwainEvents_OnPostTransferEventHandler onPosted = () => posted++;
        events.OnPostTransfer += onPosted;
        events.OnTransferError += () => errors++;
        Assert.Equal(typeof(_IDynamicTwainEvents).GUID, point.Asked);

        ((_IDynamicTwainEvents)point.Sinks[1]).OnPostTransfer();
        ((_IDynamicTwainEvents)point.Sinks[2]).OnPostTransfer();
        ((_IDynamicTwainEvents)point.Sinks[2]).OnTransferError();
        // posted stays at 1 because sink 2 firing OnPostTransfer calls nothing; only the error
        // handler was advised through sink 2.
        Assert.Equal(new[] { 1, 1 }, new[] { posted, errors });

        events.OnPostTransfer -= onPosted;
        // The second removal finds no handler left, so cookie 1 is unadvised only once.
        events.OnPostTransfer -= onPosted;
        Assert.Equal(new[] { 1 }, point.Unadvised);

        // Dispose unadvises the remaining sink, cookie 2, which is logged after 1.
        provider.Dispose();
        Assert.Equal(new[] { 1, 2 }, point.Unadvised);
    }
}
