namespace MCI
{
    using System;
    using System.Runtime.InteropServices;
    
    // The control's enumerations as AxMMControl's properties pass them. Their values belong to
    // the control; no code here names one, so none is listed.
    
    public enum BorderStyleConstants {
    }
    
    public enum MousePointerConstants {
    }
    
    public enum OLEDropConstants {
    }
    
    public enum OrientationConstants {
    }
    
    public enum RecordModeConstants {
    }
}
