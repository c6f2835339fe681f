  namespace AxAxOBVODEXMgr
  {
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_FirmwareLoadNakEvent
    {
      
      public string mACAddress;
      
      public short error;
      
      public __OBVODEXManager_FirmwareLoadNakEvent(string mACAddress, short error)
      {
        this.mACAddress = mACAddress;
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_FirmwareLoadAckEvent
    {
      
      public string mACAddress;
      
      public __OBVODEXManager_FirmwareLoadAckEvent(string mACAddress)
      {
        this.mACAddress = mACAddress;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_DiagnosticsNakEvent
    {
      
      public string mACAddress;
      
      public short error;
      
      public __OBVODEXManager_DiagnosticsNakEvent(string mACAddress, short error)
      {
        this.mACAddress = mACAddress;
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_DiagnosticsAckEvent
    {
      
      public string mACAddress;
      
      public __OBVODEXManager_DiagnosticsAckEvent(string mACAddress)
      {
        this.mACAddress = mACAddress;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_SystemCrashedWithLogEvent
    {
      
      public string mACAddress;
      
      public short index;
      
      public string log;
      
      public __OBVODEXManager_SystemCrashedWithLogEvent(string mACAddress, short index, string log)
      {
        this.mACAddress = mACAddress;
        this.index = index;
        this.log = log;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_SystemCrashedEvent
    {
      
      public string mACAddress;
      
      public short index;
      
      public __OBVODEXManager_SystemCrashedEvent(string mACAddress, short index)
      {
        this.mACAddress = mACAddress;
        this.index = index;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_BackupSystemFileNakEvent
    {
      
      public string ipAddress;
      
      public short error;
      
      public __OBVODEXManager_BackupSystemFileNakEvent(string ipAddress, short error)
      {
        this.ipAddress = ipAddress;
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_BackupSystemFileAckEvent
    {
      
      public string ipAddress;
      
      public __OBVODEXManager_BackupSystemFileAckEvent(string ipAddress)
      {
        this.ipAddress = ipAddress;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_RestoreSystemFileNakEvent
    {
      
      public string ipAddress;
      
      public short error;
      
      public __OBVODEXManager_RestoreSystemFileNakEvent(string ipAddress, short error)
      {
        this.ipAddress = ipAddress;
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_RestoreSystemFileAckEvent
    {
      
      public string ipAddress;
      
      public __OBVODEXManager_RestoreSystemFileAckEvent(string ipAddress)
      {
        this.ipAddress = ipAddress;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_EditSysNakEvent
    {
      
      public string mACAddress;
      
      public short error;
      
      public __OBVODEXManager_EditSysNakEvent(string mACAddress, short error)
      {
        this.mACAddress = mACAddress;
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_EditSysAckEvent
    {
      
      public string mACAddress;
      
      public __OBVODEXManager_EditSysAckEvent(string mACAddress)
      {
        this.mACAddress = mACAddress;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_BrowseNakEvent
    {
      
      public short error;
      
      public __OBVODEXManager_BrowseNakEvent(short error)
      {
        this.error = error;
      }
    }

    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public class __OBVODEXManager_BrowseAckEvent
    {
      
      public short numSys;
      
      public __OBVODEXManager_BrowseAckEvent(short numSys)
      {
        this.numSys = numSys;
      }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_BackupSystemFileAckEventHandler(object sender, __OBVODEXManager_BackupSystemFileAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_BackupSystemFileNakEventHandler(object sender, __OBVODEXManager_BackupSystemFileNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_BrowseAckEventHandler(object sender, __OBVODEXManager_BrowseAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_BrowseNakEventHandler(object sender, __OBVODEXManager_BrowseNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_DiagnosticsAckEventHandler(object sender, __OBVODEXManager_DiagnosticsAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_DiagnosticsNakEventHandler(object sender, __OBVODEXManager_DiagnosticsNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_EditSysAckEventHandler(object sender, __OBVODEXManager_EditSysAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_EditSysNakEventHandler(object sender, __OBVODEXManager_EditSysNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_FirmwareLoadAckEventHandler(object sender, __OBVODEXManager_FirmwareLoadAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_FirmwareLoadNakEventHandler(object sender, __OBVODEXManager_FirmwareLoadNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_RestoreSystemFileAckEventHandler(object sender, __OBVODEXManager_RestoreSystemFileAckEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_RestoreSystemFileNakEventHandler(object sender, __OBVODEXManager_RestoreSystemFileNakEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_SystemCrashedEventHandler(object sender, __OBVODEXManager_SystemCrashedEvent e);

    [System.CodeDom.Compiler.GeneratedCodeAttribute("AxInterop.AxOBVODEXMgr", "1.0.7249.33699")]
    public delegate void __OBVODEXManager_SystemCrashedWithLogEventHandler(object sender, __OBVODEXManager_SystemCrashedWithLogEvent e);
  }
