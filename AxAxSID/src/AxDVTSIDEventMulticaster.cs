/*
 * Relays callbacks that arrive through the AxSID.__DVTSID interface to an AxDVTSID instance,
 * turning each one into a call on one of that instance's RaiseOn… methods. Each method wraps its
 * arguments in an event-argument object, or in a fresh System.EventArgs when it has none, and
 * passes the parent as the sender. For by-reference arguments, it copies the object's fields back
 * into the caller's variables after the raise returns. The only shared state is the parent
 * reference set at construction, and no method depends on another having been called first.
 */
namespace AxAxSID
{
    using System;
    using System.Windows.Forms;
    using VBRUN;
    
    public class AxDVTSIDEventMulticaster : AxSID.__DVTSID
    {
        
        /// <summary>
        /// This is assigned only in the constructor and read by every callback without a null
        /// check, so it must refer to a live AxDVTSID before the sink receives any call.
        /// </summary>
        private AxDVTSID parent;
        
        public AxDVTSIDEventMulticaster(AxDVTSID parent)
        {
            this.parent = parent;
        }
        
        public virtual void InitProperties()
        {
            // The callback carries no data, so a new empty EventArgs is built for each raise and
            // nothing flows back to the caller.
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnInitProperties(this.parent, e);
        }
        
        public virtual void ReadProperties(ref VBRUN.PropertyBag propBag)
        {
            // The bag enters the event object by value. Assigning e.propBag back afterwards means
            // a handler that replaces the bag hands the replacement to the caller, and a handler
            // that leaves it alone returns the same bag.
            __DVTSID_ReadPropertiesEvent e = new __DVTSID_ReadPropertiesEvent(propBag);
            this.parent.RaiseOnReadProperties(this.parent, e);
            propBag = e.propBag;
        }
        
        public virtual void WriteProperties(ref VBRUN.PropertyBag propBag)
        {
            // This mirrors ReadProperties: whatever bag sits in e.propBag after the handlers run
            // becomes the caller's propBag.
            __DVTSID_WritePropertiesEvent e = new __DVTSID_WritePropertiesEvent(propBag);
            this.parent.RaiseOnWriteProperties(this.parent, e);
            propBag = e.propBag;
        }
        
        public virtual void OnStartStopTaskNak(ref short nErrorCode)
        {
            __DVTSID_OnStartStopTaskNakEvent e = new __DVTSID_OnStartStopTaskNakEvent(nErrorCode);
            this.parent.RaiseOnOnStartStopTaskNak(this.parent, e);
            // This copy-back is the only way a handler's edit reaches the caller. For example, a
            // handler that changes e.nErrorCode from 5 to 0 leaves the caller's nErrorCode at 0;
            // without this line it would stay 5. The other Nak methods follow the same pattern.
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnStartStopTaskAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnStartStopTaskAck(this.parent, e);
        }
        
        public virtual void OnRenameSelectedProductNak(ref short nErrorCode)
        {
            __DVTSID_OnRenameSelectedProductNakEvent e = new __DVTSID_OnRenameSelectedProductNakEvent(nErrorCode);
            this.parent.RaiseOnOnRenameSelectedProductNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnRenameSelectedProductAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnRenameSelectedProductAck(this.parent, e);
        }
        
        public virtual void OnConnect()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnConnect(this.parent, e);
        }
        
