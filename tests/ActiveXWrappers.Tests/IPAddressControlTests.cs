/*
 * Checks the IP address ActiveX wrapper while no native control is attached. It covers three
 * things: property values the AxHost base holds, events raised through the event multicaster, and
 * members that need the control. Each test builds the multicaster over the wrapper itself and
 * calls its by-ref methods directly. It then asserts that handlers see the wrapper as sender and
 * that values a handler writes to the event arguments land back in the caller's variables.
 */
using System.Drawing;
using System.Windows.Forms;
using AxCCRIPAddress6;
using CCRIPAddress6;
using Xunit;

namespace ActiveXWrappers.Tests
{
    /// <summary>
    /// The IP address wrapper without its native control: the base keeps Enabled and Font, and
    /// events go through AxccrpIPAddressEventMulticaster as CreateSink builds it.
    /// </summary>
    public class IPAddressControlTests
    {
        /// <summary>A field the test hands to events; the real ones come from the control.</summary>
        private sealed class TestField : Field
        {
            /// <summary>
            /// The field is public so the test can set the starting byte. get_Value and set_Value
            /// read and write it, and the other members return fixed limits of 0 and 255 or do
            /// nothing.
            /// </summary>
            public byte Value;
            public bool CanUndo() { return false; }
            public byte get_Max() { return 255; }
            public void set_Max(ref byte p0) { }
            public bool get_Locked() { return false; }
            public void set_Locked(ref bool p0) { }
            public byte get_Min() { return 0; }
            public void set_Min(ref byte p0) { }
            public void SetFocus() { }
            public void Undo() { }
            public byte get_Value() { return Value; }
            public void set_Value(ref byte p0) { Value = p0; }
        }

        [Fact]
        public void EnabledAndFont_SetBeforeTheControlExists_AreKeptByTheBase()
        {
            // The wrapper is never sited or given a handle here, so both properties are read back
            // without touching a native object.
            var control = new AxccrpIPAddress();
            var font = new Font(FontFamily.GenericSansSerif, 14f);

            control.Enabled = false;
            control.Font = font;

            Assert.False(control.Enabled);
            Assert.Equal(font, control.Font);
        }

        [Fact]
        public void ControlEvents_ReachTheWrapperHandlers_AndWritesComeBackByRef()
        {
            var control = new AxccrpIPAddress();
            var multicaster = new AxccrpIPAddressEventMulticaster(control);
            // Two separate instances let Assert.Same tell whether the handler's replacement
            // reached the caller's ref variable.
            Field first = new TestField { Value = 192 };
            Field other = new TestField { Value = 10 };
            object sender = null;
            int lostValue = 0;
            control.FieldLostFocus += (s, e) =>
            {
                sender = s;
                lostValue = e.value;
                Assert.Same(first, e.field);
                e.field = other;
                e.value = 1;
            };

            Field field = first;
            int value = 192;
            // Trace: field is first and value is 192 going in. The handler records 192, then swaps
            // the field to other and the value to 1, so both locals hold those after the call.
            multicaster.FieldLostFocus(ref field, ref value);

            Assert.Same(control, sender);
            Assert.Equal(192, lostValue);
            Assert.Same(other, field);
            Assert.Equal(1, value);

            // The handler turns a '.' key into 0 and leaves other keys as they are, so the key of
            // 46 comes back as 0.
            control.KeyPressEvent += (s, e) => e.keyAscii = (short)(e.keyAscii == '.' ? 0 : e.keyAscii);
            short key = (short)'.';
            multicaster.KeyPress(ref key);
            Assert.Equal(0, key);

            int clicks = 0;
            // The weights 10 and 1 make the total show which events fired. A total of 11 means
            // both DblClick and Click reached the wrapper with it as sender.
            control.DblClick += (s, e) => clicks += s == control ? 10 : 0;
            control.ClickEvent += (s, e) => clicks += s == control ? 1 : 0;
            multicaster.DblClick();
            multicaster.Click();
            Assert.Equal(11, clicks);
        }

        [Fact]
        public void Members_WithNoControlAttached_ThrowNamingTheMember()
        {
            var control = new AxccrpIPAddress();

            // A method, a property get and a property set each throw because no control is
            // attached. Searching the exception text for the member name shows which member was
            // refused.
            Assert.Contains("GetCurrentIP", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.GetCurrentIP()).ToString());
            Assert.Contains("Blank", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.Blank).ToString());
            Assert.Contains("OLEDropMode", Assert.Throws<AxHost.InvalidActiveXStateException>(() => control.OLEDropMode = default(ipaDropModeConstants)).ToString());
        }
    }
}
