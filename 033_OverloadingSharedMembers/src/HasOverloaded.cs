/*
 * Writes a string or an integer to the debug output through two static Print overloads, picked at
 * compile time by argument type.
 */
#pragma warning disable 612, 618

namespace OverloadingSharedMembers
{
	public class HasOverloaded
	{

        public HasOverloaded()
		{
		}

        public static void Print(string Text)
        {
            System.Diagnostics.Debug.WriteLine(Text);
        }

        public static void Print(int Int)
        {
            System.Diagnostics.Debug.WriteLine(Int);
        }
		
	}

		

}
#pragma warning restore 612, 618
