Imports System.ComponentModel
Imports System.Reflection

' The tests share the process-wide XDG_DATA_HOME, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Głowna as a user does: through its friend controls and the events the dialogs and the
''' list raise.
''' </summary>
Friend Module Driver

    ''' <summary>A copy of the stand-in tool, built beside the tests, in a folder whose name holds a space.</summary>
    Friend Function CopyOfTheTool() As String
        Dim tool As String = Path.Combine(TempFolder("tool dir"), "SNS-HDR.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SNS-HDR.exe"), tool)
        Return tool
    End Function

    Friend Function TempFolder(Optional ByVal name As String = "") As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "sns-gui-tests", Guid.NewGuid().ToString("N"), name)
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>Creates empty files, and their folders, under root; returns their full paths.</summary>
    Friend Function MakeFiles(ByVal root As String, ByVal ParamArray names As String()) As String()
        Return Array.ConvertAll(names, Function(n)
                                           Dim file As String = Path.Combine(root, n)
                                           Directory.CreateDirectory(Path.GetDirectoryName(file))
                                           IO.File.WriteAllText(file, "")
                                           Return file
                                       End Function)
    End Function

    ''' <summary>
    ''' Points LocalApplicationData at a new folder, holding config when it is given, so that the
    ''' user's own settings stay untouched; then opens the form.
    ''' </summary>
    Friend Function StartFresh(Optional ByVal config As String = Nothing) As Głowna
        Dim data As String = TempFolder()
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", data)
        If config IsNot Nothing Then
            Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile()))
            File.WriteAllText(SettingsFile(), config)
        End If
        Return Start()
    End Function

    ''' <summary>Opens the form as the program does, so that Load reads the settings.</summary>
    Friend Function Start() As Głowna
        Dim f As New Głowna()
        f.Show()
        Return f
    End Function

    Friend Function SettingsFile() As String
        Return Path.Combine(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "SNS-HDR Lite GUI", "config.xml")
    End Function

    Friend Function Config(ByVal exe As String, ByVal size As String) As String
        Return "<Opcje><EXE>" & exe & "</EXE><LANG>EN</LANG><DA>True</DA><DD>True</DD><PM>False</PM>" &
            "<SRGB>False</SRGB><FILE>JPEG</FILE><SIZE>" & size & "</SIZE><PSET>DEFAULT</PSET></Opcje>"
    End Function

    ''' <summary>Answers a file dialog with these files, as its OK button does.</summary>
    Friend Sub Pick(ByVal dialog As FileDialog, ByVal ParamArray files As String())
        GetType(FileDialog).GetField("fileNames", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(dialog, files)
        GetType(FileDialog).GetMethod("OnFileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialog, {New CancelEventArgs()})
    End Sub

    Friend Sub Drop(ByVal f As Głowna, ByVal ParamArray paths As String())
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.Lista, {e})
    End Sub

    ''' <summary>The list's rows as "number name".</summary>
    Friend Function Rows(ByVal f As Głowna) As String()
        Return f.Lista.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text).ToArray()
    End Function

End Module
