/*
 * These are plain data holders, one class per event that has parameters. Each constructor copies
 * its arguments into same-named public fields and does no checks, so a null data or any numeric
 * value is stored as given. The Completed classes hold one int errorcode, the Click classes one
 * short cancel, and DmciEvents_DoneEvent one short notifyCode. The OLE classes hold several
 * fields, one for each parameter of their callback, in the same order. Fields stay writable after
 * construction.
 */
namespace AxMCI {
    
    // The argument objects of the events that carry data: one public field per parameter of the
    // control's event. The multicaster copies the fields back after the handlers ran, so a
    // handler hands values (such as cancel or effect) back by setting them.
    
    public class DmciEvents_OLEDragDropEvent {
        
        /// <summary>
        /// Held by reference. Assigning a different IVBDataObject here swaps the object the control
        /// receives. Changing members of the existing object affects it directly, with no
        /// assignment needed.
        /// </summary>
        public MCI.IVBDataObject data;
        
        /// <summary>
        /// Any int is accepted and handed back as is; no mask or range is applied.
        /// </summary>
        public int effect;
        
        public short button;
        
        public short shift;
        
        /// <summary>
        /// x and y are floats, stored and returned without rounding.
        /// </summary>
        public float x;
        
        public float y;
        
        /// <summary>
        /// Arguments come in the same order as the callback's parameters. Swapping two same-typed
        /// arguments, such as button and shift or x and y, would still compile.
        /// </summary>
        public DmciEvents_OLEDragDropEvent(MCI.IVBDataObject data, int effect, short button, short shift, float x, float y) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }
    
    public class DmciEvents_OLEDragOverEvent {
        
        public MCI.IVBDataObject data;
        
        public int effect;
        
        public short button;
        
        public short shift;
        
        public float x;
        
        public float y;
        
        /// <summary>
        /// Only the drag-over object has state; the drop object has no such field.
        /// </summary>
        public short state;
        
        public DmciEvents_OLEDragOverEvent(MCI.IVBDataObject data, int effect, short button, short shift, float x, float y, short state) {
            this.data = data;
            this.effect = effect;
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
            this.state = state;
        }
    }
    
    /// <summary>
    /// Holds just effect, the single ref value of OLECompleteDrag.
    /// </summary>
    public class DmciEvents_OLECompleteDragEvent {
        
        public int effect;
        
        public DmciEvents_OLECompleteDragEvent(int effect) {
            this.effect = effect;
        }
    }
    
    /// <summary>
    /// dataFormat stays a short because the multicaster assigns it straight back into a ref short
    /// parameter.
    /// </summary>
    public class DmciEvents_OLESetDataEvent {
        
        public MCI.IVBDataObject data;
        
        public short dataFormat;
        
        public DmciEvents_OLESetDataEvent(MCI.IVBDataObject data, short dataFormat) {
            this.data = data;
            this.dataFormat = dataFormat;
        }
    }
    
    public class DmciEvents_OLEGiveFeedbackEvent {
        
        public int effect;
        
        /// <summary>
        /// A bool carried unchanged unless a handler writes it.
        /// </summary>
        public bool defaultCursors;
        
        public DmciEvents_OLEGiveFeedbackEvent(int effect, bool defaultCursors) {
            this.effect = effect;
            this.defaultCursors = defaultCursors;
        }
    }
    
    public class DmciEvents_OLEStartDragEvent {
        
        public MCI.IVBDataObject data;
        
        /// <summary>
        /// allowedEffects keeps the int type of the ref parameter it is copied back into.
        /// </summary>
        public int allowedEffects;
        
        public DmciEvents_OLEStartDragEvent(MCI.IVBDataObject data, int allowedEffects) {
            this.data = data;
            this.allowedEffects = allowedEffects;
        }
    }
    
    /// <summary>
    /// First of the Completed classes. Each one holds only errorcode, whose int type must match the
    /// ref int it returns to.
    /// </summary>
    public class DmciEvents_PrevCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_PrevCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_EjectCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_EjectCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_RecordCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_RecordCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_StopCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_StopCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_StepCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_StepCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_BackCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_BackCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_PauseCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_PauseCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_PlayCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_PlayCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    public class DmciEvents_NextCompletedEvent {
        
        public int errorcode;
        
        public DmciEvents_NextCompletedEvent(int errorcode) {
            this.errorcode = errorcode;
        }
    }
    
    /// <summary>
    /// First of the Click classes. Each one wraps a single short cancel, read back after the raise.
    /// </summary>
    public class DmciEvents_EjectClickEvent {
        
        /// <summary>
        /// Holds whatever value the control passed, for example 0, until a handler writes another
        /// short.
        /// </summary>
        public short cancel;
        
        public DmciEvents_EjectClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_RecordClickEvent {
        
        public short cancel;
        
        public DmciEvents_RecordClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_StopClickEvent {
        
        public short cancel;
        
        public DmciEvents_StopClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_StepClickEvent {
        
        public short cancel;
        
        public DmciEvents_StepClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_PauseClickEvent {
        
        public short cancel;
        
        public DmciEvents_PauseClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_PlayClickEvent {
        
        public short cancel;
        
        public DmciEvents_PlayClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_NextClickEvent {
        
        public short cancel;
        
        public DmciEvents_NextClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_PrevClickEvent {
        
        public short cancel;
        
        public DmciEvents_PrevClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    public class DmciEvents_BackClickEvent {
        
        public short cancel;
        
        public DmciEvents_BackClickEvent(short cancel) {
            this.cancel = cancel;
        }
    }
    
    /// <summary>
    /// Argument object for Done.
    /// </summary>
    public class DmciEvents_DoneEvent {
        
        /// <summary>
        /// The only field, copied back into the control's ref notifyCode once the raise returns.
        /// </summary>
        public short notifyCode;
        
        public DmciEvents_DoneEvent(short notifyCode) {
            this.notifyCode = notifyCode;
        }
    }
}
