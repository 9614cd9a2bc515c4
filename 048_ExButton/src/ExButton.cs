/*
 * A Windows Forms button whose native window is created with extra style and extended-style bits.
 */
using System.Windows.Forms;


namespace ExButton
{
	public class ExButton : Button
	{
		
		
		public ExButton()
		{
		}
		
        protected override CreateParams CreateParams
        {
            get
            {
                // Starting from the base parameters keeps the normal button flags, since the ORs
                // below only add bits.
                var cpar = base.CreateParams;
                cpar.Style |= 0xC00000;
                cpar.ExStyle |= 0x100;

                return cpar;
            }
        
        }
    
	}
}
