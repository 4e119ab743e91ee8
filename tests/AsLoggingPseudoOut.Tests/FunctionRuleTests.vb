Imports Xunit

Public Class FunctionRuleTests

    ''' <summary>
    ''' Each case expects every backslash segment after the first on its own line, with the indent
    ''' growing by two spaces a line (9, then 11, for "C:\a\b\c"). A one-folder path ends in a line
    ''' break and nine spaces. A target with no backslash comes back whole, after the head title.
    ''' </summary>
    <Theory>
    <InlineData("C:\a\b\c", "C:\a|         \b|           \c")>
    <InlineData("\\srv\share\dir", "\\srv|         \share|           \dir")>
    <InlineData("\\srv", "\\srv|         ")>
    <InlineData("C:\a", "C:\a|         ")>
    <InlineData("plain", ">plain")>
    Public Sub FolderResolutionPutsOneFolderPerLine(Target As String, Expected As String)
        ' Only the case whose expected text starts with ">" passes ">" as the head title. In the
        ' data, "|" stands for vbCrLf.
        Dim HeadTitle As String = If(Expected.StartsWith(">"), ">", "")
        Assert.Equal(Expected.Replace("|", vbCrLf), FuncFolderResolution("test", Target, HeadTitle, 7, 2))
    End Sub

    <Fact>
    Public Sub EnvironmentCharacterChangeExpandsEveryPair()
        ' The variables are set in this process so that the expansion can see them.
        Environment.SetEnvironmentVariable("AS_TEST_ONE", "/one")
        Environment.SetEnvironmentVariable("AS_TEST_TWO", "two")

        Assert.Equal("/one", FuncEnvironmentCharacterChange("test", "%AS_TEST_ONE%", ""))
        Assert.Equal("/one\two\x", FuncEnvironmentCharacterChange("test", "%AS_TEST_ONE%\%AS_TEST_TWO%\x", ""))
        Assert.Equal("C:\two", FuncEnvironmentCharacterChange("test", "C:\%AS_TEST_TWO%", ""))
        Assert.Equal("C:\no\var", FuncEnvironmentCharacterChange("test", "C:\no\var", ""))
        Assert.Equal("", FuncEnvironmentCharacterChange("test", "", ""))
    End Sub
End Class
