Partial Class SnapOK
    Inherits System.Windows.Forms.Form
#Region "Codice generato da Progettazione Windows Form "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents IdentazioneHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHTML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuHelpHtml As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Picture4 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents File1OLD As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Friend WithEvents Frame2 As System.Windows.Forms.GroupBox
    Friend WithEvents _Option1_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _Option1_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _Option1_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _Option1_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _Option1_1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Option1 As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents SSTab1 As System.Windows.Forms.TabControl
    Friend WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Image1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Progress As AxComctlLib.AxProgressBar
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SnapOK))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuSeleziona = New System.Windows.Forms.ToolStripMenuItem
        Me.IdentazioneHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHTML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuend = New System.Windows.Forms.ToolStripMenuItem
        Me.MnuHelpHtml = New System.Windows.Forms.ToolStripMenuItem
        Me.Picture4 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.File1OLD = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me._Option1_0 = New System.Windows.Forms.RadioButton
        Me._Option1_4 = New System.Windows.Forms.RadioButton
        Me._Option1_3 = New System.Windows.Forms.RadioButton
        Me._Option1_2 = New System.Windows.Forms.RadioButton
        Me._Option1_1 = New System.Windows.Forms.RadioButton
        Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.SSTab1 = New System.Windows.Forms.TabControl
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.TestNumeri = New System.Windows.Forms.CheckBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.File1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Drive1 = New Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
        Me.Dir1 = New Microsoft.VisualBasic.Compatibility.VB6.DirListBox
        Me.File1Leggi = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.ProgressBar1 = New AxComctlLib.AxProgressBar
        Me.Label10 = New System.Windows.Forms.Label
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Image1 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Progress = New AxComctlLib.AxProgressBar
        Me.MainMenu1.SuspendLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Yellow
        Me.Button3.Location = New System.Drawing.Point(772, 301)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(33, 32)
        Me.Button3.TabIndex = 37
        Me.Button3.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button3, "Cancello file selezionati ...")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Red
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.Yellow
        Me.Button5.Location = New System.Drawing.Point(619, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(33, 32)
        Me.Button5.TabIndex = 38
        Me.Button5.Text = "X"
        Me.ToolTip1.SetToolTip(Me.Button5, "Cancello file selezionati ...")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(351, 309)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(82, 20)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "(16) TAG"
        Me.ToolTip1.SetToolTip(Me.Label23, "Commenti")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(351, 272)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 20)
        Me.Label22.TabIndex = 28
        Me.Label22.Text = "(15) TAG"
        Me.ToolTip1.SetToolTip(Me.Label22, "Commenti")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(351, 228)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(93, 20)
        Me.Label21.TabIndex = 26
        Me.Label21.Text = "(14) HTML"
        Me.ToolTip1.SetToolTip(Me.Label21, "Commenti")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(351, 187)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(93, 20)
        Me.Label20.TabIndex = 24
        Me.Label20.Text = "(13) HTML"
        Me.ToolTip1.SetToolTip(Me.Label20, "Commenti")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(351, 144)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(133, 20)
        Me.Label19.TabIndex = 22
        Me.Label19.Text = "(12) ""<!--""  ""-->"""
        Me.ToolTip1.SetToolTip(Me.Label19, "Commenti")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(350, 102)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(141, 20)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "(11)  ""<td"" ""</td"""
        Me.ToolTip1.SetToolTip(Me.Label18, "Commenti")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(351, 64)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 20)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "(10)  ""<tr"" ""</tr"""
        Me.ToolTip1.SetToolTip(Me.Label17, "Commenti")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(57, 393)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 20)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "(9) Else   "
        Me.ToolTip1.SetToolTip(Me.Label16, "Commenti")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(57, 350)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "(8) ElseIf    "
        Me.ToolTip1.SetToolTip(Me.Label15, "Commenti")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(57, 309)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(68, 20)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "(7) If    "
        Me.ToolTip1.SetToolTip(Me.Label14, "Commenti")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(57, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(103, 20)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "(6) End if    "
        Me.ToolTip1.SetToolTip(Me.Label13, "Commenti")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(57, 228)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(138, 20)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "(5) "" /* ""   "" */ ""   "
        Me.ToolTip1.SetToolTip(Me.Label12, "Commenti")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(57, 187)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(80, 20)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "(4)"" // ""   "
        Me.ToolTip1.SetToolTip(Me.Label11, "Commenti")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(57, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 20)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "(3) ""<!--""    "
        Me.ToolTip1.SetToolTip(Me.Label9, "Commenti")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(56, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 20)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "(2) "" ' ""     "
        Me.ToolTip1.SetToolTip(Me.Label8, "Commenti")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSeleziona, Me.IdentazioneHTMLToolStripMenuItem, Me.mnuHTML, Me.mnuend, Me.MnuHelpHtml})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(10, 3, 0, 3)
        Me.MainMenu1.Size = New System.Drawing.Size(1173, 27)
        Me.MainMenu1.TabIndex = 19
        '
        'mnuSeleziona
        '
        Me.mnuSeleziona.Name = "mnuSeleziona"
        Me.mnuSeleziona.Size = New System.Drawing.Size(119, 21)
        Me.mnuSeleziona.Text = "Seleziona tutto"
        '
        'IdentazioneHTMLToolStripMenuItem
        '
        Me.IdentazioneHTMLToolStripMenuItem.Name = "IdentazioneHTMLToolStripMenuItem"
        Me.IdentazioneHTMLToolStripMenuItem.Size = New System.Drawing.Size(139, 21)
        Me.IdentazioneHTMLToolStripMenuItem.Text = "Identazione HTML"
        Me.IdentazioneHTMLToolStripMenuItem.Visible = False
        '
        'mnuHTML
        '
        Me.mnuHTML.Name = "mnuHTML"
        Me.mnuHTML.Size = New System.Drawing.Size(158, 21)
        Me.mnuHTML.Text = "Documentazione HTML"
        '
        'mnuend
        '
        Me.mnuend.Name = "mnuend"
        Me.mnuend.Size = New System.Drawing.Size(62, 21)
        Me.mnuend.Text = "Uscita"
        '
        'MnuHelpHtml
        '
        Me.MnuHelpHtml.Name = "MnuHelpHtml"
        Me.MnuHelpHtml.Size = New System.Drawing.Size(27, 21)
        Me.MnuHelpHtml.Text = "?"
        Me.MnuHelpHtml.Visible = False
        '
        'Picture4
        '
        Me.Picture4.BackColor = System.Drawing.SystemColors.Window
        Me.Picture4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Picture4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture4.Image = CType(resources.GetObject("Picture4.Image"), System.Drawing.Image)
        Me.Picture4.Location = New System.Drawing.Point(20, 62)
        Me.Picture4.Margin = New System.Windows.Forms.Padding(5)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Picture4.Size = New System.Drawing.Size(183, 633)
        Me.Picture4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture4.TabIndex = 9
        Me.Picture4.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 50
        '
        'File1OLD
        '
        Me.File1OLD.BackColor = System.Drawing.SystemColors.Window
        Me.File1OLD.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1OLD.Font = New System.Drawing.Font("Comic Sans MS", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1OLD.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1OLD.FormattingEnabled = True
        Me.File1OLD.Location = New System.Drawing.Point(227, 271)
        Me.File1OLD.Margin = New System.Windows.Forms.Padding(5)
        Me.File1OLD.Name = "File1OLD"
        Me.File1OLD.Pattern = "*.frm"
        Me.File1OLD.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.File1OLD.Size = New System.Drawing.Size(352, 80)
        Me.File1OLD.TabIndex = 0
        Me.File1OLD.Visible = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame2.Controls.Add(Me._Option1_0)
        Me.Frame2.Controls.Add(Me._Option1_4)
        Me.Frame2.Controls.Add(Me._Option1_3)
        Me.Frame2.Controls.Add(Me._Option1_2)
        Me.Frame2.Controls.Add(Me._Option1_1)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(227, 446)
        Me.Frame2.Margin = New System.Windows.Forms.Padding(5)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(325, 60)
        Me.Frame2.TabIndex = 10
        Me.Frame2.TabStop = False
        Me.Frame2.Visible = False
        '
        '_Option1_0
        '
        Me._Option1_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_0.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
        Me._Option1_0.Location = New System.Drawing.Point(393, 18)
        Me._Option1_0.Margin = New System.Windows.Forms.Padding(5)
        Me._Option1_0.Name = "_Option1_0"
        Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_0.Size = New System.Drawing.Size(102, 32)
        Me._Option1_0.TabIndex = 16
        Me._Option1_0.TabStop = True
        Me._Option1_0.Text = "*.Bas"
        Me._Option1_0.UseVisualStyleBackColor = False
        '
        '_Option1_4
        '
        Me._Option1_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_4.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_4, CType(4, Short))
        Me._Option1_4.Location = New System.Drawing.Point(297, 18)
        Me._Option1_4.Margin = New System.Windows.Forms.Padding(5)
        Me._Option1_4.Name = "_Option1_4"
        Me._Option1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_4.Size = New System.Drawing.Size(85, 32)
        Me._Option1_4.TabIndex = 14
        Me._Option1_4.TabStop = True
        Me._Option1_4.Text = "*.Dsr"
        Me._Option1_4.UseVisualStyleBackColor = False
        '
        '_Option1_3
        '
        Me._Option1_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_3.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_3, CType(3, Short))
        Me._Option1_3.Location = New System.Drawing.Point(200, 18)
        Me._Option1_3.Margin = New System.Windows.Forms.Padding(5)
        Me._Option1_3.Name = "_Option1_3"
        Me._Option1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_3.Size = New System.Drawing.Size(92, 32)
        Me._Option1_3.TabIndex = 13
        Me._Option1_3.TabStop = True
        Me._Option1_3.Text = "*.Dob"
        Me._Option1_3.UseVisualStyleBackColor = False
        '
        '_Option1_2
        '
        Me._Option1_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_2.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_2, CType(2, Short))
        Me._Option1_2.Location = New System.Drawing.Point(110, 18)
        Me._Option1_2.Margin = New System.Windows.Forms.Padding(5)
        Me._Option1_2.Name = "_Option1_2"
        Me._Option1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_2.Size = New System.Drawing.Size(92, 32)
        Me._Option1_2.TabIndex = 12
        Me._Option1_2.TabStop = True
        Me._Option1_2.Text = "*.Cls"
        Me._Option1_2.UseVisualStyleBackColor = False
        '
        '_Option1_1
        '
        Me._Option1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._Option1_1.Checked = True
        Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Option1_1.ForeColor = System.Drawing.Color.Yellow
        Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
        Me._Option1_1.Location = New System.Drawing.Point(13, 18)
        Me._Option1_1.Margin = New System.Windows.Forms.Padding(5)
        Me._Option1_1.Name = "_Option1_1"
        Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Option1_1.Size = New System.Drawing.Size(92, 32)
        Me._Option1_1.TabIndex = 11
        Me._Option1_1.TabStop = True
        Me._Option1_1.Text = "*.Frm"
        Me._Option1_1.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(213, 62)
        Me.SSTab1.Margin = New System.Windows.Forms.Padding(5)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(949, 651)
        Me.SSTab1.TabIndex = 20
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me.TestNumeri)
        Me._SSTab1_TabPage0.Controls.Add(Me.CheckBox7)
        Me._SSTab1_TabPage0.Controls.Add(Me.CheckBox6)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label4)
        Me._SSTab1_TabPage0.Controls.Add(Me.Button3)
        Me._SSTab1_TabPage0.Controls.Add(Me.CheckBox1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Button2)
        Me._SSTab1_TabPage0.Controls.Add(Me.File1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me._SSTab1_TabPage0.Controls.Add(Me.Drive1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Dir1)
        Me._SSTab1_TabPage0.Controls.Add(Me.File1Leggi)
        Me._SSTab1_TabPage0.Controls.Add(Me.ProgressBar1)
        Me._SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Margin = New System.Windows.Forms.Padding(5)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(941, 625)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Identazione Progetto"
        '
        'TestNumeri
        '
        Me.TestNumeri.AutoSize = True
        Me.TestNumeri.Location = New System.Drawing.Point(30, 582)
        Me.TestNumeri.Name = "TestNumeri"
        Me.TestNumeri.Size = New System.Drawing.Size(333, 24)
        Me.TestNumeri.TabIndex = 47
        Me.TestNumeri.Text = "Test Numerato (con TAG identificativi)"
        Me.TestNumeri.UseVisualStyleBackColor = True
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.BackColor = System.Drawing.Color.MediumBlue
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox7.Location = New System.Drawing.Point(801, 122)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(100, 33)
        Me.CheckBox7.TabIndex = 44
        Me.CheckBox7.Text = "*.ASP"
        Me.CheckBox7.UseVisualStyleBackColor = False
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.BackColor = System.Drawing.Color.MediumBlue
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.CheckBox6.Location = New System.Drawing.Point(801, 89)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(120, 33)
        Me.CheckBox6.TabIndex = 43
        Me.CheckBox6.Text = "*.HTML"
        Me.CheckBox6.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(766, 11)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(161, 26)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "File da visualizzare"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(30, 547)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(245, 24)
        Me.CheckBox1.TabIndex = 36
        Me.CheckBox1.Text = "Scrivi le righe vuote trovate"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button2.Location = New System.Drawing.Point(533, 582)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(237, 31)
        Me.Button2.TabIndex = 35
        Me.Button2.Text = "Identa File HTML/ASP"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.SystemColors.Window
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1.ItemHeight = 20
        Me.File1.Location = New System.Drawing.Point(413, 300)
        Me.File1.Margin = New System.Windows.Forms.Padding(5)
        Me.File1.Name = "File1"
        Me.File1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.File1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.File1.Size = New System.Drawing.Size(362, 264)
        Me.File1.Sorted = True
        Me.File1.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(17, 609)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(14, 20)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = " "
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(412, 11)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(358, 26)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Seleziona il progetto da IDENTARE"
        '
        'Drive1
        '
        Me.Drive1.BackColor = System.Drawing.SystemColors.Window
        Me.Drive1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Drive1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Drive1.FormattingEnabled = True
        Me.Drive1.Location = New System.Drawing.Point(33, 10)
        Me.Drive1.Margin = New System.Windows.Forms.Padding(5)
        Me.Drive1.Name = "Drive1"
        Me.Drive1.Size = New System.Drawing.Size(357, 27)
        Me.Drive1.TabIndex = 19
        '
        'Dir1
        '
        Me.Dir1.BackColor = System.Drawing.SystemColors.Window
        Me.Dir1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Dir1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dir1.FormattingEnabled = True
        Me.Dir1.IntegralHeight = False
        Me.Dir1.Location = New System.Drawing.Point(30, 47)
        Me.Dir1.Margin = New System.Windows.Forms.Padding(5)
        Me.Dir1.Name = "Dir1"
        Me.Dir1.Size = New System.Drawing.Size(357, 492)
        Me.Dir1.TabIndex = 20
        '
        'File1Leggi
        '
        Me.File1Leggi.BackColor = System.Drawing.SystemColors.Window
        Me.File1Leggi.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1Leggi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.File1Leggi.FormattingEnabled = True
        Me.File1Leggi.Location = New System.Drawing.Point(413, 48)
        Me.File1Leggi.Margin = New System.Windows.Forms.Padding(5)
        Me.File1Leggi.Name = "File1Leggi"
        Me.File1Leggi.Pattern = "*.vbp; *.asp;*.html;*.htm; *.vbproj; *.txt"
        Me.File1Leggi.Size = New System.Drawing.Size(362, 244)
        Me.File1Leggi.TabIndex = 22
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(413, 287)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(5)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.OcxState = CType(resources.GetObject("ProgressBar1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.ProgressBar1.Size = New System.Drawing.Size(362, 13)
        Me.ProgressBar1.TabIndex = 28
        Me.ProgressBar1.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.MediumBlue
        Me.Label10.Location = New System.Drawing.Point(783, 77)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(145, 93)
        Me.Label10.TabIndex = 46
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me._SSTab1_TabPage1.Controls.Add(Me.Panel1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Image1)
        Me._SSTab1_TabPage1.Controls.Add(Me.Label7)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Margin = New System.Windows.Forms.Padding(5)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(941, 625)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Parametri di stampa di Default"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.TextBox13)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Controls.Add(Me.TextBox17)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.TextBox16)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.TextBox15)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.TextBox14)
        Me.Panel1.Controls.Add(Me.Label21)
        Me.Panel1.Controls.Add(Me.Label20)
        Me.Panel1.Controls.Add(Me.TextBox12)
        Me.Panel1.Controls.Add(Me.Label19)
        Me.Panel1.Controls.Add(Me.TextBox11)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.TextBox10)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.TextBox9)
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.TextBox8)
        Me.Panel1.Controls.Add(Me.Label15)
        Me.Panel1.Controls.Add(Me.TextBox7)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.TextBox6)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.TextBox5)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Location = New System.Drawing.Point(120, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(655, 500)
        Me.Panel1.TabIndex = 33
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(97, 438)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(188, 35)
        Me.Button6.TabIndex = 39
        Me.Button6.Text = "Ripristina Default"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(513, 184)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(37, 26)
        Me.TextBox13.TabIndex = 35
        Me.TextBox13.Tag = "10"
        Me.TextBox13.Text = "10"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.MediumBlue
        Me.Button1.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.Location = New System.Drawing.Point(398, 438)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(182, 35)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "Salva Default"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(516, 347)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(34, 26)
        Me.TextBox17.TabIndex = 33
        Me.TextBox17.Tag = "10"
        Me.TextBox17.Text = "10"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(351, 350)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(82, 20)
        Me.Label31.TabIndex = 32
        Me.Label31.Text = "(17) TAG"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(516, 306)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(34, 26)
        Me.TextBox16.TabIndex = 31
        Me.TextBox16.Tag = "10"
        Me.TextBox16.Text = "10"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(516, 269)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(34, 26)
        Me.TextBox15.TabIndex = 29
        Me.TextBox15.Tag = "15"
        Me.TextBox15.Text = "15"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(516, 225)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(34, 26)
        Me.TextBox14.TabIndex = 27
        Me.TextBox14.Tag = "18"
        Me.TextBox14.Text = "18"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(516, 141)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(34, 26)
        Me.TextBox12.TabIndex = 23
        Me.TextBox12.Tag = "1"
        Me.TextBox12.Text = "1"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(515, 99)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(34, 26)
        Me.TextBox11.TabIndex = 21
        Me.TextBox11.Tag = "16"
        Me.TextBox11.Text = "16"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(516, 61)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(34, 26)
        Me.TextBox10.TabIndex = 19
        Me.TextBox10.Tag = "12"
        Me.TextBox10.Text = "12"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(234, 387)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(34, 26)
        Me.TextBox9.TabIndex = 17
        Me.TextBox9.Tag = "5"
        Me.TextBox9.Text = "5"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(234, 347)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(34, 26)
        Me.TextBox8.TabIndex = 15
        Me.TextBox8.Tag = "5"
        Me.TextBox8.Text = "5"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(234, 306)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(34, 26)
        Me.TextBox7.TabIndex = 13
        Me.TextBox7.Tag = "15"
        Me.TextBox7.Text = "15"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(234, 269)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(34, 26)
        Me.TextBox6.TabIndex = 11
        Me.TextBox6.Tag = "15"
        Me.TextBox6.Text = "15"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(234, 225)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(34, 26)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.Tag = "1"
        Me.TextBox5.Text = "1"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(234, 184)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(34, 26)
        Me.TextBox4.TabIndex = 7
        Me.TextBox4.Tag = "1"
        Me.TextBox4.Text = "1"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(234, 141)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(34, 26)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.Tag = "11"
        Me.TextBox3.Text = "11"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(233, 99)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(34, 26)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.Tag = "1"
        Me.TextBox2.Text = "1"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(234, 61)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(34, 26)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Tag = "10"
        Me.TextBox1.Text = "10"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 20)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "(1) ""<%"" "
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Blue
        Me.Label24.ForeColor = System.Drawing.SystemColors.Control
        Me.Label24.Location = New System.Drawing.Point(3, 15)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(647, 25)
        Me.Label24.TabIndex = 40
        Me.Label24.Text = "Parametri di stampa Codici"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(822, 500)
        Me.Image1.Margin = New System.Windows.Forms.Padding(5)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(114, 111)
        Me.Image1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Image1.TabIndex = 31
        Me.Image1.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(615, 590)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(142, 32)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "By Mario Rossi"
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(213, 719)
        Me.Progress.Margin = New System.Windows.Forms.Padding(5)
        Me.Progress.Name = "Progress"
        Me.Progress.OcxState = CType(resources.GetObject("Progress.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Progress.Size = New System.Drawing.Size(942, 16)
        Me.Progress.TabIndex = 23
        Me.Progress.Visible = False
        '
        'SnapOK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1173, 766)
        Me.Controls.Add(Me.Progress)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.File1OLD)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(61, 70)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SnapOK"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Snap!  Identa il codice di Visual Basic  - utente@mail.example"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._SSTab1_TabPage0.PerformLayout()
        CType(Me.ProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
