/*
 * Checks that each of the three message classes returns the two fixed messages for 1 and 2 and the
 * prompt for another number, with each test trying a different out-of-range value (zero, a
 * negative and 3) so that together they cover both sides of the range.
 */
using Xunit;

public class MessageTests
{
    [Fact]
    public void MessageProviderGivesTwoMessagesAndThePrompt()
    {
        var provider = new VBMetro.MessageProvider();
        Assert.Equal("This is Message 1", provider.GetMessage(1));
        Assert.Equal("This is Message 2", provider.GetMessage(2));
        Assert.Equal("Please select message 1 or 2", provider.GetMessage(0));
    }

    [Fact]
    public void VBMetroGivesTwoMessagesAndThePrompt()
    {
        var metro = new VBMetro.VBMetro();
        Assert.Equal("This is Message 1", metro.GetMessage(1));
        Assert.Equal("This is Message 2", metro.GetMessage(2));
        // A negative number falls through to the default branch of VBMetro.GetMessage and so gets
        // the prompt, not an empty string.
        Assert.Equal("Please select message 1 or 2", metro.GetMessage(-1));
    }

    [Fact]
    public void VBFrameworkGivesTwoMessagesAndThePrompt()
    {
        var framework = new VBFramework.VBFramework();
        Assert.Equal("This is Message 1", framework.GetMessage(1));
        Assert.Equal("This is Message 2", framework.GetMessage(2));
        Assert.Equal("Please select message 1 or 2", framework.GetMessage(3));
    }
}
