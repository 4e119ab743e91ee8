Imports Xunit

''' <summary>
''' Checks the program's text helpers: clock-time and seconds conversion, cutting text to a
''' Shift_JIS byte length, one-folder-per-line path layout and environment-variable expansion.
''' </summary>
Public Class FunctionRuleTests

    <Fact>
    Public Sub HHMMSStoSerialAndBackAgree()
        ' 01:02:03 gives 1×3600 + 2×60 + 3 = 3723, returned as text.
        Assert.Equal("3723", FuncHHMMSStoSerial("test", "01:02:03", "HH:MM:SS"))
        Assert.Equal("01:02:03", FuncSerialToHHMMSS("test", 3723, "HH:MM:SS"))
        Assert.Equal("1:2:3", FuncSerialToHHMMSS("test", 3723, "H:M:S"))
    End Sub

    ''' <summary>
    ''' "あ" takes two Shift_JIS bytes, so with a 3-byte limit it is kept when Hosei is empty and
    ''' dropped when Hosei is "-".
    ''' </summary>
    <Theory>
    <InlineData("abc", 3, "", "abc")>
    <InlineData("abcdef", 3, "", "abc")>
    <InlineData("abあい", 3, "-", "ab")>
    <InlineData("abあい", 3, "", "abあ")>
    Public Sub WordCountAdjustmentCutsToShiftJisBytes(Text As String, Bytes As Integer, Hosei As String, Expected As String)
        Assert.Equal(Expected, FuncWordCountAdjustment("test", Text, Bytes, Hosei))
    End Sub

    <Theory>
    <InlineData("C:\a\b\c", "C:\a|         \b|           \c")>
    <InlineData("\\srv\share\dir", "\\srv|         \share|           \dir")>
    <InlineData("C:\a", "C:\a|         ")>
    <InlineData("plain", ">plain")>
    Public Sub FolderResolutionPutsOneFolderPerLine(Target As String, Expected As String)
        ' Only the "plain" case passes ">" as the head title; "|" stands for a line break, and
        ' each deeper folder is indented two spaces further.
        Dim HeadTitle As String = If(Expected.StartsWith(">"), ">", "")
        Assert.Equal(Expected.Replace("|", vbCrLf), FuncFolderResolution("test", Target, HeadTitle, 7, 2))
    End Sub

    <Fact>
    Public Sub EnvironmentCharacterChangeExpandsEveryPair()
        ' These variables are process-wide, which is safe here because the assembly disables
        ' parallel tests.
        Environment.SetEnvironmentVariable("AS_TEST_ONE", "/one")
        Environment.SetEnvironmentVariable("AS_TEST_TWO", "two")

        Assert.Equal("/one", FuncEnvironmentCharacterChange("test", "%AS_TEST_ONE%", "Item"))
        Assert.Equal("/one\two\x", FuncEnvironmentCharacterChange("test", "%AS_TEST_ONE%\%AS_TEST_TWO%\x", "Item"))
        Assert.Equal("C:\two", FuncEnvironmentCharacterChange("test", "C:\%AS_TEST_TWO%", "Item"))
        ' Text without %...% pairs, including empty text, comes back unchanged.
        Assert.Equal("C:\no\var", FuncEnvironmentCharacterChange("test", "C:\no\var", "Item"))
        Assert.Equal("", FuncEnvironmentCharacterChange("test", "", "Item"))
    End Sub
End Class
