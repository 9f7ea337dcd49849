/*
 * Tests an event provider against a test double that plays both the control's connection point
 * container and its connection point. Each test builds the provider over the double and adds or
 * removes Click and DblClick handlers. It then checks which interface the provider asks for, how
 * many sinks it advises, and when it unadvises them. Firing goes through the advised sinks with
 * the button passed by ref, so each handler's change comes back as the fire method's result.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices.ComTypes;
using NotifyIcon;
using Xunit;

// The control's side of its events, written for the test: hands out itself as the connection
// point, keeps the advised sinks by cookie and fires events through them.
class TestConnectionPoint : IConnectionPointContainer, IConnectionPoint
{
    public Guid Asked;
    public int Finds;
    /// <summary>
    /// Sinks are keyed by cookie. Unadvise asserts that the cookie is present, so unadvising twice
    /// or with an unknown cookie fails the test.
    /// </summary>
    public Dictionary<int, __NotifyIconCtrl> Sinks = new Dictionary<int, __NotifyIconCtrl>();
    int last;

    public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Asked = riid; Finds++; ppCP = this; }
    /// <summary>
    /// Cookies start at 1 and only increase, so a cookie is never reused after an unadvise.
    /// </summary>
    public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++last; Sinks.Add(pdwCookie, (__NotifyIconCtrl)pUnkSink); }
    public void Unadvise(int dwCookie) { Assert.True(Sinks.Remove(dwCookie)); }
    public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }
    public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
    public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
    public void EnumConnections(out IEnumConnections ppEnum) { throw new NotImplementedException(); }

    /// <summary>
    /// The same ref variable passes through each sink in turn, so a handler sees what the previous
    /// one wrote. The final value is returned for the assertion.
    /// </summary>
    public short FireClick(short button) { foreach (var s in Sinks.Values) s.Click(ref button); return button; }
    public short FireDblClick(short button) { foreach (var s in Sinks.Values) s.DblClick(ref button); return button; }
}

public class EventProviderTests
{
    [Fact]
    public void FiredEventsReachTheirHandlersByRef()
    {
        var point = new TestConnectionPoint();
        __NotifyIconCtrl_Event events = new __NotifyIconCtrl_EventProvider(point);
        events.Click += (ref short b) => b = 10;
        events.DblClick += (ref short b) => b += 100;

        Assert.Equal(typeof(__NotifyIconCtrl).GUID, point.Asked);
        Assert.Equal(2, point.Sinks.Count);
        // The Click handler overwrites 2 with 10, while the DblClick handler adds 100 to 2, giving
        // 102.
        Assert.Equal(10, point.FireClick(2));
        Assert.Equal(102, point.FireDblClick(2));
    }

    [Fact]
    public void RemovingTheLastHandlerUnadvises()
    {
        var point = new TestConnectionPoint();
        __NotifyIconCtrl_Event events = new __NotifyIconCtrl_EventProvider(point);
        __NotifyIconCtrl_ClickEventHandler first = (ref short b) => b = 1;
        __NotifyIconCtrl_ClickEventHandler second = (ref short b) => b = 2;
        events.Click += first;
        events.Click += second;

        events.Click -= first;
        // Only the second handler is left, so firing with 0 returns 2.
        Assert.Equal(2, point.FireClick(0));
        events.Click -= second;
        // Removing the last Click handler makes the provider unadvise its sink. With no sinks
        // left, firing returns 0 unchanged.
        Assert.Empty(point.Sinks);
        Assert.Equal(0, point.FireClick(0));

        events.Click += first;
        // Adding a handler after the unadvise looks up the connection point again, which brings
        // the lookup count to 2.
        Assert.Equal(2, point.Finds);
    }
}
