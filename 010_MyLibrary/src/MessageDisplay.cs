/*
 * Shows a given string to the user in a Visual Basic message box.
 */
using Microsoft.VisualBasic;
namespace MyLibrary
{
    public class MessageDisplay
    {
        public MessageDisplay()
        {
        }

        public void Echo(string Message)
        {
            Interaction.MsgBox(Message);
        }
    }
}
