/*
 * Checks that calling get_Caption on a new AxuctlTest, before its control exists, throws an
 * exception whose text names get_Caption.
 */
using System.Windows.Forms;
using AxAxTest;
using Xunit;

public class AxuctlTestTests
{
    [Fact]
    public void CaptionBeforeTheControlIsAttachedThrows()
    {
        AxHost.InvalidActiveXStateException e = Assert.Throws<AxHost.InvalidActiveXStateException>(() => new AxuctlTest().get_Caption());
        Assert.Contains("get_Caption", e.ToString());
    }
}
