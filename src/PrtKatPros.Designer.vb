<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtKatPros
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'This form is an MDI child.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents MetApod As System.Windows.Forms.CheckBox
    Public WithEvents Cal2 As System.Windows.Forms.PictureBox
    Public WithEvents HmPros2 As System.Windows.Forms.TextBox
    Public WithEvents SymplPin1 As System.Windows.Forms.CheckBox
    Public WithEvents WrtOrar As System.Windows.Forms.CheckBox
    Public WithEvents SymplPin0 As System.Windows.Forms.CheckBox
    Public WithEvents PrtErgo As System.Windows.Forms.CheckBox
    Public WithEvents PaperA3 As System.Windows.Forms.CheckBox
    Public WithEvents PrtFoto As System.Windows.Forms.CheckBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Epilbut As System.Windows.Forms.Button
    Public WithEvents PrtApod As System.Windows.Forms.CheckBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Parat1 As System.Windows.Forms.TextBox
    Public WithEvents Parat0 As System.Windows.Forms.TextBox
    Public WithEvents HmPros1 As System.Windows.Forms.TextBox
    Public WithEvents HmPros0 As System.Windows.Forms.TextBox
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Ycode0 As System.Windows.Forms.TextBox
    Public WithEvents Ycode1 As System.Windows.Forms.TextBox
    Public WithEvents Ycode2 As System.Windows.Forms.TextBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Warn As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Cepon1 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Eepon1 As System.Windows.Forms.Label
    Public WithEvents Eepon0 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Cepon0 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Yaddr0 As System.Windows.Forms.Label
    Public WithEvents Yaddr1 As System.Windows.Forms.Label
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents HmPros As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Parat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents SymplPin As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtKatPros))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button()
        Me.MetApod = New System.Windows.Forms.CheckBox()
        Me.Cal2 = New System.Windows.Forms.PictureBox()
        Me.HmPros2 = New System.Windows.Forms.TextBox()
        Me.SymplPin1 = New System.Windows.Forms.CheckBox()
        Me.WrtOrar = New System.Windows.Forms.CheckBox()
        Me.SymplPin0 = New System.Windows.Forms.CheckBox()
        Me.PrtErgo = New System.Windows.Forms.CheckBox()
        Me.PaperA3 = New System.Windows.Forms.CheckBox()
        Me.PrtFoto = New System.Windows.Forms.CheckBox()
        Me.Ccode2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ccode1 = New System.Windows.Forms.TextBox()
        Me.PrtApod = New System.Windows.Forms.CheckBox()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.Parat1 = New System.Windows.Forms.TextBox()
        Me.Parat0 = New System.Windows.Forms.TextBox()
        Me.HmPros1 = New System.Windows.Forms.TextBox()
        Me.HmPros0 = New System.Windows.Forms.TextBox()
        Me.Ecode2 = New System.Windows.Forms.TextBox()
        Me.Ecode1 = New System.Windows.Forms.TextBox()
        Me.Ecode0 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode0 = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.Ycode0 = New System.Windows.Forms.TextBox()
        Me.Ycode1 = New System.Windows.Forms.TextBox()
        Me.Ycode2 = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Warn = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Cepon1 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Eepon1 = New System.Windows.Forms.Label()
        Me.Eepon0 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Cepon0 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Yaddr0 = New System.Windows.Forms.Label()
        Me.Yaddr1 = New System.Windows.Forms.Label()
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.HmPros = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Parat = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SymplPin = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrtYpeyth = New System.Windows.Forms.CheckBox()
        Me.PinEid = New System.Windows.Forms.ComboBox()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.FreeOrar = New System.Windows.Forms.CheckBox()
        Me.MetDik = New System.Windows.Forms.CheckBox()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SymplPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(3, 342)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 23
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'MetApod
        '
        Me.MetApod.BackColor = System.Drawing.SystemColors.Control
        Me.MetApod.Checked = True
        Me.MetApod.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MetApod.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetApod.Enabled = False
        Me.MetApod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetApod.Location = New System.Drawing.Point(3, 324)
        Me.MetApod.Name = "MetApod"
        Me.MetApod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MetApod.Size = New System.Drawing.Size(165, 18)
        Me.MetApod.TabIndex = 20
        Me.MetApod.Text = "Μεταφορά Αποδοχών"
        Me.MetApod.UseVisualStyleBackColor = False
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(571, 84)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(24, 24)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 51
        Me.Cal2.TabStop = False
        '
        'HmPros2
        '
        Me.HmPros2.AcceptsReturn = True
        Me.HmPros2.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros2, CType(2, Short))
        Me.HmPros2.Location = New System.Drawing.Point(468, 87)
        Me.HmPros2.MaxLength = 10
        Me.HmPros2.Name = "HmPros2"
        Me.HmPros2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros2.Size = New System.Drawing.Size(99, 15)
        Me.HmPros2.TabIndex = 3
        '
        'SymplPin1
        '
        Me.SymplPin1.BackColor = System.Drawing.SystemColors.Control
        Me.SymplPin1.Cursor = System.Windows.Forms.Cursors.Default
        Me.SymplPin1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SymplPin.SetIndex(Me.SymplPin1, CType(1, Short))
        Me.SymplPin1.Location = New System.Drawing.Point(410, 324)
        Me.SymplPin1.Name = "SymplPin1"
        Me.SymplPin1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SymplPin1.Size = New System.Drawing.Size(259, 18)
        Me.SymplPin1.TabIndex = 22
        Me.SymplPin1.Text = "Συμπλ/κός τροποπ/σης αποδοχών"
        Me.SymplPin1.UseVisualStyleBackColor = False
        '
        'WrtOrar
        '
        Me.WrtOrar.BackColor = System.Drawing.SystemColors.Control
        Me.WrtOrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.WrtOrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WrtOrar.Location = New System.Drawing.Point(171, 345)
        Me.WrtOrar.Name = "WrtOrar"
        Me.WrtOrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WrtOrar.Size = New System.Drawing.Size(496, 18)
        Me.WrtOrar.TabIndex = 24
        Me.WrtOrar.Text = "Εγγραφή ωραρίου εργαζομένου στην ηλεκτρονική αποστολή"
        Me.WrtOrar.UseVisualStyleBackColor = False
        '
        'SymplPin0
        '
        Me.SymplPin0.BackColor = System.Drawing.SystemColors.Control
        Me.SymplPin0.Cursor = System.Windows.Forms.Cursors.Default
        Me.SymplPin0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SymplPin.SetIndex(Me.SymplPin0, CType(0, Short))
        Me.SymplPin0.Location = New System.Drawing.Point(171, 324)
        Me.SymplPin0.Name = "SymplPin0"
        Me.SymplPin0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SymplPin0.Size = New System.Drawing.Size(245, 18)
        Me.SymplPin0.TabIndex = 21
        Me.SymplPin0.Text = "Συμπλ/κός τροποπ/ης ωραρίου"
        Me.SymplPin0.UseVisualStyleBackColor = False
        '
        'PrtErgo
        '
        Me.PrtErgo.BackColor = System.Drawing.SystemColors.Control
        Me.PrtErgo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtErgo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtErgo.Location = New System.Drawing.Point(441, 150)
        Me.PrtErgo.Name = "PrtErgo"
        Me.PrtErgo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtErgo.Size = New System.Drawing.Size(226, 18)
        Me.PrtErgo.TabIndex = 8
        Me.PrtErgo.Text = "Εκτύπωση Εργοδότη"
        Me.PrtErgo.UseVisualStyleBackColor = False
        '
        'PaperA3
        '
        Me.PaperA3.BackColor = System.Drawing.SystemColors.Control
        Me.PaperA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaperA3.Enabled = False
        Me.PaperA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperA3.Location = New System.Drawing.Point(303, 213)
        Me.PaperA3.Name = "PaperA3"
        Me.PaperA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaperA3.Size = New System.Drawing.Size(99, 18)
        Me.PaperA3.TabIndex = 12
        Me.PaperA3.Text = "Χαρτί Α3"
        Me.PaperA3.UseVisualStyleBackColor = False
        '
        'PrtFoto
        '
        Me.PrtFoto.BackColor = System.Drawing.SystemColors.Control
        Me.PrtFoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtFoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtFoto.Location = New System.Drawing.Point(441, 213)
        Me.PrtFoto.Name = "PrtFoto"
        Me.PrtFoto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtFoto.Size = New System.Drawing.Size(227, 18)
        Me.PrtFoto.TabIndex = 13
        Me.PrtFoto.Text = "Φωτογραφική Εκτύπωση "
        Me.PrtFoto.UseVisualStyleBackColor = False
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(174, 87)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 66)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 42
        Me.Find1.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
        Me.Ccode1.Location = New System.Drawing.Point(174, 66)
        Me.Ccode1.MaxLength = 10
        Me.Ccode1.Name = "Ccode1"
        Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode1.Size = New System.Drawing.Size(99, 15)
        Me.Ccode1.TabIndex = 1
        '
        'PrtApod
        '
        Me.PrtApod.BackColor = System.Drawing.SystemColors.Control
        Me.PrtApod.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtApod.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtApod.Location = New System.Drawing.Point(441, 234)
        Me.PrtApod.Name = "PrtApod"
        Me.PrtApod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtApod.Size = New System.Drawing.Size(226, 18)
        Me.PrtApod.TabIndex = 16
        Me.PrtApod.Text = "Εκτύπωση Αποδοχών"
        Me.PrtApod.UseVisualStyleBackColor = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(406, 230)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(24, 24)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 40
        Me.Cal1.TabStop = False
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(276, 230)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(24, 24)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 39
        Me.Cal0.TabStop = False
        '
        'Parat1
        '
        Me.Parat1.AcceptsReturn = True
        Me.Parat1.BackColor = System.Drawing.SystemColors.Window
        Me.Parat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat1, CType(1, Short))
        Me.Parat1.Location = New System.Drawing.Point(174, 276)
        Me.Parat1.MaxLength = 132
        Me.Parat1.Name = "Parat1"
        Me.Parat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat1.Size = New System.Drawing.Size(494, 15)
        Me.Parat1.TabIndex = 18
        '
        'Parat0
        '
        Me.Parat0.AcceptsReturn = True
        Me.Parat0.BackColor = System.Drawing.SystemColors.Window
        Me.Parat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat0, CType(0, Short))
        Me.Parat0.Location = New System.Drawing.Point(174, 255)
        Me.Parat0.MaxLength = 132
        Me.Parat0.Name = "Parat0"
        Me.Parat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat0.Size = New System.Drawing.Size(494, 15)
        Me.Parat0.TabIndex = 17
        '
        'HmPros1
        '
        Me.HmPros1.AcceptsReturn = True
        Me.HmPros1.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros1, CType(1, Short))
        Me.HmPros1.Location = New System.Drawing.Point(303, 234)
        Me.HmPros1.MaxLength = 10
        Me.HmPros1.Name = "HmPros1"
        Me.HmPros1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros1.Size = New System.Drawing.Size(99, 15)
        Me.HmPros1.TabIndex = 15
        '
        'HmPros0
        '
        Me.HmPros0.AcceptsReturn = True
        Me.HmPros0.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros0, CType(0, Short))
        Me.HmPros0.Location = New System.Drawing.Point(174, 234)
        Me.HmPros0.MaxLength = 10
        Me.HmPros0.Name = "HmPros0"
        Me.HmPros0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros0.Size = New System.Drawing.Size(99, 15)
        Me.HmPros0.TabIndex = 14
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(174, 213)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 11
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(174, 192)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 10
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(174, 171)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 9
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(155, 192)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 23
        Me.Find5.TabStop = False
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(155, 171)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 22
        Me.Find4.TabStop = False
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 21
        Me.Find0.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
        Me.Ccode0.Location = New System.Drawing.Point(174, 45)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 108)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 20
        Me.Find2.TabStop = False
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(155, 129)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 19
        Me.Find3.TabStop = False
        '
        'Ycode0
        '
        Me.Ycode0.AcceptsReturn = True
        Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
        Me.Ycode0.Location = New System.Drawing.Point(174, 108)
        Me.Ycode0.MaxLength = 4
        Me.Ycode0.Name = "Ycode0"
        Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode0.Size = New System.Drawing.Size(40, 15)
        Me.Ycode0.TabIndex = 4
        '
        'Ycode1
        '
        Me.Ycode1.AcceptsReturn = True
        Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
        Me.Ycode1.Location = New System.Drawing.Point(174, 129)
        Me.Ycode1.MaxLength = 4
        Me.Ycode1.Name = "Ycode1"
        Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode1.Size = New System.Drawing.Size(40, 15)
        Me.Ycode1.TabIndex = 5
        '
        'Ycode2
        '
        Me.Ycode2.AcceptsReturn = True
        Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
        Me.Ycode2.Location = New System.Drawing.Point(174, 150)
        Me.Ycode2.MaxLength = 4
        Me.Ycode2.Name = "Ycode2"
        Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode2.Size = New System.Drawing.Size(40, 15)
        Me.Ycode2.TabIndex = 6
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(671, 25)
        Me.Tools.TabIndex = 24
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Ηλεκτρονική Αποστολή"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(276, 87)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(186, 18)
        Me.Lbl1.TabIndex = 50
        Me.Lbl1.Text = "Ημερ.Τροποπ.Αποδοχών:"
        '
        'Warn
        '
        Me.Warn.BackColor = System.Drawing.SystemColors.Control
        Me.Warn.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Warn.Location = New System.Drawing.Point(3, 411)
        Me.Warn.Name = "Warn"
        Me.Warn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn.Size = New System.Drawing.Size(667, 52)
        Me.Warn.TabIndex = 49
        Me.Warn.Text = resources.GetString("Warn.Text")
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 66)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(149, 18)
        Me.Lbl11.TabIndex = 45
        Me.Lbl11.Text = "Έως Εταιρεία:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 87)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 44
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(276, 66)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 43
        Me.Cepon1.UseMnemonic = False
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 255)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 38
        Me.Lbl4.Text = "Παρατηρήσεις:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 234)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 37
        Me.Lbl3.Text = "Από/Έως Ημ.Προσλ:"
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(276, 192)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 36
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(276, 171)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 35
        Me.Eepon0.UseMnemonic = False
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 213)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(149, 18)
        Me.Lbl10.TabIndex = 34
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 192)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(149, 18)
        Me.Lbl7.TabIndex = 33
        Me.Lbl7.Text = "Έως Εργαζόμενο:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 171)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(149, 18)
        Me.Lbl5.TabIndex = 32
        Me.Lbl5.Text = "Από Εργαζόμενο:"
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(276, 45)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 31
        Me.Cepon0.UseMnemonic = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 30
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 108)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(149, 18)
        Me.Lbl6.TabIndex = 29
        Me.Lbl6.Text = "Από Υποκατάστημα:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 129)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(149, 18)
        Me.Lbl8.TabIndex = 28
        Me.Lbl8.Text = "Έως Υποκατάστημα:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 150)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(149, 18)
        Me.Lbl9.TabIndex = 27
        Me.Lbl9.Text = "Μάσκα:"
        '
        'Yaddr0
        '
        Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
        Me.Yaddr0.Location = New System.Drawing.Point(216, 108)
        Me.Yaddr0.Name = "Yaddr0"
        Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr0.TabIndex = 26
        Me.Yaddr0.UseMnemonic = False
        '
        'Yaddr1
        '
        Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
        Me.Yaddr1.Location = New System.Drawing.Point(216, 129)
        Me.Yaddr1.Name = "Yaddr1"
        Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr1.TabIndex = 25
        Me.Yaddr1.UseMnemonic = False
        '
        'PrtYpeyth
        '
        Me.PrtYpeyth.BackColor = System.Drawing.SystemColors.Control
        Me.PrtYpeyth.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtYpeyth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtYpeyth.Location = New System.Drawing.Point(220, 150)
        Me.PrtYpeyth.Name = "PrtYpeyth"
        Me.PrtYpeyth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtYpeyth.Size = New System.Drawing.Size(200, 18)
        Me.PrtYpeyth.TabIndex = 7
        Me.PrtYpeyth.Text = "Εκτύπωση Υπευθύνου"
        Me.PrtYpeyth.UseVisualStyleBackColor = False
        '
        'PinEid
        '
        Me.PinEid.BackColor = System.Drawing.SystemColors.Window
        Me.PinEid.Cursor = System.Windows.Forms.Cursors.Default
        Me.PinEid.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PinEid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PinEid.Items.AddRange(New Object() {"Επιλέξτε  Πίνακα", "E4   Πίνακας Προσωπικού ", "E4.1 Μισθωτοί εργαζόμενοι εξ' αποστάσεως", "E4.2 Μισθωτοί πρόσκαιρης τηλεργασίας", "E4.3 Μισθωτοί ως προσωπικό ασφαλούς λειτουργείας επιχείρησης", "E4.4 Μισθωτοί απασχολούμενοι σε επιχείρηση εντός του ομίλου"})
        Me.PinEid.Location = New System.Drawing.Point(174, 295)
        Me.PinEid.Name = "PinEid"
        Me.PinEid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PinEid.Size = New System.Drawing.Size(493, 24)
        Me.PinEid.TabIndex = 19
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl12.Location = New System.Drawing.Point(3, 295)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(149, 18)
        Me.Lbl12.TabIndex = 53
        Me.Lbl12.Text = "Είδος Πίνακα:"
        '
        'FreeOrar
        '
        Me.FreeOrar.BackColor = System.Drawing.SystemColors.Control
        Me.FreeOrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.FreeOrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FreeOrar.Location = New System.Drawing.Point(3, 390)
        Me.FreeOrar.Name = "FreeOrar"
        Me.FreeOrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FreeOrar.Size = New System.Drawing.Size(667, 18)
        Me.FreeOrar.TabIndex = 26
        Me.FreeOrar.Text = "Οι αποδοχές της τελευτ. κίνησης θα είναι ο μισθός των εργαζ. με ελεύθερο ωράριο."
        Me.FreeOrar.UseVisualStyleBackColor = False
        '
        'MetDik
        '
        Me.MetDik.BackColor = System.Drawing.SystemColors.Control
        Me.MetDik.Checked = True
        Me.MetDik.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MetDik.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetDik.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetDik.Location = New System.Drawing.Point(171, 368)
        Me.MetDik.Name = "MetDik"
        Me.MetDik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MetDik.Size = New System.Drawing.Size(496, 18)
        Me.MetDik.TabIndex = 25
        Me.MetDik.Text = "Μεταφορά Δικηγόρων στον Πίνακα Προσωπικού"
        Me.MetDik.UseVisualStyleBackColor = False
        '
        'PrtKatPros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 462)
        Me.Controls.Add(Me.MetDik)
        Me.Controls.Add(Me.FreeOrar)
        Me.Controls.Add(Me.PinEid)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.PrtYpeyth)
        Me.Controls.Add(Me.MetApod)
        Me.Controls.Add(Me.Cal2)
        Me.Controls.Add(Me.HmPros2)
        Me.Controls.Add(Me.SymplPin1)
        Me.Controls.Add(Me.WrtOrar)
        Me.Controls.Add(Me.SymplPin0)
        Me.Controls.Add(Me.PrtErgo)
        Me.Controls.Add(Me.PaperA3)
        Me.Controls.Add(Me.PrtFoto)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.PrtApod)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Parat1)
        Me.Controls.Add(Me.Parat0)
        Me.Controls.Add(Me.HmPros1)
        Me.Controls.Add(Me.HmPros0)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Find5)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Ycode0)
        Me.Controls.Add(Me.Ycode1)
        Me.Controls.Add(Me.Ycode2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Warn)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Yaddr0)
        Me.Controls.Add(Me.Yaddr1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtKatPros"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Πίνακας Προσωπικού"
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SymplPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents PrtYpeyth As System.Windows.Forms.CheckBox
    Public WithEvents PinEid As System.Windows.Forms.ComboBox
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents FreeOrar As System.Windows.Forms.CheckBox
    Public WithEvents MetDik As System.Windows.Forms.CheckBox
End Class
