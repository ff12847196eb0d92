/*
 * Checks that reading Children or InsultCategory before the control exists throws an exception
 * whose text names the get_ accessor.
 */
using System.Windows.Forms;
using AxAxCtrInsulter;
using Xunit;

public class AxctrlInsulterTests
{
    [Fact]
    public void PropertiesBeforeTheControlIsAttachedThrow()
    {
        AxctrlInsulter insulter = new AxctrlInsulter();
        Assert.Contains("get_Children", Assert.Throws<AxHost.InvalidActiveXStateException>(() => insulter.Children).ToString());
        Assert.Contains("get_InsultCategory", Assert.Throws<AxHost.InvalidActiveXStateException>(() => insulter.InsultCategory).ToString());
    }
}
