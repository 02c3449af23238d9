/*
 * Checks the event providers against a WebClassObject. Each test creates providers the way the
 * .NET runtime would, attaches handlers that log to calls, raises events with the object's Raise
 * methods, and asserts on the log and on the ref and out values the object gets back.
 */
namespace WebClassLibrary.Tests {
    using System;
    using System.Collections.Generic;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using WebClassRuntime;
    using Xunit;

    public class EventProviderTests {
        /// <summary>
        /// xUnit builds a new instance for each Fact, so every test starts with its own runtime
        /// object and an empty log.
        /// </summary>
        private readonly WebClassObject runtime = new WebClassObject();
        private readonly List<string> calls = new List<string>();

        /// <summary>
        /// The provider the interface's ComEventInterface attribute names, created on the object as
        /// the .NET runtime creates it for a COM object.
        /// </summary>
        private static T Events<T>(object comObject) {
            var attribute = (ComEventInterfaceAttribute)Attribute.GetCustomAttribute(typeof(T), typeof(ComEventInterfaceAttribute));
            return (T)Activator.CreateInstance(attribute.EventProvider, BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic,
                null, new object[] { comObject }, null);
        }

        [Fact]
        public void EveryWebClassEventReachesItsHandler() {
            var events = Events<DWebClassEvents_Event>(runtime);
            events.Start += () => calls.Add("Start");
            events.BeginRequest += () => calls.Add("BeginRequest");
            events.EndRequest += () => calls.Add("EndRequest");
            events.FatalErrorResponse += (ref bool sendDefault) => { calls.Add("FatalErrorResponse " + sendDefault); sendDefault = false; };

            runtime.RaiseStart();
            runtime.RaiseBeginRequest();
            runtime.RaiseEndRequest();
            // The handler receives true, logged as "True", and sets false, so the raise returns
            // false.
            Assert.False(runtime.RaiseFatalErrorResponse(true));
            Assert.Equal(new[] { "Start", "BeginRequest", "EndRequest", "FatalErrorResponse True" }, calls);
        }

        [Fact]
        public void EveryWebItemEventReachesItsHandler() {
            var events = Events<DWebItemEvents_Event>(runtime);
            events.Respond += () => calls.Add("Respond");
            events.UserEvent += name => calls.Add("UserEvent " + name);
            events.ProcessTag += (string tagName, out string tagContents, out bool sendTags) => {
                calls.Add("ProcessTag " + tagName);
                tagContents = "<b>" + tagName + "</b>";
                sendTags = true;
            };

            runtime.RaiseRespond();
            runtime.RaiseUserEvent("Order");
            bool send;
            // The handler's out values reach the caller unchanged: the wrapped tag name, and send
            // set to true.
            Assert.Equal("<b>WC@Price</b>", runtime.RaiseProcessTag("WC@Price", out send));
            Assert.True(send);
            Assert.Equal(new[] { "Respond", "UserEvent Order", "ProcessTag WC@Price" }, calls);
        }

        [Fact]
        public void OutValuesStayAsTheRuntimeGaveThemWhereTheSinkHasNoHandlerForThatEvent() {
            // Each handler has a sink of its own, which the runtime calls for every event.
            Events<DWebClassEvents_Event>(runtime).Start += () => calls.Add("Start");
            Events<DWebItemEvents_Event>(runtime).Respond += () => calls.Add("Respond");

            // Neither sink holds a FatalErrorResponse delegate, so true comes back true and false
            // comes back false. ProcessTag likewise yields null and false, and no handler logs
            // anything.
            Assert.True(runtime.RaiseFatalErrorResponse(true));
            Assert.False(runtime.RaiseFatalErrorResponse(false));
            bool sendTags;
            Assert.Null(runtime.RaiseProcessTag("WC@Price", out sendTags));
            Assert.False(sendTags);
            Assert.Empty(calls);
        }

        [Fact]
        public void RemovingOneOfTwoHandlersUnadvisesOnlyItsOwnSink() {
            var events = Events<DWebClassEvents_Event>(runtime);
            DWebClassEvents_StartEventHandler first = () => calls.Add("first");
            DWebClassEvents_StartEventHandler second = () => calls.Add("second");
            // Two helpers now exist, one per handler, each with its own cookie.
            events.Start += first;
            events.Start += second;
            runtime.RaiseStart();
            Assert.Equal(new[] { "first", "second" }, calls);

            calls.Clear();
            // count is 2 when first matches, so remove_Start unadvises only first's sink and
            // breaks before ReleaseComObject, and no exception is thrown.
            events.Start -= first;
            runtime.RaiseStart();
            Assert.Equal(new[] { "second" }, calls);
        }

        [Fact]
        public void RemovingTheLastHandlerUnadvisesItsSink() {
            var events = Events<DWebItemEvents_Event>(runtime);
            DWebItemEvents_UserEventEventHandler handler = name => calls.Add(name);
            events.UserEvent += handler;
            // After Unadvise the provider releases the connection point with ReleaseComObject,
            // which refuses an object that isn't a COM object.
            Assert.Throws<ArgumentException>(() => events.UserEvent -= handler);
            // Unadvise ran before ReleaseComObject threw, so the handler's sink no longer receives
            // UserEvent.
            runtime.RaiseUserEvent("Order");
            Assert.Empty(calls);
        }

        [Fact]
        public void RemovingAHandlerWithNoListDoesNothing() {
            var webClass = Events<DWebClassEvents_Event>(runtime);
            var webItem = Events<DWebItemEvents_Event>(runtime);
            DWebClassEvents_StartEventHandler start = () => calls.Add("Start");
            DWebItemEvents_RespondEventHandler respond = () => calls.Add("Respond");

            // Before any add, and after Dispose has dropped the list.
            webClass.Start -= start;
            webItem.Respond -= respond;
            webItem.Respond += respond;
            ((IDisposable)webItem).Dispose();
            // Dispose has set the list to null, so this removal is also a no-op.
            webItem.Respond -= respond;

            webClass.Start += start;
            runtime.RaiseStart();
            runtime.RaiseRespond();
            Assert.Equal(new[] { "Start" }, calls);
        }

        [Fact]
        public void DisposeUnadvisesEverySinkStillAdvised() {
            var webClass = Events<DWebClassEvents_Event>(runtime);
            var webItem = Events<DWebItemEvents_Event>(runtime);
            webClass.Start += () => calls.Add("Start");
            webClass.EndRequest += () => calls.Add("EndRequest");
            webItem.Respond += () => calls.Add("Respond");

            ((IDisposable)webClass).Dispose();
            ((IDisposable)webItem).Dispose();
            // Finalize unadvised all three sinks, so none of these raises reaches a handler. Any
            // exception from ReleaseComObject is absorbed by Finalize's catch, so Dispose returned
            // normally.
            runtime.RaiseStart();
            runtime.RaiseEndRequest();
            runtime.RaiseRespond();
            Assert.Empty(calls);

            // A new handler after Dispose advises afresh.
            webClass.Start += () => calls.Add("again");
            runtime.RaiseStart();
            Assert.Equal(new[] { "again" }, calls);
        }
    }
}
