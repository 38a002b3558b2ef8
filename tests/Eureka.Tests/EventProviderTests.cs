/*
 * Builds an event provider over a ConnectionPointContainer made for an events interface and fires
 * its connection point by dispatch id. Handlers are added and removed through the provider's
 * events. Three handlers are added and one is removed, and two sinks remain, so each added handler
 * is its own sink on the point.
 */
using System.Collections.Generic;
using System.Linq;
using ConnectionPoints;
using Xunit;

namespace Eureka.Tests
{
    public class EventProviderTests
    {
        [Fact]
        public void ApplicationEventReachesEachHandlerUntilItIsRemoved()
        {
            var source = new ConnectionPointContainer(typeof(IEurekaApplicationEvents));
            // The container keys its connection points by the interface Guid.
            ConnectionPoint point = source.Points[typeof(IEurekaApplicationEvents).GUID];
            IEurekaApplicationEvents_Event events = new IEurekaApplicationEvents_EventProvider(source);
            var first = new List<string>();
            var second = new List<string>();
            int quits = 0;
            IEurekaApplicationEvents_OnPlayListEventEventHandler firstHandler = (a, b, c, d) => first.Add($"{a} {b} {c} {d}");
            events.OnPlayListEvent += firstHandler;
            events.OnPlayListEvent += (a, b, c, d) => second.Add($"{a} {b} {c} {d}");
            events.OnQuit += () => quits++;

            // The values after the dispatch id arrive as the handler's arguments in order, so this
            // fire gives "1 2 3 list" to both handlers.
            point.Fire(30, 1, 2, 3, "list"); // OnPlayListEvent
            events.OnPlayListEvent -= firstHandler;
            point.Fire(30, 4, 5, 6, "again");

            Assert.Equal(new[] { "1 2 3 list" }, first);
            Assert.Equal(new[] { "1 2 3 list", "4 5 6 again" }, second);
            Assert.Equal(0, quits);
            // Of the three sinks advised, one was removed with firstHandler; none of the two left
            // holds it, and OnQuit was never called.
            Assert.Equal(2, point.Sinks.Count);
            Assert.DoesNotContain(point.Sinks.Values, s => ((IEurekaApplicationEvents_SinkHelper)s).m_OnPlayListEventDelegate == firstHandler);
        }

        [Fact]
        public void ControllerEventReachesEachHandlerUntilItIsRemoved()
        {
            var source = new ConnectionPointContainer(typeof(IEurekaControllerEvents));
            ConnectionPoint point = source.Points[typeof(IEurekaControllerEvents).GUID];
            IEurekaControllerEvents_Event events = new IEurekaControllerEvents_EventProvider(source);
            var first = new List<(int, int, double)>();
            var second = new List<(int, int, double)>();
            int comments = 0;
            IEurekaControllerEvents_OnPostProcDelayEventHandler firstHandler = (type, unit, time) => first.Add((type, unit, time));
            events.OnPostProcDelay += firstHandler;
            events.OnPostProcDelay += (type, unit, time) => second.Add((type, unit, time));
            events.OnComment += text => comments++;

            // Both handlers receive (1, 2, 0.5); after the removal only the second receives (3, 4,
            // 1.5).
            point.Fire(34, 1, 2, 0.5); // OnPostProcDelay
            events.OnPostProcDelay -= firstHandler;
            point.Fire(34, 3, 4, 1.5);

            Assert.Equal(new[] { (1, 2, 0.5) }, first);
            Assert.Equal(new[] { (1, 2, 0.5), (3, 4, 1.5) }, second);
            Assert.Equal(0, comments);
            Assert.Equal(2, point.Sinks.Count);
            Assert.DoesNotContain(point.Sinks.Values, s => ((IEurekaControllerEvents_SinkHelper)s).m_OnPostProcDelayDelegate == firstHandler);
        }
    }
}
