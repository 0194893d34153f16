/*
 * Tests two string helpers: GetUserText, which formats an ExternalUser, and GetSettingsListText,
 * which lays out a string dictionary between an optional header and footer.
 */
using System;
using System.Collections.Generic;
using EvnoLia.RealTimeSupport.Client.WinForms;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using Xunit;

public class StringUtilsTests
{
    [Fact]
    public void UserTextAddsTheNamesOnlyWhenOneIsSet()
    {
        // A first name of only whitespace with no last name counts as unset, so only the user name
        // is given.
        Assert.Equal("bob", new ExternalUser { UserName = "bob", FirstName = " " }.GetUserText());
        Assert.Equal("bob(Bob Smith)", new ExternalUser { UserName = "bob", FirstName = "Bob", LastName = "Smith" }.GetUserText());
        // Once one name is set, both go in the brackets joined by a space, so a missing last name
        // leaves a trailing space.
        Assert.Equal("bob(Bob )", new ExternalUser { UserName = "bob", FirstName = "Bob" }.GetUserText());
    }

    [Fact]
    public void SettingsListTextPutsHeaderPairsAndFooterOnTheirOwnLines()
    {
        var nl = Environment.NewLine;
        var settings = new Dictionary<string, string> { { "a", "1" }, { "b", "2" } };

        Assert.Equal("H" + nl + "a: '1'" + nl + "b: '2'" + nl + "F", settings.GetSettingsListText("H", "F"));
        // An empty or null header or footer adds no line.
        Assert.Equal("a: '1'" + nl + "b: '2'", settings.GetSettingsListText("", null));
        // With no pairs, only the footer is left.
        Assert.Equal("F", new Dictionary<string, string>().GetSettingsListText(null, "F"));
    }
}
