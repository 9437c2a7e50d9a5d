''' <summary>One test for each job the form offers.</summary>
Public Class JobTests

    <Fact>
    Public Sub StartsWithItsDefaultsAndNoToolFound()
        ' The test host's folder holds no SNS-HDR.exe, and there is no config.xml yet.
        Dim f As Głowna = StartFresh()
        ' With no config.xml the form comes up with English captions, and this checks the text of
        ' every button, group and label shown.
        Assert.Equal({"Select file(s)", "&Process", "Close", "Options", "Size reduction", "Preset", "Output format", "Language"},
                     {f.Button1.Text, f.Button2.Text, f.Button3.Text, f.GroupBox1.Text, f.GroupBox3.Text, f.Label1.Text, f.Label2.Text, f.Label4.Text})
        Assert.True(f.RadioButton1.Checked)
        Assert.Equal({True, True, False, False}, {f.da.Checked, f.dd.Checked, f.pm.Checked, f.srgb.Checked})
        Assert.Equal("Default", f.Presets.Text)
        Assert.Equal("JPEG", f.Out.Text)
        ' Selecting files stays disabled while no tool is located, and Process stays disabled
        ' while the list is empty.
        Assert.False(f.Button1.Enabled)
        Assert.False(f.Button2.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub LocatingTheToolShowsItsVersionAndKeepsItsPath()
        ' The copy sits in a folder whose name holds a space, so the saved path and the tool's own
        ' run must both cope with it.
        Dim tool As String = CopyOfTheTool()
        Dim f As Głowna = StartFresh()
        ' Answering OpenHDR the way its OK button does should show the tool's version and enable
        ' file selection.
        Pick(f.OpenHDR, tool)
        Assert.Equal("SNS-HDR v. 1.0.0.0", f.ToolStripStatusLabel1.Text)
        Assert.True(f.Button1.Enabled)
        f.Close()
        ' Closing writes the settings, and the tool's path is kept wrapped in literal quotes.
        Assert.Contains("<EXE>""" & tool & """</EXE>", File.ReadAllText(SettingsFile()))
        ' Start rather than StartFresh keeps the same XDG_DATA_HOME, so Load reads back the
        ' config.xml written above.
        Dim again As Głowna = Start()
        Assert.Equal("SNS-HDR v. 1.0.0.0", again.ToolStripStatusLabel1.Text)
        Assert.True(again.Button1.Enabled)
        again.Close()
    End Sub

    <Fact>
    Public Sub SelectingImagesListsThemNumberedAndEnablesProcess()
        Dim images As String() = MakeFiles(TempFolder(), "a b.jpg", "c.tif")
        Dim f As Głowna = StartFresh()
        Pick(f.OpenFile, images)
        Assert.Equal({"1 " & images(0), "2 " & images(1)}, Rows(f))
        Assert.True(f.Button2.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub ProcessRunsTheToolWithTheSwitchesAndQuotedPaths()
        Dim tool As String = CopyOfTheTool()
        Dim images As String() = MakeFiles(TempFolder(), "a b.jpg", "c.jpg")
        Dim f As Głowna = StartFresh()
        Pick(f.OpenHDR, tool)
        Pick(f.OpenFile, images)
        ' Clearing da adds the -da switch, so the expected log begins with it.
        f.da.Checked = False
        f.Out.Text = "TIFF 16bit"
        f.RadioButton2.Checked = True
        f.Presets.Text = "Night"
        ' Process launches the tool, which writes its log on its own, so the test polls for the
        ' file instead of reading it at once.
        f.Button2.PerformClick()
        Dim log As String = Path.ChangeExtension(tool, "log")
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' If the tool never runs, the loop gives up after 30 seconds and the ReadAllText below
        ' throws, failing the test.
        Do Until File.Exists(log) OrElse waited.Elapsed.TotalSeconds > 30
            Threading.Thread.Sleep(100)
        Loop
        ' Worked example: da off gives -da, "TIFF 16bit" gives -tiff16, RadioButton2 gives -x2 and
        ' "Night" gives -night; the bracketed paths show "a b.jpg" arriving as one argument.
        Assert.Equal("[-da] [-tiff16] [-x2] [-night] [" & images(0) & "] [" & images(1) & "]", File.ReadAllText(log).Trim())
        f.Close()
    End Sub

    <Fact>
    Public Sub DroppingAFolderListsItsImagesBeforeThoseOfItsSubfolders()
        Dim folder As String = TempFolder()
        ' Of the four files, only b.jpg and a_sub/c.tiff have supported extensions.
        Dim files As String() = MakeFiles(folder, "b.jpg", "notes.txt", "ab", Path.Combine("a_sub", "c.tiff"))
        Dim f As Głowna = StartFresh()
        ' GetFileName splits on "\" alone, so a short name such as "ab" reaches the extension test
        ' only in a Windows path; it is skipped like any other unsupported file.
        Drop(f, folder, files(2).Replace("/", "\"))
        ' b.jpg from the dropped folder itself comes before c.tiff from its subfolder, and
        ' notes.txt and the dropped "ab" leave no row.
        Assert.Equal({"1 " & files(0), "2 " & files(3)}, Rows(f))
        Assert.True(f.Button2.Enabled)
        f.Close()
    End Sub

    <Fact>
    Public Sub EachOptionRefreshesTheCommandPreview()
        Dim f As Głowna = StartFresh()
        f.da.Checked = False
        ' Each change rewrites the preview at once, and every switch is appended in a fixed order.
        Assert.Equal("SNS-HDR.exe -da", f.Label6.Text)
        f.dd.Checked = False
        Assert.Equal("SNS-HDR.exe -da -dd", f.Label6.Text)
        f.pm.Checked = True
        Assert.Equal("SNS-HDR.exe -da -dd -pm", f.Label6.Text)
        f.srgb.Checked = True
        Assert.Equal("SNS-HDR.exe -da -dd -pm -srgb", f.Label6.Text)
        f.Out.Text = "TIFF 8bit"
        Assert.Equal("SNS-HDR.exe -da -dd -pm -srgb -tiff8", f.Label6.Text)
        f.RadioButton3.Checked = True
        Assert.Equal("SNS-HDR.exe -da -dd -pm -srgb -tiff8 -x3", f.Label6.Text)
        f.Presets.Text = "Soft"
        Assert.Equal("SNS-HDR.exe -da -dd -pm -srgb -tiff8 -x3 -soft", f.Label6.Text)
        ' Size 1 adds no switch, so choosing RadioButton1 drops -x3 while the other switches stay.
        f.RadioButton1.Checked = True
        Assert.Equal("SNS-HDR.exe -da -dd -pm -srgb -tiff8 -soft", f.Label6.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub LanguageSwitchesEveryCaptionAndTheFilter()
        Dim f As Głowna = StartFresh()
        ' Setting Lang.Text alone is enough to switch every caption, the list's column header and
        ' the OpenFile filter.
        f.Lang.Text = "Polski"
        Assert.Equal({"Wybierz plik(i)", "&Wykonaj", "Zamknij", "Zmiejszenie rozmiaru", "Lp."},
                     {f.Button1.Text, f.Button2.Text, f.Button3.Text, f.GroupBox3.Text, f.Lista.Columns(0).Text})
        Assert.StartsWith("Pliki obrazów|", f.OpenFile.Filter)
        f.Lang.Text = "English"
        Assert.Equal({"Select file(s)", "&Process", "Close", "Size reduction", "No."},
                     {f.Button1.Text, f.Button2.Text, f.Button3.Text, f.GroupBox3.Text, f.Lista.Columns(0).Text})
        Assert.StartsWith("Image files|", f.OpenFile.Filter)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClosingSavesTheSettingsThatTheNextStartShows()
        Dim f As Głowna = StartFresh()
        f.Lang.Text = "Polski"
        f.da.Checked = False
        f.pm.Checked = True
        f.Out.Text = "TIFF 8bit"
        f.RadioButton3.Checked = True
        f.Presets.Text = "Soft"
        ' Clicking Close saves the settings, and the preset is written in upper case.
        f.Button3.PerformClick()
        Assert.Contains("<PSET>SOFT</PSET>", File.ReadAllText(SettingsFile()))

        ' The saved preset is upper case, and the next start still selects the mixed-case item.
        Dim again As Głowna = Start()
        Assert.Equal("Zamknij", again.Button3.Text)
        Assert.Equal({False, True, True, False}, {again.da.Checked, again.dd.Checked, again.pm.Checked, again.srgb.Checked})
        Assert.Equal("TIFF 8bit", again.Out.Text)
        Assert.True(again.RadioButton3.Checked)
        Assert.Equal("Soft", again.Presets.Text)
        again.Close()
    End Sub

End Class
