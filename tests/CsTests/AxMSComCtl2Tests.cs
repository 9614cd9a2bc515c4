/*
 * Calls each wrapper's event multicaster as the control's event sink would. It then checks that
 * the handler saw the arguments and that values the handler sets return to the caller through out
 * or ref parameters.
 */
using System;
using AxMSComCtl2;
using Xunit;

/// <summary>Part 061: the wrappers' events as the controls' event sinks raise them.</summary>
public class AxMSComCtl2Tests
{
    [Fact]
    public void DatePickerFormatHandlerSuppliesTheText()
    {
        AxDTPicker picker = new AxDTPicker();
        picker.FormatEvent += (s, e) => e.formattedString = "<" + e.callbackField + ">";
        string text;
        // The handler's formattedString must come back through the out argument: "XX" becomes
        // "<XX>".
        new AxDTPickerEventMulticaster(picker).Format("XX", out text);
        Assert.Equal("<XX>", text);
    }

    [Fact]
    public void UpDownChangeReachesItsHandlerOnly()
    {
        AxUpDown upDown = new AxUpDown();
        int changes = 0, upClicks = 0;
        upDown.Change += (s, e) => changes++;
        upDown.UpClick += (s, e) => upClicks++;
        // Change must raise only Change, and not the UpClick handler.
        new AxUpDownEventMulticaster(upDown).Change();
        Assert.Equal(1, changes);
        Assert.Equal(0, upClicks);
    }

    [Fact]
    public void AnimationDropEffectGoesBackToTheControl()
    {
        AxAnimation animation = new AxAnimation();
        animation.OLEDragDrop += (s, e) => e.effect = 1;
        MSComCtl2.IVBDataObject data = null;
        int effect = 0;
        short button = 1, shift = 0;
        float x = 5, y = 6;
        // Only effect is checked: the handler's 1 must be written back into the ref argument.
        new AxAnimationEventMulticaster(animation).OLEDragDrop(ref data, ref effect, ref button, ref shift, ref x, ref y);
        Assert.Equal(1, effect);
    }
}
