/*
 * Raises a string event: the add and remove accessors combine handlers into and out of one
 * multicast delegate field, and Test calls each current subscriber with a fixed string, or does
 * nothing when none remain.
 */
using System;

namespace RaisesEvent
{
    public class RaiseTest
    {
        public delegate void SendStringEventHandler(string Str);
        private SendStringEventHandler SendStringEvent;

        public virtual event SendStringEventHandler SendString
        {
            // Synchronized locks the instance, so concurrent subscribes can't lose a handler.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            add
            {
                SendStringEvent = (SendStringEventHandler)System.Delegate.Combine(SendStringEvent, value);
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            remove
            {
                SendStringEvent = (SendStringEventHandler)System.Delegate.Remove(SendStringEvent, value);
            }
        }

        public void Test()
        {
            // The field is null until a handler is added, and again once the last is removed.
            if (SendStringEvent is object)
            {
                SendStringEvent("RaisesEvent.Test");
            }
        }
    }
}
