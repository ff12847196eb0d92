/*
 * Checks that each of the two getters, called before the control exists, throws an exception whose
 * text names that getter.
 */
using System.Windows.Forms;
using AxAxCtrInsulter;
using Xunit;

public class AxctrlInsulterTests
{
    [Fact]
    public void GettersBeforeTheControlIsAttachedThrow()
    {
        AxctrlInsulter insulter = new AxctrlInsulter();
        Assert.Contains("get_ChildrenWatching", Assert.Throws<AxHost.InvalidActiveXStateException>(() => insulter.get_ChildrenWatching()).ToString());
        Assert.Contains("get_InsultCategory", Assert.Throws<AxHost.InvalidActiveXStateException>(() => insulter.get_InsultCategory()).ToString());
    }
}
