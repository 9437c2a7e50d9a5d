<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Głowna
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Głowna))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pm = New System.Windows.Forms.CheckBox()
        Me.dd = New System.Windows.Forms.CheckBox()
        Me.da = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.srgb = New System.Windows.Forms.CheckBox()
        Me.Presets = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Lista = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Out = New System.Windows.Forms.ComboBox()
        Me.OpenHDR = New System.Windows.Forms.OpenFileDialog()
        Me.Lang = New System.Windows.Forms.ComboBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pm)
        Me.GroupBox1.Controls.Add(Me.dd)
        Me.GroupBox1.Controls.Add(Me.da)
        Me.GroupBox1.Location = New System.Drawing.Point(196, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(186, 72)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options"
        '
        'pm
        '
        Me.pm.AutoSize = True
        Me.pm.Location = New System.Drawing.Point(6, 52)
        Me.pm.Name = "pm"
        Me.pm.Size = New System.Drawing.Size(111, 18)
        Me.pm.TabIndex = 11
        Me.pm.Text = "Panorama mode"
        Me.pm.UseVisualStyleBackColor = True
        '
        'dd
        '
        Me.dd.AutoSize = True
        Me.dd.Checked = True
        Me.dd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.dd.Location = New System.Drawing.Point(6, 34)
        Me.dd.Name = "dd"
        Me.dd.Size = New System.Drawing.Size(84, 18)
        Me.dd.TabIndex = 10
        Me.dd.Text = "Deghosting"
        Me.dd.UseVisualStyleBackColor = True
        '
        'da
        '
        Me.da.AutoSize = True
        Me.da.Checked = True
        Me.da.CheckState = System.Windows.Forms.CheckState.Checked
        Me.da.Location = New System.Drawing.Point(6, 16)
        Me.da.Name = "da"
        Me.da.Size = New System.Drawing.Size(79, 18)
        Me.da.TabIndex = 9
        Me.da.Text = "Alignment"
        Me.da.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Location = New System.Drawing.Point(196, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(186, 42)
        Me.GroupBox3.TabIndex = 20
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "GroupBox3"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(6, 17)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(38, 18)
        Me.RadioButton1.TabIndex = 19
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "x1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(141, 18)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(38, 18)
        Me.RadioButton4.TabIndex = 19
        Me.RadioButton4.Text = "x4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(51, 17)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(38, 18)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.Text = "x2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(96, 17)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(38, 18)
        Me.RadioButton3.TabIndex = 19
        Me.RadioButton3.Text = "x3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'srgb
        '
        Me.srgb.Location = New System.Drawing.Point(196, 153)
        Me.srgb.Name = "srgb"
        Me.srgb.Size = New System.Drawing.Size(173, 38)
        Me.srgb.TabIndex = 12
        Me.srgb.Text = "Convert color profile to sRGB IEC61966-2.1"
        Me.srgb.UseVisualStyleBackColor = True
        '
        'Presets
        '
        Me.Presets.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Presets.FormattingEnabled = True
        Me.Presets.Items.AddRange(New Object() {"Default", "Dramatic", "Interior", "LDR", "Natural", "Neutral", "Night", "Soft"})
        Me.Presets.Location = New System.Drawing.Point(241, 129)
        Me.Presets.Name = "Presets"
        Me.Presets.Size = New System.Drawing.Size(128, 22)
        Me.Presets.Sorted = True
        Me.Presets.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(193, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 14)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Presets:"
        '
        'OpenFile
        '
        Me.OpenFile.DefaultExt = "jpg"
        Me.OpenFile.Filter = "JPEG files|*.jpg|TIFF files|*.tiff"
        Me.OpenFile.Multiselect = True
        '
        'Lista
        '
        Me.Lista.AllowDrop = True
        Me.Lista.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.Lista.FullRowSelect = True
        Me.Lista.Location = New System.Drawing.Point(6, 67)
        Me.Lista.Name = "Lista"
        Me.Lista.Size = New System.Drawing.Size(173, 128)
        Me.Lista.TabIndex = 0
        Me.Lista.UseCompatibleStateImageBehavior = False
        Me.Lista.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No."
        Me.ColumnHeader1.Width = 35
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "File name"
        Me.ColumnHeader2.Width = 110
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Output format:"
        '
        'Out
        '
        Me.Out.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Out.FormattingEnabled = True
        Me.Out.Items.AddRange(New Object() {"JPEG", "TIFF 8bit", "TIFF 16bit"})
        Me.Out.Location = New System.Drawing.Point(291, 192)
        Me.Out.Name = "Out"
        Me.Out.Size = New System.Drawing.Size(82, 22)
        Me.Out.TabIndex = 8
        '
        'OpenHDR
        '
        Me.OpenHDR.FileName = "SNS-HDR.exe"
        Me.OpenHDR.Filter = "Executable file|SNS-HDR.exe"
        '
        'Lang
        '
        Me.Lang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Lang.FormattingEnabled = True
        Me.Lang.Items.AddRange(New Object() {"Polski", "English"})
        Me.Lang.Location = New System.Drawing.Point(129, 260)
        Me.Lang.Name = "Lang"
        Me.Lang.Size = New System.Drawing.Size(93, 22)
        Me.Lang.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(126, 243)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 14)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Language"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Lista)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(186, 202)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Image(s)"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.folder
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(6, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 40)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Open file(s)"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Image = My.Resources.Resources.trybiki
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(227, 242)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(95, 40)
        Me.Button2.TabIndex = 13
        Me.Button2.Text = "Process"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Image = My.Resources.Resources.off
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(323, 242)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(95, 40)
        Me.Button3.TabIndex = 14
        Me.Button3.Text = "Cancel"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.SNS_HDR
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(4, 243)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(119, 40)
        Me.Button4.TabIndex = 1
        Me.Button4.Tag = ""
        Me.Button4.Text = "SNS-HDR Lite"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 217)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.ReadOnly = True
        Me.Label6.Size = New System.Drawing.Size(411, 22)
        Me.Label6.TabIndex = 21
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightGray
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 283)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(424, 22)
        Me.StatusStrip1.TabIndex = 22
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'Głowna
        '
        Me.AcceptButton = Me.Button2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.CancelButton = Me.Button3
        Me.ClientSize = New System.Drawing.Size(424, 305)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.srgb)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Presets)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lang)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Out)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Cambria", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Głowna"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SNS-HDR Lite GUI"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents srgb As System.Windows.Forms.CheckBox
    Friend WithEvents pm As System.Windows.Forms.CheckBox
    Friend WithEvents dd As System.Windows.Forms.CheckBox
    Friend WithEvents da As System.Windows.Forms.CheckBox
    Friend WithEvents Presets As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Lista As System.Windows.Forms.ListView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Out As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents OpenHDR As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Lang As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.TextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel

End Class
