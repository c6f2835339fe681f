namespace AxCCRIPAddress6 {
    using System.Windows.Forms;

    /// <summary>
    ///Summary for __ccrpIPAddress_ChangeEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_ChangeEventHandler(object sender, __ccrpIPAddress_ChangeEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_FieldGotFocusEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_FieldGotFocusEventHandler(object sender, __ccrpIPAddress_FieldGotFocusEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_FieldLostFocusEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_FieldLostFocusEventHandler(object sender, __ccrpIPAddress_FieldLostFocusEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_KeyDownEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_KeyDownEventHandler(object sender, __ccrpIPAddress_KeyDownEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_KeyPressEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_KeyPressEventHandler(object sender, __ccrpIPAddress_KeyPressEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_KeyUpEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_KeyUpEventHandler(object sender, __ccrpIPAddress_KeyUpEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_MouseDownEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_MouseDownEventHandler(object sender, __ccrpIPAddress_MouseDownEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_MouseMoveEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_MouseMoveEventHandler(object sender, __ccrpIPAddress_MouseMoveEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_MouseUpEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_MouseUpEventHandler(object sender, __ccrpIPAddress_MouseUpEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLECompleteDragEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLECompleteDragEventHandler(object sender, __ccrpIPAddress_OLECompleteDragEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLEDragDropEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLEDragDropEventHandler(object sender, __ccrpIPAddress_OLEDragDropEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLEDragOverEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLEDragOverEventHandler(object sender, __ccrpIPAddress_OLEDragOverEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLEGiveFeedbackEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLEGiveFeedbackEventHandler(object sender, __ccrpIPAddress_OLEGiveFeedbackEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLESetDataEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLESetDataEventHandler(object sender, __ccrpIPAddress_OLESetDataEvent e);
    
    /// <summary>
    ///Summary for __ccrpIPAddress_OLEStartDragEventHandler
    ///
    ///WARNING: This event handler must return void.
    /// </summary>
    public delegate void __ccrpIPAddress_OLEStartDragEventHandler(object sender, __ccrpIPAddress_OLEStartDragEvent e);
}
