/*
 * Checks that CFoo.Bar returns its argument unchanged, null included.
 */
using LibraryToDeploy;
using Xunit;

public class CFooTests
{
    [Fact]
    public void BarHandsBackItsArgument()
    {
        Assert.Equal("Value", new CFoo().Bar("Value"));
        Assert.Null(new CFoo().Bar(null));
    }
}
