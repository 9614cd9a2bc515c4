/*
 * There is one class per player callback that has parameters. Each is built fresh for a single
 * raise, and its constructor copies the arguments into lower-case fields. The multicaster reads
 * back only keyAscii in the KeyPress object and keyCode in the KeyUp and KeyDown objects. Every
 * other field is for handlers to read, and writing it changes nothing on the player's side.
 */
namespace AxMediaPlayer
{
    /// <summary>
    /// The argument objects of the host's events: public fields holding what the player passed,
    /// with no validation.
    /// </summary>
    public class _MediaPlayerEvents_ReadyStateChangeEvent
    {
        /// <summary>
        /// Stores the MPReadyStateConstants value exactly as the player passed it, with no mapping
        /// or range check.
        /// </summary>
        public MediaPlayer.MPReadyStateConstants readyState;

        public _MediaPlayerEvents_ReadyStateChangeEvent(MediaPlayer.MPReadyStateConstants readyState)
        {
            this.readyState = readyState;
        }
    }

    public class _MediaPlayerEvents_PositionChangeEvent
    {
        /// <summary>
        /// Kept in the order old then new as passed; equal values are stored too.
        /// </summary>
        public double oldPosition;
        public double newPosition;

        public _MediaPlayerEvents_PositionChangeEvent(double oldPosition, double newPosition)
        {
            this.oldPosition = oldPosition;
            this.newPosition = newPosition;
        }
    }

    public class _MediaPlayerEvents_DisconnectEvent
    {
        /// <summary>
        /// Disconnect's result is stored as the raw int.
        /// </summary>
        public int result;

        public _MediaPlayerEvents_DisconnectEvent(int result)
        {
            this.result = result;
        }
    }

    public class _MediaPlayerEvents_WarningEvent
    {
        public int warningType;
        public int param;
        /// <summary>
        /// A null from the player is stored as null, so handlers must check before dereferencing.
        /// </summary>
        public string description;

        public _MediaPlayerEvents_WarningEvent(int warningType, int param, string description)
        {
            this.warningType = warningType;
            this.param = param;
            this.description = description;
        }
    }

    public class _MediaPlayerEvents_MarkerHitEvent
    {
        public int markerNum;

        public _MediaPlayerEvents_MarkerHitEvent(int markerNum)
        {
            this.markerNum = markerNum;
        }
    }

    public class _MediaPlayerEvents_BufferingEvent
    {
        /// <summary>
        /// Holds the player's Buffering flag; nothing here pairs a true with a later false.
        /// </summary>
        public bool start;

        public _MediaPlayerEvents_BufferingEvent(bool start)
        {
            this.start = start;
        }
    }

    public class _MediaPlayerEvents_ScriptCommandEvent
    {
        /// <summary>
        /// Both strings are stored without trimming or null checks.
        /// </summary>
        public string scType;
        public string param;

        public _MediaPlayerEvents_ScriptCommandEvent(string scType, string param)
        {
            this.scType = scType;
            this.param = param;
        }
    }

    public class _MediaPlayerEvents_PlayStateChangeEvent
    {
        /// <summary>
        /// Old then new, both raw ints with no range check.
        /// </summary>
        public int oldState;
        public int newState;

        public _MediaPlayerEvents_PlayStateChangeEvent(int oldState, int newState)
        {
            this.oldState = oldState;
            this.newState = newState;
        }
    }

    public class _MediaPlayerEvents_OpenStateChangeEvent
    {
        public int oldState;
        public int newState;

        public _MediaPlayerEvents_OpenStateChangeEvent(int oldState, int newState)
        {
            this.oldState = oldState;
            this.newState = newState;
        }
    }

    public class _MediaPlayerEvents_DblClickEvent
    {
        /// <summary>
        /// The DblClick, Click, MouseUp, MouseDown and MouseMove classes share this layout: short
        /// button and shift, int x and y.
        /// </summary>
        public short button;
        public short shift;
        public int x;
        public int y;

        public _MediaPlayerEvents_DblClickEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _MediaPlayerEvents_ClickEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _MediaPlayerEvents_ClickEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _MediaPlayerEvents_MouseUpEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _MediaPlayerEvents_MouseUpEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _MediaPlayerEvents_MouseDownEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _MediaPlayerEvents_MouseDownEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _MediaPlayerEvents_MouseMoveEvent
    {
        public short button;
        public short shift;
        public int x;
        public int y;

        public _MediaPlayerEvents_MouseMoveEvent(short button, short shift, int x, int y)
        {
            this.button = button;
            this.shift = shift;
            this.x = x;
            this.y = y;
        }
    }

    public class _MediaPlayerEvents_KeyPressEvent
    {
        /// <summary>
        /// The KeyPress field the multicaster copies back to the player's ref KeyAscii. Setting it
        /// from 65 to 0, for example, makes the player receive 0.
        /// </summary>
        public short keyAscii;

        public _MediaPlayerEvents_KeyPressEvent(short keyAscii)
        {
            this.keyAscii = keyAscii;
        }
    }

    public class _MediaPlayerEvents_KeyUpEvent
    {
        /// <summary>
        /// Copied back into the player's ref KeyCode after the raise.
        /// </summary>
        public short keyCode;
        /// <summary>
        /// Read-only in effect: the multicaster never copies shift back.
        /// </summary>
        public short shift;

        public _MediaPlayerEvents_KeyUpEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _MediaPlayerEvents_KeyDownEvent
    {
        /// <summary>
        /// As in KeyUp, this is the only field of the object that is returned to the player.
        /// </summary>
        public short keyCode;
        public short shift;

        public _MediaPlayerEvents_KeyDownEvent(short keyCode, short shift)
        {
            this.keyCode = keyCode;
            this.shift = shift;
        }
    }

    public class _MediaPlayerEvents_EndOfStreamEvent
    {
        /// <summary>
        /// EndOfStream's result is stored as the raw int.
        /// </summary>
        public int result;

        public _MediaPlayerEvents_EndOfStreamEvent(int result)
        {
            this.result = result;
        }
    }

    public class _MediaPlayerEvents_DVDNotifyEvent
    {
        /// <summary>
        /// Three ints stored in callback order, with no interpretation.
        /// </summary>
        public int eventCode;
        public int eventParam1;
        public int eventParam2;

        public _MediaPlayerEvents_DVDNotifyEvent(int eventCode, int eventParam1, int eventParam2)
        {
            this.eventCode = eventCode;
            this.eventParam1 = eventParam1;
            this.eventParam2 = eventParam2;
        }
    }
}
