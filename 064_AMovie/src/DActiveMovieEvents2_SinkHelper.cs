/*
 * Forwards each DActiveMovieEvents2 callback to the delegate field of the same event, doing
 * nothing when that field is null. All fields are public and the class sets none of them, so code
 * outside it fills in the handler and the cookie. ClassInterfaceType.None means no class interface
 * is generated, so COM sees the sink only through DActiveMovieEvents2.
 */
namespace AMovie
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The sink that each add accessor of ActiveMovie advises on the control's connection point. It
    /// holds the cookie of its own connection and the one handler it was made for, and calls that
    /// handler when the control raises the matching event; every other delegate field stays null,
    /// so the other events pass it by.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class DActiveMovieEvents2_SinkHelper : DActiveMovieEvents2
    {
        /// <summary>
        /// Never read by the sink itself; it stays zero until outside code stores the connection's
        /// cookie, which is what ending that connection needs.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Delegate fields default to null, and a null field turns its method into a no-op rather
        /// than an error, which is what lets a sink built for one event receive the others.
        /// </summary>
        public DActiveMovieEvents2_StateChangeEventHandler m_StateChangeDelegate;
        public DActiveMovieEvents2_PositionChangeEventHandler m_PositionChangeDelegate;
        public DActiveMovieEvents2_TimerEventHandler m_TimerDelegate;
        public DActiveMovieEvents2_OpenCompleteEventHandler m_OpenCompleteDelegate;
        public DActiveMovieEvents2_ClickEventHandler m_ClickDelegate;
        public DActiveMovieEvents2_DblClickEventHandler m_DblClickDelegate;
        public DActiveMovieEvents2_KeyDownEventHandler m_KeyDownDelegate;
        public DActiveMovieEvents2_KeyUpEventHandler m_KeyUpDelegate;
        public DActiveMovieEvents2_KeyPressEventHandler m_KeyPressDelegate;
        public DActiveMovieEvents2_MouseDownEventHandler m_MouseDownDelegate;
        public DActiveMovieEvents2_MouseMoveEventHandler m_MouseMoveDelegate;
        public DActiveMovieEvents2_MouseUpEventHandler m_MouseUpDelegate;
        public DActiveMovieEvents2_ErrorEventHandler m_ErrorDelegate;
        public DActiveMovieEvents2_DisplayModeChangeEventHandler m_DisplayModeChangeDelegate;
        public DActiveMovieEvents2_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
        public DActiveMovieEvents2_ScriptCommandEventHandler m_ScriptCommandDelegate;

        /// <summary>
        /// The null test keeps an unhandled event from throwing a NullReferenceException back into
        /// the caller that raised it.
        /// </summary>
        public void StateChange(int oldState, int newState)
        {
            if (this.m_StateChangeDelegate != null)
            {
                this.m_StateChangeDelegate(oldState, newState);
            }
        }

        public void PositionChange(double oldPosition, double newPosition)
        {
            if (this.m_PositionChangeDelegate != null)
            {
                this.m_PositionChangeDelegate(oldPosition, newPosition);
            }
        }

        public void Timer()
        {
            if (this.m_TimerDelegate != null)
            {
                this.m_TimerDelegate();
            }
        }

        public void OpenComplete()
        {
            if (this.m_OpenCompleteDelegate != null)
            {
                this.m_OpenCompleteDelegate();
            }
        }

        public void Click()
        {
            if (this.m_ClickDelegate != null)
            {
                this.m_ClickDelegate();
            }
        }

        public void DblClick()
        {
            if (this.m_DblClickDelegate != null)
            {
                this.m_DblClickDelegate();
            }
        }

        /// <summary>
        /// KeyCode goes to the handler by ref, so if the handler changes it the new value reaches
        /// the caller when this method returns.
        /// </summary>
        public void KeyDown(ref short KeyCode, short Shift)
        {
            if (this.m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(ref KeyCode, Shift);
            }
        }

        public void KeyUp(ref short KeyCode, short Shift)
        {
            if (this.m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(ref KeyCode, Shift);
            }
        }

        /// <summary>
        /// KeyPress does the same with KeyAscii: whatever value the handler leaves in it goes back
        /// to the caller.
        /// </summary>
        public void KeyPress(ref short KeyAscii)
        {
            if (this.m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(ref KeyAscii);
            }
        }

        /// <summary>
        /// MouseDown, MouseMove and MouseUp pass Button, Shift, x and y on unchanged, all by value.
        /// </summary>
        public void MouseDown(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(Button, Shift, x, y);
            }
        }

        public void MouseMove(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(Button, Shift, x, y);
            }
        }

        public void MouseUp(short Button, short Shift, int x, int y)
        {
            if (this.m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(Button, Shift, x, y);
            }
        }

        /// <summary>
        /// CancelDisplay is by ref: a handler that sets it to true hands true back to the caller;
        /// the other arguments are by value.
        /// </summary>
        public void Error(short SCode, string Description, string Source, ref bool CancelDisplay)
        {
            if (this.m_ErrorDelegate != null)
            {
                this.m_ErrorDelegate(SCode, Description, Source, ref CancelDisplay);
            }
        }

        public void DisplayModeChange()
        {
            if (this.m_DisplayModeChangeDelegate != null)
            {
                this.m_DisplayModeChangeDelegate();
            }
        }

        /// <summary>
        /// The ready state arrives already typed as ReadyStateConstants and is passed on as is,
        /// unlike StateChange, which passes plain ints.
        /// </summary>
        public void ReadyStateChange(ReadyStateConstants ReadyState)
        {
            if (this.m_ReadyStateChangeDelegate != null)
            {
                this.m_ReadyStateChangeDelegate(ReadyState);
            }
        }

        /// <summary>
        /// Both strings go to the handler unchanged; a null string is passed on without a check.
        /// </summary>
        public void ScriptCommand(string bstrType, string bstrText)
        {
            if (this.m_ScriptCommandDelegate != null)
            {
                this.m_ScriptCommandDelegate(bstrType, bstrText);
            }
        }
    }
}
