/*
 * Handler signature for the animation control's Click event, kept out of COM.
 */
using System.Runtime.InteropServices;

namespace MSComCtl2
{
    [ComVisible(false)]
    public delegate void DAnimationEvents_ClickEventHandler();
}
