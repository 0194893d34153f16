/*
 * Tests XMLConverter. ToDictionary turns XML into nested dictionaries keyed by element name, with
 * leaf text as strings and repeated siblings as object arrays. Escaped XML inside an element is
 * parsed into a nested object. Empty input gives null, and ToJson(null) gives the JSON literal
 * null.
 */
using System.Collections.Generic;
using EvnoLia.XmlJson;
using Xunit;

public class XMLConverterTests
{
    [Fact]
    public void RepeatedChildrenBecomeAnArrayAndXmlTextBecomesAnObject()
    {
        // The inner element holds escaped markup, which must come back as a dictionary rather than
        // as text.
        var dict = XMLConverter.ToDictionary("<root><list><i>1</i><i>2</i></list><inner>&lt;a&gt;&lt;b&gt;x&lt;/b&gt;&lt;/a&gt;</inner><leaf>v</leaf><mixed><a>0</a><b>1</b><b>2</b></mixed></root>");

        var root = (IDictionary<string, object>)dict["root"];
        var list = (IDictionary<string, object>)root["list"];
        Assert.Equal(new object[] { "1", "2" }, (object[])list["i"]);
        var inner = (IDictionary<string, object>)root["inner"];
        Assert.Equal("x", ((IDictionary<string, object>)inner["a"])["b"]);
        Assert.Equal("v", root["leaf"]);
        Assert.Equal(new object[] { "1", "2" }, (object[])((IDictionary<string, object>)root["mixed"])["b"]);
    }

    [Fact]
    public void EmptyInputGivesNullAndJsonNull()
    {
        Assert.Null(XMLConverter.ToDictionary(""));
        Assert.Equal("null", XMLConverter.ToJson(null));
    }
}
