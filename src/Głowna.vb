' A form that collects image files, builds a switch list from the user's option controls, and
' launches an external command-line executable on those images through Shell. Options are kept in
' an XML file in the local application data folder: Load sets defaults, computes that path and
' then calls read_settings to overwrite them, and FormClosing writes them back through save and
' save_settings. Three fields are shared across handlers: exe holds the quoted executable path,
' nazwy holds the quoted input file list, and conf holds the settings file path. Each option
' control's change handler calls sw, which keeps the command preview in Label6 current.
Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Data
Imports System.Xml.XPath
Imports VB = Microsoft.VisualBasic
Imports System.Environment


Public Class Głowna
    ''' <summary>
    ''' exe is either empty or a path wrapped in double quotes. nazwy is a space-separated list of
    ''' double-quoted paths that is passed straight onto the command line. conf is set in Load
    ''' before read_settings runs.
    ''' </summary>
    Dim nazwy, exe, conf As String

    ''' <summary>
    ''' Scans every character and keeps the index just after the last backslash, then returns the
    ''' rest of the string. For "C:\a\b.jpg" the last backslash is at index 4, so the result is
    ''' "b.jpg". A path with no backslash is returned whole, and a trailing backslash gives an empty
    ''' string.
    ''' </summary>
    Private Function GetFileName(ByVal PathString As String) As String
        Dim i, nameStart As Integer
        nameStart = 0
        For i = 0 To PathString.Length - 1
            If PathString.Substring(i, 1) = "\" Then
                nameStart = i + 1
            End If
        Next
        Return PathString.Substring(nameStart)
    End Function

    ''' <summary>
    ''' Only the exact text "True" maps to True, so "true", "False" or an empty value all give
    ''' False. This matches the text that save_settings produces when it writes a Boolean.
    ''' </summary>
    Private Function tob(ByVal co As String) As Boolean
        If co = "True" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Translates the displayed texts of the controls into the short codes stored in the XML file.
    ''' A text that matches none of the listed cases leaves its code as an empty string.
    ''' </summary>
    Private Sub save()

        Dim rozmiar As String = ""
        Dim jezyk As String = ""
        Dim outs As String = ""
        Dim pset As String = ""

        ' Any language other than "English" is stored as "PL".
        If Lang.Text = "English" Then jezyk = "EN" Else jezyk = "PL"
        If Out.Text = "JPEG" Then outs = "JPEG"
        If Out.Text = "TIFF 8bit" Then outs = "TIFF8"
        If Out.Text = "TIFF 16bit" Then outs = "TIFF16"

        If Presets.Text = "Default" Then pset = "DEFAULT"
        If Presets.Text = "Dramatic" Then pset = "DRAMATIC"
        If Presets.Text = "Interior" Then pset = "INTERIOR"
        If Presets.Text = "LDR" Then pset = "LDR"
        If Presets.Text = "Natural" Then pset = "NATURAL"
        If Presets.Text = "Neutral" Then pset = "NEUTRAL"
        If Presets.Text = "Night" Then pset = "NIGHT"
        If Presets.Text = "Soft" Then pset = "SOFT"

        ' The radio button number becomes the SIZE value, and it is converted to the Byte
        ' parameter of save_settings.
        If RadioButton1.Checked = True Then rozmiar = "1"
        If RadioButton2.Checked = True Then rozmiar = "2"
        If RadioButton3.Checked = True Then rozmiar = "3"
        If RadioButton4.Checked = True Then rozmiar = "4"

        save_settings(exe, jezyk, da.Checked, dd.Checked, pm.Checked, srgb.Checked, outs, rozmiar, pset)

    End Sub

    ''' <summary>
    ''' When no settings file exists, the code looks for the executable in the application's startup
    ''' folder and returns early without touching the option controls, so the defaults set in Load
    ''' remain. Otherwise it reads the file into a DataSet and uses the first row of the first
    ''' table, one column per element written by save_settings.
    ''' </summary>
    Private Sub read_settings()
        Dim reader As XmlReader
        If File.Exists(conf) Then

            reader = XmlReader.Create(conf, New XmlReaderSettings())

        Else
            If File.Exists(Application.StartupPath & "\" & "SNS-HDR.exe") Then
                ToolTip1.SetToolTip(Button4, Application.StartupPath & "\" & "SNS-HDR.exe")
                ' The path is stored with surrounding quotes so it can go into a Shell command
                ' even if it contains spaces. The next line strips the first and last character to
                ' get the plain path back.
                exe = Chr(34) & Application.StartupPath & "\" & "SNS-HDR.exe" & Chr(34)
                Dim exePath As String = exe.Substring(1, exe.Length - 2)

                Dim myFileVersionInfo As FileVersionInfo = _
                    FileVersionInfo.GetVersionInfo(exePath)
                ToolTip1.SetToolTip(Button4, exePath)
                ToolStripStatusLabel1.Text = "SNS-HDR v. " & myFileVersionInfo.FileVersion
                Button1.Enabled = True
            Else
                ToolTip1.SetToolTip(Button4, "---")
                Button1.Enabled = False
            End If
            Exit Sub
        End If
        Dim conf_l As New DataSet
        ' Finally closes the reader even if ReadXml throws, which releases the file so it can be
        ' overwritten when the form closes.
        Try
            conf_l.ReadXml(reader)
        Finally
            reader.Close()
        End Try
        Dim d As DataView
        d = New DataView(conf_l.Tables(0))

        Dim ex As String
        ' The EXE value is stored quoted, so the quotes are stripped before File.Exists. The order
        ' of choice is the stored path, then the executable in the startup folder, and otherwise
        ' Button1 is disabled.
        ex = d(0)("EXE").ToString
        If ex.Length > 0 Then
            ex = ex.Substring(1, ex.Length - 2)
            If File.Exists(ex) Then
                exe = d(0)("EXE")
                ToolTip1.SetToolTip(Button4, exe)
                Button1.Enabled = True
            ElseIf File.Exists(Application.StartupPath & "\" & "SNS-HDR.exe") Then
                ToolTip1.SetToolTip(Button4, Application.StartupPath & "\" & "SNS-HDR.exe")
                exe = Chr(34) & Application.StartupPath & "\" & "SNS-HDR.exe" & Chr(34)
                Button1.Enabled = True
            Else
                ToolTip1.SetToolTip(Button4, "---")
                Button1.Enabled = False
            End If
        Else
            If File.Exists(Application.StartupPath & "\" & "SNS-HDR.exe") Then
                ToolTip1.SetToolTip(Button4, Application.StartupPath & "\" & "SNS-HDR.exe")
                exe = Chr(34) & Application.StartupPath & "\" & "SNS-HDR.exe" & Chr(34)
                Button1.Enabled = True
            Else
                ToolTip1.SetToolTip(Button4, "---")
                Button1.Enabled = False
            End If
        End If
        da.Checked = tob(d(0)("DA"))
        dd.Checked = tob(d(0)("DD"))
        pm.Checked = tob(d(0)("PM"))
        srgb.Checked = tob(d(0)("SRGB"))

        ' An unrecognised FILE code leaves Out.Text as it is, which is "JPEG" from Load.
        Select Case d(0)("FILE")
            Case "JPEG"
                Out.Text = "JPEG"
            Case "TIFF8"
                Out.Text = "TIFF 8bit"
            Case "TIFF16"
                Out.Text = "TIFF 16bit"
        End Select

        ' Clamps SIZE to the range 1 to 4 before choosing a radio button. A stored 0 selects
        ' RadioButton1 and a stored 7 selects RadioButton4.
        ex = d(0)("SIZE")
        If ex < 1 Then ex = 1
        If d(0)("SIZE") > 4 Then ex = 4
        Select Case ex
            Case 1
                RadioButton1.Checked = True
            Case 2
                RadioButton2.Checked = True
            Case 3
                RadioButton3.Checked = True
            Case 4
                RadioButton4.Checked = True
        End Select
        Presets.Text = d(0)("PSET")

        Select Case d(0)("LANG")
            Case "PL"
                Lang.Text = "Polski"
            Case "EN"
                Lang.Text = "English"
        End Select

        ' This runs whenever exe was set by either branch above, reading the file version of the
        ' unquoted path for the status bar.
        If exe.Length > 0 Then
            ex = exe.Substring(1, exe.Length - 2)
            Dim myFileVersionInfo As FileVersionInfo = _
                FileVersionInfo.GetVersionInfo(ex)
            ToolTip1.SetToolTip(Button4, ex)
            ToolStripStatusLabel1.Text = "SNS-HDR v. " & myFileVersionInfo.FileVersion
        End If

    End Sub

    ''' <summary>
    ''' Overwrites conf with an indented UTF-8 document. The root is Opcje and there is one child
    ''' element per setting, and these element names must match the column names that read_settings
    ''' looks up. The Boolean and Byte arguments reach WriteString through implicit conversion to
    ''' text such as "True" or "3".
    ''' </summary>
    Private Sub save_settings(ByVal exe_o As String, ByVal lang_o As String, ByVal da_o As Boolean, ByVal dd_o As Boolean, ByVal pm_o As Boolean, ByVal srgb_o As Boolean, ByVal file_o As String, ByVal size_o As Byte, ByVal pset_o As String)
        Dim writer As XmlTextWriter = New XmlTextWriter(conf, System.Text.Encoding.UTF8)
        writer.WriteStartDocument(True)
        writer.Formatting = Formatting.Indented
        writer.Indentation = 2
        writer.WriteStartElement("Opcje")

        writer.WriteStartElement("EXE")
        writer.WriteString(exe_o)
        writer.WriteEndElement()

        writer.WriteStartElement("LANG")
        writer.WriteString(lang_o)
        writer.WriteEndElement()

        writer.WriteStartElement("DA")
        writer.WriteString(da_o)
        writer.WriteEndElement()

        writer.WriteStartElement("DD")
        writer.WriteString(dd_o)
        writer.WriteEndElement()

        writer.WriteStartElement("PM")
        writer.WriteString(pm_o)
        writer.WriteEndElement()

        writer.WriteStartElement("SRGB")
        writer.WriteString(srgb_o)
        writer.WriteEndElement()

        writer.WriteStartElement("FILE")
        writer.WriteString(file_o)
        writer.WriteEndElement()

        writer.WriteStartElement("SIZE")
        writer.WriteString(size_o)
        writer.WriteEndElement()

        writer.WriteStartElement("PSET")
        writer.WriteString(pset_o)
        writer.WriteEndElement()

        ' Closes the Opcje root element before the document is ended and the file is released.
        writer.WriteEndElement()
        writer.WriteEndDocument()
        writer.Close()

    End Sub

    ''' <summary>
    ''' Builds the switch string with a leading space before each switch. Alignment and deghosting
    ''' are on by default in the executable's terms, so their switches are added only when
    ''' unchecked. JPEG output, RadioButton1 and the Default preset add nothing. For example, da
    ''' unchecked, pm checked, TIFF 16bit, RadioButton3 and Night give " -da -pm -tiff16 -x3
    ''' -night". The preview label shows the trimmed form, while the caller receives the untrimmed
    ''' one.
    ''' </summary>
    Private Function sw() As String
        Dim cmd As String = ""
        If da.Checked = False Then cmd = " -da"
        If dd.Checked = False Then cmd &= " -dd"
        If pm.Checked = True Then cmd &= " -pm"
        If srgb.Checked = True Then cmd &= " -srgb"
        If Out.Text = "TIFF 8bit" Then cmd &= " -tiff8"
        If Out.Text = "TIFF 16bit" Then cmd &= " -tiff16"
        If RadioButton2.Checked = True Then cmd &= " -x2"
        If RadioButton3.Checked = True Then cmd &= " -x3"
        If RadioButton4.Checked = True Then cmd &= " -x4"
        If Presets.Text = "Dramatic" Then cmd &= " -dramatic"
        If Presets.Text = "Interior" Then cmd &= " -interior"
        If Presets.Text = "LDR" Then cmd &= " -ldr"
        If Presets.Text = "Natural" Then cmd &= " -natural"
        If Presets.Text = "Neutral" Then cmd &= " -neutral"
        If Presets.Text = "Night" Then cmd &= " -night"
        If Presets.Text = "Soft" Then cmd &= " -soft"
        Label6.Text = "SNS-HDR.exe " & cmd.Trim
        Return cmd
    End Function

    ''' <summary>
    ''' Saving here covers every way the form closes, including Button3.
    ''' </summary>
    Private Sub Głowna_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        save()
    End Sub

    ''' <summary>
    ''' Defaults are assigned before read_settings so that a missing or partial settings file still
    ''' leaves sensible control values. The settings folder is created here because XmlTextWriter
    ''' will not create missing directories.
    ''' </summary>
    Private Sub Głowna_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        exe = ""
        Lang.Text = "English"
        Presets.Text = "Default"
        Out.Text = "JPEG"
        OpenFile.Filter = "Image files|*.jpg; *.jpeg; *.jpe; *.jfif; *.png; *.tif; *.tiff; *.exr; *.hdr; *.arw; *.cf2; *.cr2; *.crw; *.dng; *.erf; *.fff; *.mef; *.mrw; *.nef; *.orf; *.pef; *.raf; *.raw; *.rw2; *.sr2; *.srw; *.x3f" 'Filter
        Lista.GridLines = True
        ' The relative name is resolved against the current directory, which may differ from the
        ' startup folder; read_settings then re-evaluates Button1 either way.
        If File.Exists("SNS-HDR.exe") = False Then
            Button1.Enabled = False
        Else
            ToolTip1.SetToolTip(Button4, Application.StartupPath & "\" & "SNS-HDR.exe")
        End If
        conf = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\SNS-HDR Lite GUI\config.xml"
        If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\SNS-HDR Lite GUI") = False Then
            MkDir(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\SNS-HDR Lite GUI")
        End If
        read_settings()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFile.ShowDialog()
    End Sub

    ''' <summary>
    ''' Replaces both the visible list and nazwy with the dialog's selection, numbering rows from 1.
    ''' Button2 is only ever enabled here, never disabled.
    ''' </summary>
    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Lista.Items.Clear()
        Dim newItem As ListViewItem

        Dim plik As String
        Dim pliki As String() = OpenFile.FileNames
        Dim NrPliku As Short = 0
        nazwy = ""
        For Each plik In pliki
            newItem = New ListViewItem((NrPliku + 1).ToString)
            newItem.SubItems.Add(GetFileName(plik))
            Lista.Items.Add(newItem)
            nazwy = nazwy & Chr(34) & plik & Chr(34) & " "
            NrPliku = NrPliku + 1
        Next
        nazwy = Trim(nazwy)
        If NrPliku > 0 Then Button2.Enabled = True
    End Sub

    ''' <summary>
    ''' Joins the executable, switches and file list. Because opcje already starts with a space when
    ''' it is non-empty, the extra space only adds harmless whitespace. The fallback branch builds
    ''' the quoted startup-folder path when exe is empty.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Dim opcje As String = sw()

        Dim cmd As String

        If Len(exe) > 0 Then
            cmd = exe & " " & opcje & " " & nazwy
        Else
            cmd = Chr(34) & Application.StartupPath & "\" & "SNS-HDR.exe" & Chr(34) & opcje & " " & nazwy
        End If

        ' Shell starts the process and returns without waiting, and NormalNoFocus keeps focus on
        ' this form.
        Shell(cmd, AppWinStyle.NormalNoFocus)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenHDR.ShowDialog()
    End Sub

    ''' <summary>
    ''' Stores the chosen executable quoted, in the same form that read_settings and Button2_Click
    ''' expect, and shows its file version.
    ''' </summary>
    Private Sub OpenHDR_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenHDR.FileOk
        exe = Chr(34) & OpenHDR.FileName & Chr(34)
        If exe.Length > 0 Then
            Dim exePath As String = exe.Substring(1, exe.Length - 2)

            Dim myFileVersionInfo As FileVersionInfo = _
                FileVersionInfo.GetVersionInfo(exePath)
            ToolTip1.SetToolTip(Button4, exePath)
            ToolStripStatusLabel1.Text = "SNS-HDR v. " & myFileVersionInfo.FileVersion
        End If
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Swaps the captions, the column headers and the open-dialog filter text between the two
    ''' supported languages. Any other text leaves the captions unchanged.
    ''' </summary>
    Private Sub Lang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lang.SelectedIndexChanged
        If Lang.Text = "Polski" Then
            GroupBox2.Text = "Obraz(y)"
            Label1.Text = "Profil"
            Label2.Text = "Format wyjściowy"
            GroupBox3.Text = "Zmiejszenie rozmiaru"
            GroupBox1.Text = "Opcje"
            da.Text = "Wyrównanie"
            dd.Text = "Usuwanie duszków"
            pm.Text = "Tryb panoramy"
            srgb.Text = "Konwersja do profilu koloru sRGB IEC61966-2.1"
            Lista.Columns(0).Text = "Lp."
            Lista.Columns(1).Text = "Nazwa pliku"
            Button1.Text = "Wybierz plik(i)"
            Button3.Text = "Zamknij"
            Button2.Text = "&Wykonaj"
            Label4.Text = "Język"
            OpenFile.Filter = "Pliki obrazów|*.jpg; *.jpeg; *.jpe; *.jfif; *.png; *.tif; *.tiff; *.exr; *.hdr; *.arw; *.cf2; *.cr2; *.crw; *.dng; *.erf; *.fff; *.mef; *.mrw; *.nef; *.orf; *.pef; *.raf; *.raw; *.rw2; *.sr2; *.srw; *.x3f"
        ElseIf Lang.Text = "English" Then
            GroupBox2.Text = "Image(s)"
            Label1.Text = "Preset"
            Label2.Text = "Output format"
            GroupBox3.Text = "Size reduction"
            GroupBox1.Text = "Options"
            da.Text = "Alignment"
            dd.Text = "Deghosting"
            pm.Text = "Panorama mode"
            srgb.Text = "Convert color profile to sRGB IEC61966-2.1"
            Lista.Columns(0).Text = "No."
            Lista.Columns(1).Text = "File name"
            Button1.Text = "Select file(s)"
            Button3.Text = "Close"
            Button2.Text = "&Process"
            Label4.Text = "Language"
            OpenFile.Filter = "Image files|*.jpg; *.jpeg; *.jpe; *.jfif; *.png; *.tif; *.tiff; *.exr; *.hdr; *.arw; *.cf2; *.cr2; *.crw; *.dng; *.erf; *.fff; *.mef; *.mrw; *.nef; *.orf; *.pef; *.raf; *.raw; *.rw2; *.sr2; *.srw; *.x3f"
        End If
    End Sub

    ''' <summary>
    ''' Each option handler below only refreshes the preview. A radio button switch raises
    ''' CheckedChanged on both buttons, so sw runs twice, which is harmless.
    ''' </summary>
    Private Sub da_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles da.CheckedChanged
        sw()
    End Sub

    Private Sub dd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dd.CheckedChanged
        sw()
    End Sub

    Private Sub pm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pm.CheckedChanged
        sw()
    End Sub

    Private Sub srgb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles srgb.CheckedChanged
        sw()
    End Sub

    Private Sub Presets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Presets.SelectedIndexChanged
        sw()
    End Sub

    Private Sub Out_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Out.SelectedIndexChanged
        sw()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        sw()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        sw()
    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        sw()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        sw()
    End Sub

    ''' <summary>
    ''' Clears the list and nazwy, then passes each dropped path to CheckFolder, which expands
    ''' folders recursively. Button2 is enabled or disabled to match whether anything was accepted.
    ''' </summary>
    Private Sub Lista_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Lista.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim myFiles() As String
            Dim i As Integer
            myFiles = e.Data.GetData(DataFormats.FileDrop)

            Lista.Items.Clear()
            nazwy = ""
            For i = 0 To myFiles.Length - 1
                CheckFolder(myFiles(i))
            Next

            If Lista.Items.Count > 0 Then
                Button2.Enabled = True
            Else
                Button2.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' Without setting Effect here, the DragDrop event would not be raised for file drops.
    ''' </summary>
    Private Sub Lista_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Lista.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub

    ''' <summary>
    ''' The row number continues from the current item count. The file name is lowercased and its
    ''' last three characters are checked first, then its last four, so "shot.JPEG" fails as "peg"
    ''' and passes as "jpeg". Paths with any other ending are skipped silently and are added neither
    ''' to the list nor to nazwy.
    ''' </summary>
    Public Sub Add_List(ByVal FilePath As Object)

        Dim newItem As New ListViewItem((Lista.Items.Count + 1).ToString)
        Dim sExt As String
        sExt = GetFileName(FilePath).ToLower
        sExt = Strings.Right(sExt, 3)

        Select Case sExt
            Case "jpg", "jpe", "png", "tif", "exr", "hdr", "arw", "cf2", "cr2", "crw", "dng", "erf", "fff", "mef", "mrw", "nef", "orf", "pef", "raf", "raw", "rw2", "sr2", "srw", "x3f"
                newItem.SubItems.Add(GetFileName(FilePath))
                Lista.Items.Add(newItem)
                nazwy = nazwy & Chr(34) & FilePath & Chr(34) & " "
            Case Else
                sExt = GetFileName(FilePath).ToLower
                sExt = Strings.Right(sExt, 4)
                Select Case sExt
                    Case "jpeg", "jfif", "tiff"
                        newItem.SubItems.Add(GetFileName(FilePath))
                        Lista.Items.Add(newItem)
                        nazwy = nazwy & Chr(34) & FilePath & Chr(34) & " "
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Walks the tree depth-first, taking each folder's files before recursing into its subfolders.
    ''' Any path that is not a folder goes straight to the extension filter.
    ''' </summary>
    Public Sub CheckFolder(ByVal FilePath As Object)
        If FolderExists(FilePath) Then
            Dim rootDirectoryInfo As New IO.DirectoryInfo(FilePath)
            For Each FI As IO.FileInfo In rootDirectoryInfo.GetFiles("*")
                Add_List(FI.FullName)
            Next
            For Each DI As IO.DirectoryInfo In rootDirectoryInfo.GetDirectories("*")
                CheckFolder(DI.FullName)
            Next
        Else
            Add_List(FilePath)
        End If
    End Sub

    ''' <summary>
    ''' The first Dir call, which includes hidden and system files, finds a path that is a file, and
    ''' in that case the function returns its default False. Only when nothing is found does the
    ''' second call, which also includes directories, decide: a non-empty result means the path is a
    ''' folder.
    ''' </summary>
    Public Function FolderExists(ByVal FilePath As String) As Boolean
        If Len(FileSystem.Dir(FilePath, FileAttribute.Hidden Or FileAttribute.System)) = 0 Then
            FolderExists = CBool(Len(FileSystem.Dir(FilePath, FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)))
        End If
    End Function

End Class
