/*
 * Tags two nested classes with Help, one without a URN, and reads each attribute back by
 * reflection to check its Urn and Topic.
 */
using System;
using MyHelpAttribute;
using Xunit;

/// <summary>029 MyHelpAttribute: Help on a class, read back by reflection.</summary>
public class MyHelpAttributeTests
{
    /// <summary>
    /// No URN is given here, so the Urn read back is the attribute's default value.
    /// </summary>
    [Help(Topic = "Intro")] class DefaultUrn { }
    [Help("urn:own", Topic = "Own")] class GivenUrn { }

    [Theory]
    [InlineData(typeof(DefaultUrn), "http://www.helpsite.example", "Intro")]
    [InlineData(typeof(GivenUrn), "urn:own", "Own")]
    public void HelpIsReadBackWithItsUrnAndTopic(Type tagged, string urn, string topic)
    {
        var help = (HelpAttribute)Attribute.GetCustomAttribute(tagged, typeof(HelpAttribute));
        Assert.Equal(urn, help.Urn);
        Assert.Equal(topic, help.Topic);
    }
}
