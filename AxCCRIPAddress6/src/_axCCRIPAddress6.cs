namespace AxCCRIPAddress6 {
    using System.Windows.Forms;

    /// <summary>
    ///Summary for __branorenIPAddress_ChangeEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_ChangeEventHandler(object sender, __branorenIPAddress_ChangeEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_FieldGotFocusEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_FieldGotFocusEventHandler(object sender, __branorenIPAddress_FieldGotFocusEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_FieldLostFocusEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_FieldLostFocusEventHandler(object sender, __branorenIPAddress_FieldLostFocusEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_KeyDownEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_KeyDownEventHandler(object sender, __branorenIPAddress_KeyDownEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_KeyPressEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_KeyPressEventHandler(object sender, __branorenIPAddress_KeyPressEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_KeyUpEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_KeyUpEventHandler(object sender, __branorenIPAddress_KeyUpEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_MouseDownEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_MouseDownEventHandler(object sender, __branorenIPAddress_MouseDownEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_MouseMoveEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_MouseMoveEventHandler(object sender, __branorenIPAddress_MouseMoveEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_MouseUpEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_MouseUpEventHandler(object sender, __branorenIPAddress_MouseUpEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLECompleteDragEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLECompleteDragEventHandler(object sender, __branorenIPAddress_OLECompleteDragEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLEDragDropEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLEDragDropEventHandler(object sender, __branorenIPAddress_OLEDragDropEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLEDragOverEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLEDragOverEventHandler(object sender, __branorenIPAddress_OLEDragOverEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLEGiveFeedbackEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLEGiveFeedbackEventHandler(object sender, __branorenIPAddress_OLEGiveFeedbackEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLESetDataEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLESetDataEventHandler(object sender, __branorenIPAddress_OLESetDataEvent e);
    
    /// <summary>
    ///Summary for __branorenIPAddress_OLEStartDragEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __branorenIPAddress_OLEStartDragEventHandler(object sender, __branorenIPAddress_OLEStartDragEvent e);
}
