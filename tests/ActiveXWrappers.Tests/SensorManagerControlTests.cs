/*
 * Checks the sensor manager wrapper's events and its behaviour with no control attached. BrowseAck
 * passes a count in by value, while BrowseNak and FirmwareLoadNak carry a ref error code that a
 * handler may change. Members that need the control throw, naming the member and, for properties,
 * the kind of access.
 */
using System.Windows.Forms;
using AxAxOBVODEXMgr;
using Xunit;

namespace ActiveXWrappers.Tests
{
    /// <summary>
    /// The sensor manager wrapper without its native control, which Mono cannot create: events are
    /// raised through the multicaster exactly as CreateSink builds it.
    /// </summary>
    public class SensorManagerControlTests
    {
        [Fact]
        public void ControlEvents_ReachTheWrapperHandlers()
        {
            var control = new AxOBVODEXManager();
            var multicaster = new AxOBVODEXManagerEventMulticaster(control);
            object sender = null;
            short found = 0;
            // The count of 3 arrives by value, and the handler records it along with the sender.
            control.BrowseAck += (s, e) => { sender = s; found = e.numSys; };

            multicaster.BrowseAck(3);

            Assert.Same(control, sender);
            Assert.Equal(3, found);

            // With no handler the code goes back unchanged; a handler's value comes back by ref.
            short error = 7;
            multicaster.BrowseNak(ref error);
            Assert.Equal(7, error);
            // Once attached, the handler adds 1, so the same variable goes from 7 to 8.
            control.BrowseNak += (s, e) => { sender = s; e.error = (short)(e.error + 1); };
            multicaster.BrowseNak(ref error);
            Assert.Equal(8, error);

            string address = null;
            control.FirmwareLoadNak += (s, e) => { sender = s; address = e.mACAddress; e.error = 42; };
            // Sender is reset so the next check shows FirmwareLoadNak set it.
            sender = null;
            // The error enters as 8 from the step before, and the handler replaces it with 42
            // whatever it was.
            multicaster.FirmwareLoadNak("00:11:22:33:44:55", ref error);
            Assert.Same(control, sender);
            Assert.Equal("00:11:22:33:44:55", address);
            Assert.Equal(42, error);
        }

        [Fact]
        public void Members_WithNoControlAttached_ThrowNamingTheMemberAndAccess()
        {
            var control = new AxOBVODEXManager();

            Assert.Contains("Browse", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.Browse()).ToString());
            // A property get's exception text includes PropertyGet and a set's includes
            // PropertySet, so the two accesses can be told apart.
            string get = Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.NumSystems).ToString();
            Assert.Contains("NumSystems", get);
            Assert.Contains("PropertyGet", get);
            string set = Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.TCPPort = 3246).ToString();
            Assert.Contains("TCPPort", set);
            Assert.Contains("PropertySet", set);
        }
    }
}
