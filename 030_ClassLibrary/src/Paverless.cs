/*
 * Three classes with different access levels each expose a static method that shows a modal
 * OK-only message box through Visual Basic's Interaction.MsgBox; HasProtectedFriend.Caller reaches
 * its nested class to show one.
 */
using Microsoft.VisualBasic;

namespace ClassLibrary
{
    internal class FriendClass
    {
        public FriendClass()
        {
        }

        public static void PublicMethod()
        {
            Interaction.MsgBox("FriendClass.PublicMethod()", MsgBoxStyle.OkOnly, null);
        }
    }

    public class PublicClass
    {
        public PublicClass()
        {
        }

        public static void PublicMethod()
        {
            Interaction.MsgBox("Called PublicClass.PublicMethod()", MsgBoxStyle.OkOnly, null);
        }
    }

    public class HasProtectedFriend
    {
        public HasProtectedFriend()
        {
        }

        public static void Caller()
        {
            ProtectedFriend.Test();
        }

        /// <summary>
        /// Protected internal lets code in this assembly, or in types deriving from
        /// HasProtectedFriend, use this nested class.
        /// </summary>
        protected internal class ProtectedFriend
        {
            public ProtectedFriend()
            {
            }

            public static void Test()
            {
                Interaction.MsgBox("Test", MsgBoxStyle.OkOnly, null);
            }
        }
    }
}
