namespace DirectAnimation
{
    /// <summary>
    /// The view's default interface, written as an abstract class because DAView overrides its
    /// events. It holds only those events.
    /// </summary>
    public abstract class __DAView
    {
        public abstract event _IDAViewEvents_ErrorEventHandler Error;

        public abstract event _IDAViewEvents_ResumeEventHandler Resume;

        public abstract event _IDAViewEvents_PauseEventHandler Pause;

        public abstract event _IDAViewEvents_OnFocusEventHandler OnFocus;

        public abstract event _IDAViewEvents_OnKeyEventHandler OnKey;

        public abstract event _IDAViewEvents_OnMouseButtonEventHandler OnMouseButton;

        public abstract event _IDAViewEvents_OnMouseMoveEventHandler OnMouseMove;

        public abstract event _IDAViewEvents_StopEventHandler Stop;

        public abstract event _IDAViewEvents_StartEventHandler Start;
    }
}
