/*
 * Checks the image display wrapper's event path with no native control. The multicaster forwards
 * each event to the wrapper's handlers with the wrapper as sender, and values a handler writes to
 * ref arguments reach the caller. Members that need the control throw and name themselves.
 */
using System;
using System.Windows.Forms;
using AxAxSID;
using Xunit;

namespace ActiveXWrappers.Tests
{
    /// <summary>
    /// The image display wrapper without its native control: events go through AxDVTSIDEventMulticaster
    /// as CreateSink builds it.
    /// </summary>
    public class ImageDisplayControlTests
    {
        [Fact]
        public void ControlEvents_ReachTheWrapperHandlers_AndWritesComeBackByRef()
        {
            var control = new AxDVTSID();
            var multicaster = new AxDVTSIDEventMulticaster(control);
            object sender = null;
            short code = 0;
            // Trace: error enters as 12. The handler records 12 and overwrites it with -1, which
            // is what the caller's variable holds afterwards.
            control.OnTriggerNak += (s, e) => { sender = s; code = e.nErrorCode; e.nErrorCode = -1; };

            short error = 12;
            multicaster.OnTriggerNak(ref error);

            Assert.Same(control, sender);
            Assert.Equal(12, code);
            Assert.Equal(-1, error);

            Array seen = null;
            control.OnProductQueryAck2 += (s, e) =>
            {
                sender = s;
                seen = e.m_ProdInfo;
                Assert.Equal(2, e.numProducts);
                Assert.Equal(1, e.currentProdID);
                e.currentProdID = 0;
                e.numProducts = 1;
            };
            // Assert.Same later checks that the handler sees this same array object. Count 2 and
            // current 1 go in, and the handler asserts them, then writes back 1 and 0.
            Array products = new[] { "first", "second" };
            int count = 2;
            short current = 1;
            // Sender is reset so the next assertion proves this event set it, not the earlier
            // OnTriggerNak handler.
            sender = null;
            multicaster.OnProductQueryAck2(ref products, ref count, ref current);
            Assert.Same(control, sender);
            Assert.Same(products, seen);
            Assert.Equal(1, count);
            Assert.Equal(0, current);

            bool clicked = false;
            control.ClickEvent += (s, e) => clicked = s == control;
            multicaster.Click();
            Assert.True(clicked);
        }

        [Fact]
        public void Members_WithNoControlAttached_ThrowNamingTheMember()
        {
            var control = new AxDVTSID();

            // A method call, a property set and a property get are each refused, and the exception
            // text names the member.
            Assert.Contains("SendTrigger", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.SendTrigger()).ToString());
            Assert.Contains("RemoteHost", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.RemoteHost = "127.0.0.1").ToString());
            Assert.Contains("CtlBackColor", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.CtlBackColor).ToString());
        }
    }
}
