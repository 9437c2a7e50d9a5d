''' <summary>The rules and branches that the jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub ReadSettingsClampsTheSizeToOneToFour()
        Dim f As Głowna = StartFresh(Config("", "0"))
        Assert.True(f.RadioButton1.Checked)
        f.Close()
        f = StartFresh(Config("", "7"))
        Assert.True(f.RadioButton4.Checked)
        f.Close()
    End Sub

    <Fact>
    Public Sub ReadSettingsPassesOverASavedToolThatIsGone()
        ' The fallback, the program's folder, is the test host's here and holds no tool, so
        ' "Select file(s)" stays disabled.
        Dim f As Głowna = StartFresh(Config("""" & Path.Combine(TempFolder(), "SNS-HDR.exe") & """", "1"))
        Assert.False(f.Button1.Enabled)
        Assert.Equal("---", f.ToolTip1.GetToolTip(f.Button4))
        Assert.Equal("", f.ToolStripStatusLabel1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub DropsKeepSupportedExtensionsAndNumberAcrossTheDroppedItems()
        Dim first As String = TempFolder()
        Dim second As String = TempFolder()
        Dim files As String() = MakeFiles(first, "X.JPEG", "b.cr2x")
        Dim more As String() = MakeFiles(second, "y.png", "z.jfif")
        Dim f As Głowna = StartFresh()
        Drop(f, first, more(0), more(1))
        Assert.Equal({"1 " & files(0), "2 " & more(0), "3 " & more(1)}, Rows(f))

        ' A drop replaces the list, and one with nothing supported leaves Process disabled.
        Drop(f, MakeFiles(second, "notes.txt"))
        Assert.Empty(Rows(f))
        Assert.False(f.Button2.Enabled)
        f.Close()
    End Sub

End Class