        public virtual void OnPaint()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnPaint(this.parent, e);
        }
        
        public virtual void OnInspectModeNak(ref short nErrorCode)
        {
            __DVTSID_OnInspectModeNakEvent e = new __DVTSID_OnInspectModeNakEvent(nErrorCode);
            this.parent.RaiseOnOnInspectModeNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnInspectModeAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnInspectModeAck(this.parent, e);
        }
        
        public virtual void OnTriggerModeNak(ref short nErrorCode)
        {
            __DVTSID_OnTriggerModeNakEvent e = new __DVTSID_OnTriggerModeNakEvent(nErrorCode);
            this.parent.RaiseOnOnTriggerModeNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnTriggerModeAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnTriggerModeAck(this.parent, e);
        }
        
        public virtual void OnProductSelectNak(ref short nErrorCode)
        {
            __DVTSID_OnProductSelectNakEvent e = new __DVTSID_OnProductSelectNakEvent(nErrorCode);
            this.parent.RaiseOnOnProductSelectNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnProductSelectAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnProductSelectAck(this.parent, e);
        }
        
        public virtual void OnProductQueryNak(ref short nErrorCode)
        {
            __DVTSID_OnProductQueryNakEvent e = new __DVTSID_OnProductQueryNakEvent(nErrorCode);
            this.parent.RaiseOnOnProductQueryNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnProductQueryAck2(ref System.Array m_ProdInfo, ref int numProducts, ref short currentProdID)
        {
            // All three values are copied into the event object before the raise and back out in
            // declaration order afterwards. A handler may therefore change the product array, the
            // count or the current ID independently, for example setting e.numProducts from 4 to
            // 3.
            __DVTSID_OnProductQueryAck2Event e = new __DVTSID_OnProductQueryAck2Event(m_ProdInfo, numProducts, currentProdID);
            this.parent.RaiseOnOnProductQueryAck2(this.parent, e);
            m_ProdInfo = e.m_ProdInfo;
            numProducts = e.numProducts;
            currentProdID = e.currentProdID;
        }
        
        /// <summary>
        /// This differs from OnProductQueryAck2 only in receiving the product data as an object
        /// rather than a System.Array; the copy-back pattern is the same.
        /// </summary>
        public virtual void OnProductQueryAck(ref object m_ProductInfo, ref int numProducts, ref short currentProdID)
        {
            __DVTSID_OnProductQueryAckEvent e = new __DVTSID_OnProductQueryAckEvent(m_ProductInfo, numProducts, currentProdID);
            this.parent.RaiseOnOnProductQueryAck(this.parent, e);
            m_ProductInfo = e.m_ProductInfo;
            numProducts = e.numProducts;
            currentProdID = e.currentProdID;
        }
        
        public virtual void OnTriggerNak(ref short nErrorCode)
        {
            __DVTSID_OnTriggerNakEvent e = new __DVTSID_OnTriggerNakEvent(nErrorCode);
            this.parent.RaiseOnOnTriggerNak(this.parent, e);
            nErrorCode = e.nErrorCode;
        }
        
        public virtual void OnTriggerAck()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnTriggerAck(this.parent, e);
        }
        
        public virtual void OnImageWithInfo(ref System.Array imageInfo)
        {
            // A handler that edits array elements in place changes the caller's array even without
            // the copy-back, because System.Array is a reference type. The assignment afterwards
            // matters only when a handler substitutes a different array.
            __DVTSID_OnImageWithInfoEvent e = new __DVTSID_OnImageWithInfoEvent(imageInfo);
            this.parent.RaiseOnOnImageWithInfo(this.parent, e);
            imageInfo = e.imageInfo;
        }
        
        public virtual void OnImage2(ref double imageID)
        {
            // The double is copied back after the raise, so a handler that sets e.imageID to
            // another value, say 7.0, changes the caller's imageID to 7.0.
            __DVTSID_OnImage2Event e = new __DVTSID_OnImage2Event(imageID);
            this.parent.RaiseOnOnImage2(this.parent, e);
            imageID = e.imageID;
        }
        
        public virtual void OnImage()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnOnImage(this.parent, e);
        }
        
        public virtual void Drag()
        {
            System.EventArgs e = new System.EventArgs();
            this.parent.RaiseOnDrag(this.parent, e);
        }
        
        public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
            // The click is forwarded through RaiseOnClickEvent, not a RaiseOnClick name; the mouse
            // callbacks below use the same Event-suffixed naming.
            this.parent.RaiseOnClickEvent(this.parent, e);
        }
        
        public virtual void MouseUp(ref short button, ref short shift, ref float x, ref float y)
        {
            // The button, shift state and both coordinates are copied back after the raise. A
            // handler could, for instance, set e.x from 120.5 to 0, and the caller's x would then
            // read 0.
            __DVTSID_MouseUpEvent e = new __DVTSID_MouseUpEvent(button, shift, x, y);
            this.parent.RaiseOnMouseUpEvent(this.parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
        
        public virtual void MouseMove(ref short button, ref short shift, ref float x, ref float y)
        {
            // This uses the same copy-back as MouseUp, so changes to any of the four fields made
            // by handlers during a move reach the caller.
            __DVTSID_MouseMoveEvent e = new __DVTSID_MouseMoveEvent(button, shift, x, y);
            this.parent.RaiseOnMouseMoveEvent(this.parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
        
        public virtual void MouseDown(ref short button, ref short shift, ref float x, ref float y)
        {
            // This uses the same copy-back as MouseUp; the values the caller sees afterwards are
            // those the event object holds once all handlers have returned.
            __DVTSID_MouseDownEvent e = new __DVTSID_MouseDownEvent(button, shift, x, y);
            this.parent.RaiseOnMouseDownEvent(this.parent, e);
            button = e.button;
            shift = e.shift;
            x = e.x;
            y = e.y;
        }
    }
}
