/*
 * Tests the runtime-generated event providers behind IRDOItemsEvents_Event and
 * IRDOStoresEvents_Event against Source, a managed connection-point container that records sinks
 * by IID and cookie. Each test builds a provider through Source.Events<T> and adds or removes
 * handlers. It then inspects Source.Points to see which sinks were advised or unadvised, or calls
 * every sink method directly to see which handler answers. Releasing a connection point fails on a
 * managed object, so tests that reach that step expect ArgumentException.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using Xunit;

namespace Redemption.Tests
{
    /// <summary>
    /// A source object's connection points: one per IID asked for, each keeping its sinks by cookie.
    /// </summary>
    public class Source : UCOMIConnectionPointContainer
    {
        public readonly Dictionary<Guid, Point> Points = new Dictionary<Guid, Point>();

        public void FindConnectionPoint(ref Guid riid, out UCOMIConnectionPoint ppCP)
        {
            // A Point is created on first request and then reused, so Points lists just the IIDs
            // asked for, and repeat lookups share one Point.
            if (!Points.ContainsKey(riid)) Points[riid] = new Point();
            ppCP = Points[riid];
        }

        public void EnumConnectionPoints(out UCOMIEnumConnectionPoints ppEnum) { throw new NotImplementedException(); }

        public class Point : UCOMIConnectionPoint
        {
            public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
            private int m_LastCookie;

            /// <summary>
            /// Cookies come from a pre-increment starting at 0, so the first sink gets 1 and the
            /// second gets 2; a removed cookie is never handed out again.
            /// </summary>
            public void Advise(object pUnkSink, out int pdwCookie) { Sinks.Add(pdwCookie = ++m_LastCookie, pUnkSink); }
            /// <summary>
            /// Unadvising a cookie that was never handed out, or one already removed, fails the
            /// test through this assertion.
            /// </summary>
            public void Unadvise(int dwCookie) { Assert.True(Sinks.Remove(dwCookie)); }
            public void GetConnectionInterface(out Guid pIID) { throw new NotImplementedException(); }
            public void GetConnectionPointContainer(out UCOMIConnectionPointContainer ppCPC) { throw new NotImplementedException(); }
            public void EnumConnections(out UCOMIEnumConnections ppEnum) { throw new NotImplementedException(); }
        }

        /// <summary>
        /// The provider that the runtime creates for this source behind the event interface T.
        /// </summary>
        public T Events<T>()
        {
            Type provider = typeof(T).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
            // The flags let Activator find a constructor that is not public, and the single
            // argument is this source, from which the provider asks for its connection point.
            return (T)Activator.CreateInstance(provider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic, null, new object[] { this }, null);
        }
    }

    public class EventProviderTests
    {
        /// <summary>
        /// These are the IIDs the providers pass to FindConnectionPoint; the tests find each Point
        /// by them.
        /// </summary>
        private static readonly Guid ItemsEvents = new Guid("0E5B5CD0-7C63-4E3F-B806-5372C68243CA");
        private static readonly Guid StoresEvents = new Guid("002DACC3-FE8F-44CE-A877-24BA0CEB9057");

        [Fact]
        public void ItemsEventsReachTheirHandlersThroughOneSinkEach()
        {
            Source source = new Source();
            IRDOItemsEvents_Event items = source.Events<IRDOItemsEvents_Event>();
            List<string> heard = new List<string>();
            items.ItemAdd += item => heard.Add("add");
            items.ItemChange += item => heard.Add("change");
            items.ItemRemove += key => heard.Add("remove " + key);
            items.CollectionModified += () => heard.Add("modified");

            Source.Point point = Assert.Single(source.Points, p => p.Key == ItemsEvents).Value;
            Assert.Equal(4, point.Sinks.Count);
            // Each sink forwards only the method of the handler it was advised with, so four sinks
            // times four calls give four entries, expected in the order the handlers were added.
            foreach (IRDOItemsEvents sink in point.Sinks.Values)
            {
                sink.ItemAdd(null);
                sink.ItemChange(null);
                sink.ItemRemove("K1");
                sink.CollectionModified();
            }
            Assert.Equal(new[] { "add", "change", "remove K1", "modified" }, heard);
        }

        [Fact]
        public void ItemsEventsRemovingAHandlerUnadvisesItsSinkAndDisposeTheRest()
        {
            Source source = new Source();
            IRDOItemsEvents_Event items = source.Events<IRDOItemsEvents_Event>();
            IRDOItemsEvents_ItemRemoveEventHandler removed = key => { };
            items.ItemRemove += removed;
            items.CollectionModified += () => { };
            items.ItemAdd += item => { };
            Source.Point point = source.Points[ItemsEvents];

            // removed was added first and holds cookie 1, CollectionModified has 2 and ItemAdd 3,
            // so unadvising it leaves keys 2 and 3.
            items.ItemRemove -= removed;
            Assert.Equal(new[] { 2, 3 }, point.Sinks.Keys.OrderBy(k => k));
            // The release that follows meets a managed point, which only COM objects pass.
            Assert.Throws<ArgumentException>(() => ((IDisposable)items).Dispose());
            // The remaining sinks are unadvised before the release throws, so none is left.
            Assert.Empty(point.Sinks);
        }

        [Fact]
        public void RemovingAHandlerBeforeAnyAddLeavesTheSourceAlone()
        {
            Source source = new Source();

            // Each call builds a fresh provider, and removing a handler from one that never
            // advised asks for no connection point.
            source.Events<IRDOItemsEvents_Event>().CollectionModified -= () => { };
            source.Events<IRDOStoresEvents_Event>().StoreRemove -= key => { };

            Assert.Empty(source.Points);
        }

        [Fact]
        public void StoresEventsReachTheirHandlersThroughOneSinkEach()
        {
            Source source = new Source();
            IRDOStoresEvents_Event stores = source.Events<IRDOStoresEvents_Event>();
            List<string> heard = new List<string>();
            stores.StoreAdd += store => heard.Add("add");
            stores.StoreChange += store => heard.Add("change");
            stores.StoreRemove += key => heard.Add("remove " + key);
            stores.CollectionModified += () => heard.Add("modified");

            Source.Point point = Assert.Single(source.Points, p => p.Key == StoresEvents).Value;
            Assert.Equal(4, point.Sinks.Count);
            foreach (IRDOStoresEvents sink in point.Sinks.Values)
            {
                sink.StoreAdd(null);
                sink.StoreChange(null);
                sink.StoreRemove("S1");
                sink.CollectionModified();
            }
            Assert.Equal(new[] { "add", "change", "remove S1", "modified" }, heard);
        }

        [Fact]
        public void StoresEventsRemovingTheLastHandlerUnadvisesItsSinkAndDisposeTheRest()
        {
            Source source = new Source();
            IRDOStoresEvents_Event stores = source.Events<IRDOStoresEvents_Event>();
            IRDOStoresEvents_StoreAddEventHandler added = store => { };
            stores.StoreAdd += added;
            Source.Point point = source.Points[StoresEvents];

            // Removing the only handler unadvises its sink and then releases the point, which
            // throws as in the items test.
            Assert.Throws<ArgumentException>(() => stores.StoreAdd -= added);
            Assert.Empty(point.Sinks);

            // Any later lookup for the same IID gets this same Point from Points, so point still
            // shows the sinks these adds make.
            stores.StoreChange += store => { };
            stores.StoreRemove += key => { };
            Assert.Throws<ArgumentException>(() => ((IDisposable)stores).Dispose());
            Assert.Empty(point.Sinks);
        }
    }
}
