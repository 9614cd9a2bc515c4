/*
 * Offers a string-carrying event and raises it with a fixed message on Test.
 */
namespace ClassLibrary1
{
    public class RaiseTest
    {
        public delegate void SendStringEventHandler(string Str);
        public virtual event SendStringEventHandler SendString;

        public void Test()
        {
            // With no subscribers the delegate is null, and invoking it would throw.
            if (SendString != null)
                SendString("RaisesEvent.Test");
        }
    }
}
