/*
 * Pins the numeric values of chosen ObjectCode members and the version strings in
 * vdVersionInfo.Constants.
 */
using OpenVDF;
using Xunit;

public class OpenVDFTests
{
    [Fact]
    public void ObjectCodes_FollowTheirImplicitNumbering()
    {
        Assert.Equal(1, (int)ObjectCode.COD_ARC);
        // COD_ATTRIB and COD_ATTRIBDEF are expected to share one value.
        Assert.Equal((int)ObjectCode.COD_ATTRIB, (int)ObjectCode.COD_ATTRIBDEF);
        Assert.Equal(3, (int)ObjectCode.COD_BLOCK);
        Assert.Equal(22, (int)ObjectCode.COD_LAYOUT);
        Assert.Equal(100, (int)ObjectCode.COD_UNKNOWN);
    }

    [Fact]
    public void VersionConstants_AreBuiltFromTheirParts()
    {
        // Each version string must equal its exact literal, including the build part 8003.
        Assert.Equal("8.8003.1.0", vdVersionInfo.Constants.Standard);
        Assert.Equal("4.8003.1.0", vdVersionInfo.Constants.Converter4);
        Assert.Equal("8003", vdVersionInfo.Constants.build);
        Assert.Equal("_vdProComWrapper (8.x)", vdVersionInfo.Constants.VDPROCONTROL_WRAPPER);
    }
}
