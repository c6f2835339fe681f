/*
 * Receives calls made through the __DVTSID methods and relays each one to a matching public
 * delegate field, so whoever holds the instance decides which calls reach a handler by assigning
 * those fields. Every method has the same shape. If its delegate field is non-null, that delegate
 * is invoked with the same arguments, all passed by ref. Otherwise the call returns with no
 * effect. The constructor starts every delegate field as null and m_dwCookie at zero, so a new
 * instance ignores every call until code that owns it assigns a field.
 */
using System;
using System.Runtime.InteropServices;

namespace AxSID
{
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so COM callers reach
    /// this object only through the interfaces it implements. Being sealed with an internal
    /// constructor, only this assembly can create it and no subclass can change how calls are
    /// relayed.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __DVTSID_SinkHelper : __DVTSID
    {
        /// <summary>
        /// Public and assignable directly; because it is a delegate, handlers combined with += are
        /// all invoked, in the order they were added, by a single InitProperties call.
        /// </summary>
        public __DVTSID_InitPropertiesEventHandler m_InitPropertiesDelegate;
        public void InitProperties()
        {
            // This null check is the only guard: with no handler assigned, the call is dropped
            // silently, with no exception and no fallback action.
            if (this.m_InitPropertiesDelegate != null)
            {
                // Nothing here catches exceptions, so anything the handler throws propagates
                // straight back to whoever called InitProperties.
                this.m_InitPropertiesDelegate();
                return;
            }
        }
        
        public __DVTSID_ReadPropertiesEventHandler m_ReadPropertiesDelegate;
        /// <summary>
        /// The PropertyBag is passed by ref, so a handler that assigns a different bag to a
        /// replaces the caller's reference, not just the bag's contents.
        /// </summary>
        public void ReadProperties(ref VBRUN.PropertyBag a)
        {
            if (this.m_ReadPropertiesDelegate != null)
            {
                this.m_ReadPropertiesDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_WritePropertiesEventHandler m_WritePropertiesDelegate;
        /// <summary>
        /// Relays the same way as ReadProperties, through its own field, so assigning the read
        /// handler does not route write calls.
        /// </summary>
        public void WriteProperties(ref VBRUN.PropertyBag a)
        {
            if (this.m_WritePropertiesDelegate != null)
            {
                this.m_WritePropertiesDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnStartStopTaskNakEventHandler m_OnStartStopTaskNakDelegate;
        /// <summary>
        /// Each Nak method takes one short by ref, while its paired Ack method takes no arguments.
        /// For example, if the caller passes 7 and the handler sets a to 0, the caller sees 0 after
        /// the call.
        /// </summary>
        public void OnStartStopTaskNak(ref short a)
        {
            if (this.m_OnStartStopTaskNakDelegate != null)
            {
                // With several handlers combined, each one sees the value the previous handler
                // left in a. Two handlers that each add 1 turn a 3 into a 5 for the caller.
                this.m_OnStartStopTaskNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnStartStopTaskAckEventHandler m_OnStartStopTaskAckDelegate;
        /// <summary>
        /// No arguments cross here, so the caller learns only that the call ran; nothing flows
        /// back.
        /// </summary>
        public void OnStartStopTaskAck()
        {
            if (this.m_OnStartStopTaskAckDelegate != null)
            {
                this.m_OnStartStopTaskAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnRenameSelectedProductNakEventHandler m_OnRenameSelectedProductNakDelegate;
        public void OnRenameSelectedProductNak(ref short a)
        {
            if (this.m_OnRenameSelectedProductNakDelegate != null)
            {
                this.m_OnRenameSelectedProductNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnRenameSelectedProductAckEventHandler m_OnRenameSelectedProductAckDelegate;
        public void OnRenameSelectedProductAck()
        {
            if (this.m_OnRenameSelectedProductAckDelegate != null)
            {
                this.m_OnRenameSelectedProductAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnConnectEventHandler m_OnConnectDelegate;
        /// <summary>
        /// Like the other argument-free relays, this returns immediately when m_OnConnectDelegate
        /// is null.
        /// </summary>
        public void OnConnect()
        {
            if (this.m_OnConnectDelegate != null)
            {
                this.m_OnConnectDelegate();
                return;
            }
        }
        
        public __DVTSID_OnPaintEventHandler m_OnPaintDelegate;
        public void OnPaint()
        {
            if (this.m_OnPaintDelegate != null)
            {
                this.m_OnPaintDelegate();
                return;
            }
        }
        
        public __DVTSID_OnInspectModeNakEventHandler m_OnInspectModeNakDelegate;
        public void OnInspectModeNak(ref short a)
        {
            if (this.m_OnInspectModeNakDelegate != null)
            {
                this.m_OnInspectModeNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnInspectModeAckEventHandler m_OnInspectModeAckDelegate;
        public void OnInspectModeAck()
        {
            if (this.m_OnInspectModeAckDelegate != null)
            {
                this.m_OnInspectModeAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnTriggerModeNakEventHandler m_OnTriggerModeNakDelegate;
        public void OnTriggerModeNak(ref short a)
        {
            if (this.m_OnTriggerModeNakDelegate != null)
            {
                this.m_OnTriggerModeNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnTriggerModeAckEventHandler m_OnTriggerModeAckDelegate;
        public void OnTriggerModeAck()
        {
            if (this.m_OnTriggerModeAckDelegate != null)
            {
                this.m_OnTriggerModeAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnProductSelectNakEventHandler m_OnProductSelectNakDelegate;
        public void OnProductSelectNak(ref short a)
        {
            if (this.m_OnProductSelectNakDelegate != null)
            {
                this.m_OnProductSelectNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnProductSelectAckEventHandler m_OnProductSelectAckDelegate;
        public void OnProductSelectAck()
        {
            if (this.m_OnProductSelectAckDelegate != null)
            {
                this.m_OnProductSelectAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnProductQueryNakEventHandler m_OnProductQueryNakDelegate;
        public void OnProductQueryNak(ref short a)
        {
            if (this.m_OnProductQueryNakDelegate != null)
            {
                this.m_OnProductQueryNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnProductQueryAck2EventHandler m_OnProductQueryAck2Delegate;
        /// <summary>
        /// OnProductQueryAck2 and OnProductQueryAck differ only in the first parameter, Array
        /// versus object. Each has its own field, so a handler on one never receives calls made to
        /// the other.
        /// </summary>
        public void OnProductQueryAck2(ref Array a, ref int b, ref short c)
        {
            if (this.m_OnProductQueryAck2Delegate != null)
            {
                // All three ref values, a, b and c, can be changed by the handler and are seen
                // changed by the caller.
                this.m_OnProductQueryAck2Delegate(ref a, ref b, ref c);
                return;
            }
        }
        
        public __DVTSID_OnProductQueryAckEventHandler m_OnProductQueryAckDelegate;
        /// <summary>
        /// Because a is typed as object here, the handler receives whatever the caller passed, with
        /// no array typing enforced by this signature.
        /// </summary>
        public void OnProductQueryAck(ref object a, ref int b, ref short c)
        {
            if (this.m_OnProductQueryAckDelegate != null)
            {
                this.m_OnProductQueryAckDelegate(ref a, ref b, ref c);
                return;
            }
        }
        
        public __DVTSID_OnTriggerNakEventHandler m_OnTriggerNakDelegate;
        public void OnTriggerNak(ref short a)
        {
            if (this.m_OnTriggerNakDelegate != null)
            {
                this.m_OnTriggerNakDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnTriggerAckEventHandler m_OnTriggerAckDelegate;
        public void OnTriggerAck()
        {
            if (this.m_OnTriggerAckDelegate != null)
            {
                this.m_OnTriggerAckDelegate();
                return;
            }
        }
        
        public __DVTSID_OnImageWithInfoEventHandler m_OnImageWithInfoDelegate;
        /// <summary>
        /// Three image-related relays carry different payloads: an Array here, a double in OnImage2
        /// and nothing in OnImage. Each is wired through a separate field.
        /// </summary>
        public void OnImageWithInfo(ref Array a)
        {
            if (this.m_OnImageWithInfoDelegate != null)
            {
                this.m_OnImageWithInfoDelegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnImage2EventHandler m_OnImage2Delegate;
        /// <summary>
        /// The double is passed by ref, so a handler's change to a is visible to the caller after
        /// the call returns.
        /// </summary>
        public void OnImage2(ref double a)
        {
            if (this.m_OnImage2Delegate != null)
            {
                this.m_OnImage2Delegate(ref a);
                return;
            }
        }
        
        public __DVTSID_OnImageEventHandler m_OnImageDelegate;
        public void OnImage()
        {
            if (this.m_OnImageDelegate != null)
            {
                this.m_OnImageDelegate();
                return;
            }
        }
        
        public __DVTSID_DragEventHandler m_DragDelegate;
        /// <summary>
        /// Drag and Click carry no arguments and follow the same null-check-then-invoke pattern as
        /// the other relays.
        /// </summary>
        public void Drag()
        {
            if (this.m_DragDelegate != null)
            {
                this.m_DragDelegate();
                return;
            }
        }
        
        public __DVTSID_ClickEventHandler m_ClickDelegate;
        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
                return;
            }
        }
        
        public __DVTSID_MouseUpEventHandler m_MouseUpDelegate;
        /// <summary>
        /// MouseUp, MouseMove and MouseDown share one shape: two shorts and two floats, all by ref,
        /// forwarded in the same order, with each kept on its own field.
        /// </summary>
        public void MouseUp(ref short a, ref short b, ref float c, ref float d)
        {
            if (this.m_MouseUpDelegate != null)
            {
                // The argument order is preserved exactly. Swapping a and b, or c and d, here
                // would hand the handler mismatched values.
                this.m_MouseUpDelegate(ref a, ref b, ref c, ref d);
                return;
            }
        }
        
        public __DVTSID_MouseMoveEventHandler m_MouseMoveDelegate;
        public void MouseMove(ref short a, ref short b, ref float c, ref float d)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(ref a, ref b, ref c, ref d);
                return;
            }
        }
        
        public __DVTSID_MouseDownEventHandler m_MouseDownDelegate;
        public void MouseDown(ref short a, ref short b, ref float c, ref float d)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(ref a, ref b, ref c, ref d);
                return;
            }
        }
        
        /// <summary>
        /// Set to zero by the constructor and not otherwise read or written in this class, so any
        /// meaning it carries comes from code that assigns it.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// The internal constructor limits creation to this assembly; base() runs the parent
        /// constructor before the fields below are set.
        /// </summary>
        internal __DVTSID_SinkHelper()
          : base()
        {
            // These assignments match the default values the runtime already gives fields, so the
            // starting state is zero and all-null either way.
            this.m_dwCookie = 0;
            this.m_InitPropertiesDelegate = null;
            this.m_ReadPropertiesDelegate = null;
            this.m_WritePropertiesDelegate = null;
            this.m_OnStartStopTaskNakDelegate = null;
            this.m_OnStartStopTaskAckDelegate = null;
            this.m_OnRenameSelectedProductNakDelegate = null;
            this.m_OnRenameSelectedProductAckDelegate = null;
            this.m_OnConnectDelegate = null;
            this.m_OnPaintDelegate = null;
            this.m_OnInspectModeNakDelegate = null;
            this.m_OnInspectModeAckDelegate = null;
            this.m_OnTriggerModeNakDelegate = null;
            this.m_OnTriggerModeAckDelegate = null;
            this.m_OnProductSelectNakDelegate = null;
            this.m_OnProductSelectAckDelegate = null;
            this.m_OnProductQueryNakDelegate = null;
            this.m_OnProductQueryAck2Delegate = null;
            this.m_OnProductQueryAckDelegate = null;
            this.m_OnTriggerNakDelegate = null;
            this.m_OnTriggerAckDelegate = null;
            this.m_OnImageWithInfoDelegate = null;
            this.m_OnImage2Delegate = null;
            this.m_OnImageDelegate = null;
            this.m_DragDelegate = null;
            this.m_ClickDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_MouseMoveDelegate = null;
            // After this, all twenty-eight relay fields are null, so every interface call is a
            // no-op until a handler is attached.
            this.m_MouseDownDelegate = null;
        }
    }
}
