/*
 * Tests the DirectAnimation wrappers' event hook-up by having test subclasses also implement
 * UCOMIConnectionPointContainer. When a handler is added, the wrapper looks up its connection
 * point here and advises a sink. The test then calls that sink's methods as the COM object would
 * and checks that only the matching handler receives the arguments. It also checks that removing
 * the handler unadvises the sink. Lookups records every interface id asked for and keeps the
 * newest point, so a test can see whether a later add looks the point up again.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using DirectAnimation;
using Xunit;

#pragma warning disable 618 // the classes under test use the UCOMI connection point interfaces

/// <summary>
/// Part 065: event hook-up through the connection point that the COM object would offer; here the
/// test classes offer it, so the sinks the classes advise can be called as the object would.
/// </summary>
public class DirectAnimationTests
{
    /// <summary>Connection point that keeps the advised sinks by cookie.</summary>
    class Point : UCOMIConnectionPoint
    {
        /// <summary>
        /// Tests take the single entry here to reach the sink object the wrapper created.
        /// </summary>
        public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
        int cookie;
        /// <summary>
        /// Cookies start at 1 and grow with each call, so every advise gets its own key and Add
        /// never meets a duplicate.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) { pdwCookie = ++cookie; Sinks.Add(cookie, pUnkSink); }
        /// <summary>
        /// Fails the test if the wrapper unadvises a cookie this point never handed out or already
        /// removed.
        /// </summary>
        public void Unadvise(int dwCookie) { Assert.True(Sinks.Remove(dwCookie)); }
        public void GetConnectionInterface(out Guid pIID) { throw new NotSupportedException(); }
        public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) { throw new NotSupportedException(); }
        public void EnumConnections(out UCOMIEnumConnections ppEnum) { throw new NotSupportedException(); }
    }

    /// <summary>What a container was asked for; each lookup hands out a new point.</summary>
    class Lookups
    {
        public readonly List<Guid> Asked = new List<Guid>();
        public Point Point;
        /// <summary>
        /// Point is overwritten on each lookup, so after a second lookup it no longer names the
        /// point holding the earlier sinks.
        /// </summary>
        public void Find(ref Guid riid, out UCOMIConnectionPoint ppCP) { Asked.Add(riid); ppCP = Point = new Point(); }
    }

    class View : DAView, UCOMIConnectionPointContainer
    {
        public readonly Lookups Lookups = new Lookups();
        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) { Lookups.Find(ref riid, out ppCP); }
        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
    }

    class Control : DAViewerControl, UCOMIConnectionPointContainer
    {
        public readonly Lookups Lookups = new Lookups();
        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) { Lookups.Find(ref riid, out ppCP); }
        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
    }

    class Windowed : DAViewerControlWindowed, UCOMIConnectionPointContainer
    {
        public readonly Lookups Lookups = new Lookups();
        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP) { Lookups.Find(ref riid, out ppCP); }
        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotSupportedException(); }
    }

    [Fact]
    public void ViewErrorReachesItsHandlerUntilRemoved()
    {
        View view = new View();
        string got = null;
        _IDAViewEvents_ErrorEventHandler handler = (code, text) => got = code + " " + text;
        view.Error += handler;
        // The first add asks exactly once, for the view events interface's id.
        Assert.Equal(typeof(_IDAViewEvents).GUID, Assert.Single(view.Lookups.Asked));
        _IDAViewEvents sink = (_IDAViewEvents)Assert.Single(view.Lookups.Point.Sinks).Value;
        // Another event on the same sink must leave the Error handler untouched.
        sink.Stop();
        Assert.Null(got);
        sink.Error(7, "bad");
        Assert.Equal("7 bad", got);
        // Kept aside because a later lookup replaces Lookups.Point.
        Point first = view.Lookups.Point;
        view.Error -= handler;
        Assert.Empty(first.Sinks);
        // The last removal drops the connection point, so the next add looks it up again.
        view.Error += handler;
        Assert.Equal(2, view.Lookups.Asked.Count);
    }

    [Theory]
    [InlineData(false)]
    [InlineData(true)]
    public void ControlKeyDownReachesItsHandlerUntilRemoved(bool windowed)
    {
        // The windowless and the windowed control classes are both driven through the
        // __DAViewerControl interface and must hook up KeyDown alike.
        __DAViewerControl control = windowed ? (__DAViewerControl)new Windowed() : new Control();
        Lookups lookups = windowed ? ((Windowed)control).Lookups : ((Control)control).Lookups;
        string got = null;
        _IDAViewerControlEvents_KeyDownEventHandler handler = (key, shift) => got = key + " " + shift;
        control.add_KeyDown(handler);
        Assert.Equal(typeof(_IDAViewerControlEvents).GUID, Assert.Single(lookups.Asked));
        _IDAViewerControlEvents sink = (_IDAViewerControlEvents)Assert.Single(lookups.Point.Sinks).Value;
        // Click arrives on the same sink but must not reach the KeyDown handler.
        sink.Click();
        Assert.Null(got);
        sink.KeyDown(65, 1);
        Assert.Equal("65 1", got);
        Point first = lookups.Point;
        control.remove_KeyDown(handler);
        Assert.Empty(first.Sinks);
        control.add_KeyDown(handler);
        // As with the view, adding again after the last removal looks the connection point up a
        // second time.
        Assert.Equal(2, lookups.Asked.Count);
    }
}
