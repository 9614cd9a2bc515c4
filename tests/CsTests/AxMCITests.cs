using AxMCI;
using Xunit;

/// <summary>Part 059: what the control's event sink hands the wrapper, and what goes back.</summary>
public class AxMCITests
{
    [Fact]
    public void ClickHandlerCancelGoesBackToTheControl()
    {
        AxMMControl control = new AxMMControl();
        object sender = null;
        control.PlayClick += (s, e) => { sender = s; e.cancel = 1; };
        short cancel = 0;
        new AxMMControlEventMulticaster(control).PlayClick(ref cancel);
        Assert.Same(control, sender);
        Assert.Equal(1, cancel);
    }
}
