Imports E6Settings

''' <summary>
''' The rules that the settings jobs rest on: AppUtils' INI calls through the native stand-in, and
''' XmlHelper's read, create and set paths.
''' </summary>
Public Class RulesTests
    ''' <summary>
    ''' xUnit makes a new instance per test, so each test gets its own unused temp path and no file
    ''' exists before the first write.
    ''' </summary>
    Private ReadOnly _file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    <Fact>
    Public Sub IniMissingKeyGivesTheDefaultAndOrDefaultStoresIt()
        Assert.Equal("d", AppUtils.ReadIniValue("s", "k", "d", _file))
        Assert.Equal("d", AppUtils.ReadIniValueOrDefault("s", "k", "d", _file))
        ' The empty default still returns d, so the OrDefault call wrote d to the file, and
        ' section and key names match regardless of case.
        Assert.Equal("d", AppUtils.ReadIniValue("S", "K", "", _file))
    End Sub

    <Fact>
    Public Sub IniDeleteKeyAndDeleteSection()
        AppUtils.WriteIniValue("s", "a", "1", _file)
        AppUtils.WriteIniValue("s", "b", "2", _file)
        AppUtils.WriteIniValue("t", "a", "3", _file)
        ' Deleting one key leaves the other key and the other section intact; deleting a section
        ' then removes every key in it.
        AppUtils.DeleteIniKey("s", "a", _file)
        Assert.Equal({"", "2", "3"}, {AppUtils.ReadIniValue("s", "a", "", _file), AppUtils.ReadIniValue("s", "b", "", _file), AppUtils.ReadIniValue("t", "a", "", _file)})
        AppUtils.DeleteIniSection("s", _file)
        Assert.Equal({"", "3"}, {AppUtils.ReadIniValue("s", "b", "", _file), AppUtils.ReadIniValue("t", "a", "", _file)})
    End Sub

    <Fact>
    Public Sub IniValueIsCutToTheBuffer()
        AppUtils.WriteIniValue("s", "k", New String("x"c, 200), _file)
        ' Values are read through a fixed buffer, so a 200 character value comes back cut to 127.
        Assert.Equal(New String("x"c, 127), AppUtils.ReadIniValue("s", "k", "", _file))
    End Sub

    <Fact>
    Public Sub XmlReadGivesTheTextOrTheDefault()
        IO.File.WriteAllText(_file, "<a><b>one</b><b>two</b></a>")
        Assert.Equal("one", XmlHelper.ReadXmlText("a/b", _file, "d", False, False))
        ' With the fourth argument True the last matching node is read instead of the first; a
        ' missing element or attribute gives the default.
        Assert.Equal("two", XmlHelper.ReadXmlText("a/b", _file, "d", True, False))
        Assert.Equal("d", XmlHelper.ReadXmlText("a/c", _file, "d", False, False))
        Assert.Equal("d", XmlHelper.ReadXmlAttribute("x", "a", _file, "d", False, False))
    End Sub

    <Fact>
    Public Sub XmlCreateThenSetText()
        ' On a missing file the path is created with the given value, which is then returned and
        ' can be read back.
        Assert.Equal("v", XmlHelper.ReadOrCreateXmlText("a/b", _file, "v", False))
        Assert.Equal("v", XmlHelper.ReadXmlText("a/b", _file, "", False, False))
        Assert.Equal("d", XmlHelper.ReadOrCreateXmlText("a/c", _file, "d", False))
        Assert.True(XmlHelper.TrySetXmlText("a/b", _file, "w", False))
        Assert.Equal({"w", "d"}, {XmlHelper.ReadXmlText("a/b", _file, "", False, False), XmlHelper.ReadXmlText("a/c", _file, "", False, False)})
        ' Setting fails when the path starts at a root other than the file's existing root a.
        Assert.False(XmlHelper.TrySetXmlText("b/c", _file, "v", False))
    End Sub

    <Fact>
    Public Sub XmlSetAttributeKeepsAnExistingValueAndTrySetOverwritesIt()
        IO.File.WriteAllText(_file, "<a x=""1"" />")
        ' SetXmlAttribute returns and keeps an existing value but adds a missing one, while
        ' TrySetXmlAttribute overwrites and fails when the element path is not found.
        Assert.Equal("1", XmlHelper.SetXmlAttribute("x", "a", _file, "2", False))
        Assert.Equal("3", XmlHelper.SetXmlAttribute("y", "a", _file, "3", False))
        Assert.True(XmlHelper.TrySetXmlAttribute("x", "a", _file, "4", False, False))
        Assert.False(XmlHelper.TrySetXmlAttribute("x", "b/c", _file, "4", False, False))
        Assert.False(XmlHelper.TrySetXmlAttribute("x", "/b", _file, "4", True, False))
        Assert.Equal({"4", "3"}, {XmlHelper.ReadXmlAttribute("x", "a", _file, "", False, False), XmlHelper.ReadXmlAttribute("y", "a", _file, "", False, False)})
    End Sub
End Class
