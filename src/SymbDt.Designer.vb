<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SymbDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'This form is an MDI child.
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Sepid42 As System.Windows.Forms.TextBox
    Public WithEvents Sepid43 As System.Windows.Forms.TextBox
    Public WithEvents Sepid44 As System.Windows.Forms.TextBox
    Public WithEvents Stype14 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid39 As System.Windows.Forms.TextBox
    Public WithEvents Sepid40 As System.Windows.Forms.TextBox
    Public WithEvents Sepid41 As System.Windows.Forms.TextBox
    Public WithEvents Stype13 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid36 As System.Windows.Forms.TextBox
    Public WithEvents Sepid37 As System.Windows.Forms.TextBox
    Public WithEvents Sepid38 As System.Windows.Forms.TextBox
    Public WithEvents Stype12 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid33 As System.Windows.Forms.TextBox
    Public WithEvents Sepid34 As System.Windows.Forms.TextBox
    Public WithEvents Sepid35 As System.Windows.Forms.TextBox
    Public WithEvents Stype11 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid30 As System.Windows.Forms.TextBox
    Public WithEvents Sepid31 As System.Windows.Forms.TextBox
    Public WithEvents Sepid32 As System.Windows.Forms.TextBox
    Public WithEvents Stype10 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid2 As System.Windows.Forms.TextBox
    Public WithEvents Sepid1 As System.Windows.Forms.TextBox
    Public WithEvents Sepid0 As System.Windows.Forms.TextBox
    Public WithEvents Stype0 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid3 As System.Windows.Forms.TextBox
    Public WithEvents Sepid4 As System.Windows.Forms.TextBox
    Public WithEvents Sepid5 As System.Windows.Forms.TextBox
    Public WithEvents Stype1 As System.Windows.Forms.ComboBox
    Public WithEvents Stype2 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid8 As System.Windows.Forms.TextBox
    Public WithEvents Sepid7 As System.Windows.Forms.TextBox
    Public WithEvents Sepid6 As System.Windows.Forms.TextBox
    Public WithEvents Stype3 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid11 As System.Windows.Forms.TextBox
    Public WithEvents Sepid10 As System.Windows.Forms.TextBox
    Public WithEvents Sepid9 As System.Windows.Forms.TextBox
    Public WithEvents Stype4 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid14 As System.Windows.Forms.TextBox
    Public WithEvents Sepid13 As System.Windows.Forms.TextBox
    Public WithEvents Sepid12 As System.Windows.Forms.TextBox
    Public WithEvents Stype5 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid17 As System.Windows.Forms.TextBox
    Public WithEvents Sepid16 As System.Windows.Forms.TextBox
    Public WithEvents Sepid15 As System.Windows.Forms.TextBox
    Public WithEvents Stype6 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid20 As System.Windows.Forms.TextBox
    Public WithEvents Sepid19 As System.Windows.Forms.TextBox
    Public WithEvents Sepid18 As System.Windows.Forms.TextBox
    Public WithEvents Stype7 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid23 As System.Windows.Forms.TextBox
    Public WithEvents Sepid22 As System.Windows.Forms.TextBox
    Public WithEvents Sepid21 As System.Windows.Forms.TextBox
    Public WithEvents Stype8 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid26 As System.Windows.Forms.TextBox
    Public WithEvents Sepid25 As System.Windows.Forms.TextBox
    Public WithEvents Sepid24 As System.Windows.Forms.TextBox
    Public WithEvents Stype9 As System.Windows.Forms.ComboBox
    Public WithEvents Sepid29 As System.Windows.Forms.TextBox
    Public WithEvents Sepid28 As System.Windows.Forms.TextBox
    Public WithEvents Sepid27 As System.Windows.Forms.TextBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Vscr As System.Windows.Forms.VScrollBar
    Public WithEvents Smon As System.Windows.Forms.TextBox
    Public WithEvents Setos As System.Windows.Forms.TextBox
    Public WithEvents Sper As System.Windows.Forms.TextBox
    Public WithEvents Spin As System.Windows.Forms.TextBox
    Public WithEvents Scode As System.Windows.Forms.TextBox
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Sepid As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Stype As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SymbDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.Sepid42 = New System.Windows.Forms.TextBox()
        Me.Sepid43 = New System.Windows.Forms.TextBox()
        Me.Sepid44 = New System.Windows.Forms.TextBox()
        Me.Stype14 = New System.Windows.Forms.ComboBox()
        Me.Sepid39 = New System.Windows.Forms.TextBox()
        Me.Sepid40 = New System.Windows.Forms.TextBox()
        Me.Sepid41 = New System.Windows.Forms.TextBox()
        Me.Stype13 = New System.Windows.Forms.ComboBox()
        Me.Sepid36 = New System.Windows.Forms.TextBox()
        Me.Sepid37 = New System.Windows.Forms.TextBox()
        Me.Sepid38 = New System.Windows.Forms.TextBox()
        Me.Stype12 = New System.Windows.Forms.ComboBox()
        Me.Sepid33 = New System.Windows.Forms.TextBox()
        Me.Sepid34 = New System.Windows.Forms.TextBox()
        Me.Sepid35 = New System.Windows.Forms.TextBox()
        Me.Stype11 = New System.Windows.Forms.ComboBox()
        Me.Sepid30 = New System.Windows.Forms.TextBox()
        Me.Sepid31 = New System.Windows.Forms.TextBox()
        Me.Sepid32 = New System.Windows.Forms.TextBox()
        Me.Stype10 = New System.Windows.Forms.ComboBox()
        Me.Sepid2 = New System.Windows.Forms.TextBox()
        Me.Sepid1 = New System.Windows.Forms.TextBox()
        Me.Sepid0 = New System.Windows.Forms.TextBox()
        Me.Stype0 = New System.Windows.Forms.ComboBox()
        Me.Sepid3 = New System.Windows.Forms.TextBox()
        Me.Sepid4 = New System.Windows.Forms.TextBox()
        Me.Sepid5 = New System.Windows.Forms.TextBox()
        Me.Stype1 = New System.Windows.Forms.ComboBox()
        Me.Stype2 = New System.Windows.Forms.ComboBox()
        Me.Sepid8 = New System.Windows.Forms.TextBox()
        Me.Sepid7 = New System.Windows.Forms.TextBox()
        Me.Sepid6 = New System.Windows.Forms.TextBox()
        Me.Stype3 = New System.Windows.Forms.ComboBox()
        Me.Sepid11 = New System.Windows.Forms.TextBox()
        Me.Sepid10 = New System.Windows.Forms.TextBox()
        Me.Sepid9 = New System.Windows.Forms.TextBox()
        Me.Stype4 = New System.Windows.Forms.ComboBox()
        Me.Sepid14 = New System.Windows.Forms.TextBox()
        Me.Sepid13 = New System.Windows.Forms.TextBox()
        Me.Sepid12 = New System.Windows.Forms.TextBox()
        Me.Stype5 = New System.Windows.Forms.ComboBox()
        Me.Sepid17 = New System.Windows.Forms.TextBox()
        Me.Sepid16 = New System.Windows.Forms.TextBox()
        Me.Sepid15 = New System.Windows.Forms.TextBox()
        Me.Stype6 = New System.Windows.Forms.ComboBox()
        Me.Sepid20 = New System.Windows.Forms.TextBox()
        Me.Sepid19 = New System.Windows.Forms.TextBox()
        Me.Sepid18 = New System.Windows.Forms.TextBox()
        Me.Stype7 = New System.Windows.Forms.ComboBox()
        Me.Sepid23 = New System.Windows.Forms.TextBox()
        Me.Sepid22 = New System.Windows.Forms.TextBox()
        Me.Sepid21 = New System.Windows.Forms.TextBox()
        Me.Stype8 = New System.Windows.Forms.ComboBox()
        Me.Sepid26 = New System.Windows.Forms.TextBox()
        Me.Sepid25 = New System.Windows.Forms.TextBox()
        Me.Sepid24 = New System.Windows.Forms.TextBox()
        Me.Stype9 = New System.Windows.Forms.ComboBox()
        Me.Sepid29 = New System.Windows.Forms.TextBox()
        Me.Sepid28 = New System.Windows.Forms.TextBox()
        Me.Sepid27 = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Vscr = New System.Windows.Forms.VScrollBar()
        Me.Smon = New System.Windows.Forms.TextBox()
        Me.Setos = New System.Windows.Forms.TextBox()
        Me.Sper = New System.Windows.Forms.TextBox()
        Me.Spin = New System.Windows.Forms.TextBox()
        Me.Scode = New System.Windows.Forms.TextBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Sepid = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Stype = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sepid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 422)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 65
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας σύμβασης) ή Μεταβολή (καταχώριση υπάρχουσας σύμβασης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(693, 423)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 72
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Sepid42
        '
        Me.Sepid42.AcceptsReturn = True
        Me.Sepid42.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid42.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid42, CType(42, Short))
        Me.Sepid42.Location = New System.Drawing.Point(3, 403)
        Me.Sepid42.MaxLength = 13
        Me.Sepid42.Name = "Sepid42"
        Me.Sepid42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid42.Size = New System.Drawing.Size(129, 15)
        Me.Sepid42.TabIndex = 61
        '
        'Sepid43
        '
        Me.Sepid43.AcceptsReturn = True
        Me.Sepid43.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid43.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid43.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid43, CType(43, Short))
        Me.Sepid43.Location = New System.Drawing.Point(135, 403)
        Me.Sepid43.MaxLength = 13
        Me.Sepid43.Name = "Sepid43"
        Me.Sepid43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid43.Size = New System.Drawing.Size(129, 15)
        Me.Sepid43.TabIndex = 62
        '
        'Sepid44
        '
        Me.Sepid44.AcceptsReturn = True
        Me.Sepid44.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid44.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid44, CType(44, Short))
        Me.Sepid44.Location = New System.Drawing.Point(267, 403)
        Me.Sepid44.MaxLength = 13
        Me.Sepid44.Name = "Sepid44"
        Me.Sepid44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid44.Size = New System.Drawing.Size(129, 15)
        Me.Sepid44.TabIndex = 63
        '
        'Stype14
        '
        Me.Stype14.BackColor = System.Drawing.SystemColors.Window
        Me.Stype14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype14, CType(14, Short))
        Me.Stype14.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype14.Location = New System.Drawing.Point(399, 400)
        Me.Stype14.Name = "Stype14"
        Me.Stype14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype14.Size = New System.Drawing.Size(298, 24)
        Me.Stype14.TabIndex = 64
        '
        'Sepid39
        '
        Me.Sepid39.AcceptsReturn = True
        Me.Sepid39.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid39, CType(39, Short))
        Me.Sepid39.Location = New System.Drawing.Point(3, 379)
        Me.Sepid39.MaxLength = 13
        Me.Sepid39.Name = "Sepid39"
        Me.Sepid39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid39.Size = New System.Drawing.Size(129, 15)
        Me.Sepid39.TabIndex = 57
        '
        'Sepid40
        '
        Me.Sepid40.AcceptsReturn = True
        Me.Sepid40.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid40.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid40, CType(40, Short))
        Me.Sepid40.Location = New System.Drawing.Point(135, 379)
        Me.Sepid40.MaxLength = 13
        Me.Sepid40.Name = "Sepid40"
        Me.Sepid40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid40.Size = New System.Drawing.Size(129, 15)
        Me.Sepid40.TabIndex = 58
        '
        'Sepid41
        '
        Me.Sepid41.AcceptsReturn = True
        Me.Sepid41.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid41.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid41, CType(41, Short))
        Me.Sepid41.Location = New System.Drawing.Point(267, 379)
        Me.Sepid41.MaxLength = 13
        Me.Sepid41.Name = "Sepid41"
        Me.Sepid41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid41.Size = New System.Drawing.Size(129, 15)
        Me.Sepid41.TabIndex = 59
        '
        'Stype13
        '
        Me.Stype13.BackColor = System.Drawing.SystemColors.Window
        Me.Stype13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype13, CType(13, Short))
        Me.Stype13.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype13.Location = New System.Drawing.Point(399, 376)
        Me.Stype13.Name = "Stype13"
        Me.Stype13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype13.Size = New System.Drawing.Size(298, 24)
        Me.Stype13.TabIndex = 60
        '
        'Sepid36
        '
        Me.Sepid36.AcceptsReturn = True
        Me.Sepid36.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid36, CType(36, Short))
        Me.Sepid36.Location = New System.Drawing.Point(3, 355)
        Me.Sepid36.MaxLength = 13
        Me.Sepid36.Name = "Sepid36"
        Me.Sepid36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid36.Size = New System.Drawing.Size(129, 15)
        Me.Sepid36.TabIndex = 53
        '
        'Sepid37
        '
        Me.Sepid37.AcceptsReturn = True
        Me.Sepid37.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid37, CType(37, Short))
        Me.Sepid37.Location = New System.Drawing.Point(135, 355)
        Me.Sepid37.MaxLength = 13
        Me.Sepid37.Name = "Sepid37"
        Me.Sepid37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid37.Size = New System.Drawing.Size(129, 15)
        Me.Sepid37.TabIndex = 54
        '
        'Sepid38
        '
        Me.Sepid38.AcceptsReturn = True
        Me.Sepid38.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid38, CType(38, Short))
        Me.Sepid38.Location = New System.Drawing.Point(267, 355)
        Me.Sepid38.MaxLength = 13
        Me.Sepid38.Name = "Sepid38"
        Me.Sepid38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid38.Size = New System.Drawing.Size(129, 15)
        Me.Sepid38.TabIndex = 55
        '
        'Stype12
        '
        Me.Stype12.BackColor = System.Drawing.SystemColors.Window
        Me.Stype12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype12, CType(12, Short))
        Me.Stype12.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype12.Location = New System.Drawing.Point(399, 352)
        Me.Stype12.Name = "Stype12"
        Me.Stype12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype12.Size = New System.Drawing.Size(298, 24)
        Me.Stype12.TabIndex = 56
        '
        'Sepid33
        '
        Me.Sepid33.AcceptsReturn = True
        Me.Sepid33.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid33.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid33, CType(33, Short))
        Me.Sepid33.Location = New System.Drawing.Point(3, 331)
        Me.Sepid33.MaxLength = 13
        Me.Sepid33.Name = "Sepid33"
        Me.Sepid33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid33.Size = New System.Drawing.Size(129, 15)
        Me.Sepid33.TabIndex = 49
        '
        'Sepid34
        '
        Me.Sepid34.AcceptsReturn = True
        Me.Sepid34.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid34.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid34, CType(34, Short))
        Me.Sepid34.Location = New System.Drawing.Point(135, 331)
        Me.Sepid34.MaxLength = 13
        Me.Sepid34.Name = "Sepid34"
        Me.Sepid34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid34.Size = New System.Drawing.Size(129, 15)
        Me.Sepid34.TabIndex = 50
        '
        'Sepid35
        '
        Me.Sepid35.AcceptsReturn = True
        Me.Sepid35.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid35.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid35, CType(35, Short))
        Me.Sepid35.Location = New System.Drawing.Point(267, 331)
        Me.Sepid35.MaxLength = 13
        Me.Sepid35.Name = "Sepid35"
        Me.Sepid35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid35.Size = New System.Drawing.Size(129, 15)
        Me.Sepid35.TabIndex = 51
        '
        'Stype11
        '
        Me.Stype11.BackColor = System.Drawing.SystemColors.Window
        Me.Stype11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype11, CType(11, Short))
        Me.Stype11.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype11.Location = New System.Drawing.Point(399, 328)
        Me.Stype11.Name = "Stype11"
        Me.Stype11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype11.Size = New System.Drawing.Size(298, 24)
        Me.Stype11.TabIndex = 52
        '
        'Sepid30
        '
        Me.Sepid30.AcceptsReturn = True
        Me.Sepid30.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid30, CType(30, Short))
        Me.Sepid30.Location = New System.Drawing.Point(3, 307)
        Me.Sepid30.MaxLength = 13
        Me.Sepid30.Name = "Sepid30"
        Me.Sepid30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid30.Size = New System.Drawing.Size(129, 15)
        Me.Sepid30.TabIndex = 45
        '
        'Sepid31
        '
        Me.Sepid31.AcceptsReturn = True
        Me.Sepid31.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid31.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid31, CType(31, Short))
        Me.Sepid31.Location = New System.Drawing.Point(135, 307)
        Me.Sepid31.MaxLength = 13
        Me.Sepid31.Name = "Sepid31"
        Me.Sepid31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid31.Size = New System.Drawing.Size(129, 15)
        Me.Sepid31.TabIndex = 46
        '
        'Sepid32
        '
        Me.Sepid32.AcceptsReturn = True
        Me.Sepid32.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid32.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid32, CType(32, Short))
        Me.Sepid32.Location = New System.Drawing.Point(267, 307)
        Me.Sepid32.MaxLength = 13
        Me.Sepid32.Name = "Sepid32"
        Me.Sepid32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid32.Size = New System.Drawing.Size(129, 15)
        Me.Sepid32.TabIndex = 47
        '
        'Stype10
        '
        Me.Stype10.BackColor = System.Drawing.SystemColors.Window
        Me.Stype10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype10, CType(10, Short))
        Me.Stype10.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype10.Location = New System.Drawing.Point(399, 304)
        Me.Stype10.Name = "Stype10"
        Me.Stype10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype10.Size = New System.Drawing.Size(298, 24)
        Me.Stype10.TabIndex = 48
        '
        'Sepid2
        '
        Me.Sepid2.AcceptsReturn = True
        Me.Sepid2.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid2, CType(2, Short))
        Me.Sepid2.Location = New System.Drawing.Point(267, 67)
        Me.Sepid2.MaxLength = 13
        Me.Sepid2.Name = "Sepid2"
        Me.Sepid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid2.Size = New System.Drawing.Size(129, 15)
        Me.Sepid2.TabIndex = 7
        '
        'Sepid1
        '
        Me.Sepid1.AcceptsReturn = True
        Me.Sepid1.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid1, CType(1, Short))
        Me.Sepid1.Location = New System.Drawing.Point(135, 67)
        Me.Sepid1.MaxLength = 13
        Me.Sepid1.Name = "Sepid1"
        Me.Sepid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid1.Size = New System.Drawing.Size(129, 15)
        Me.Sepid1.TabIndex = 6
        '
        'Sepid0
        '
        Me.Sepid0.AcceptsReturn = True
        Me.Sepid0.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid0, CType(0, Short))
        Me.Sepid0.Location = New System.Drawing.Point(3, 67)
        Me.Sepid0.MaxLength = 13
        Me.Sepid0.Name = "Sepid0"
        Me.Sepid0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid0.Size = New System.Drawing.Size(129, 15)
        Me.Sepid0.TabIndex = 5
        '
        'Stype0
        '
        Me.Stype0.BackColor = System.Drawing.SystemColors.Window
        Me.Stype0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype0, CType(0, Short))
        Me.Stype0.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype0.Location = New System.Drawing.Point(399, 64)
        Me.Stype0.Name = "Stype0"
        Me.Stype0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype0.Size = New System.Drawing.Size(298, 24)
        Me.Stype0.TabIndex = 8
        '
        'Sepid3
        '
        Me.Sepid3.AcceptsReturn = True
        Me.Sepid3.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid3, CType(3, Short))
        Me.Sepid3.Location = New System.Drawing.Point(3, 91)
        Me.Sepid3.MaxLength = 13
        Me.Sepid3.Name = "Sepid3"
        Me.Sepid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid3.Size = New System.Drawing.Size(129, 15)
        Me.Sepid3.TabIndex = 9
        '
        'Sepid4
        '
        Me.Sepid4.AcceptsReturn = True
        Me.Sepid4.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid4, CType(4, Short))
        Me.Sepid4.Location = New System.Drawing.Point(135, 91)
        Me.Sepid4.MaxLength = 13
        Me.Sepid4.Name = "Sepid4"
        Me.Sepid4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid4.Size = New System.Drawing.Size(129, 15)
        Me.Sepid4.TabIndex = 10
        '
        'Sepid5
        '
        Me.Sepid5.AcceptsReturn = True
        Me.Sepid5.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid5, CType(5, Short))
        Me.Sepid5.Location = New System.Drawing.Point(267, 91)
        Me.Sepid5.MaxLength = 13
        Me.Sepid5.Name = "Sepid5"
        Me.Sepid5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid5.Size = New System.Drawing.Size(129, 15)
        Me.Sepid5.TabIndex = 11
        '
        'Stype1
        '
        Me.Stype1.BackColor = System.Drawing.SystemColors.Window
        Me.Stype1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype1, CType(1, Short))
        Me.Stype1.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype1.Location = New System.Drawing.Point(399, 88)
        Me.Stype1.Name = "Stype1"
        Me.Stype1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype1.Size = New System.Drawing.Size(298, 24)
        Me.Stype1.TabIndex = 12
        '
        'Stype2
        '
        Me.Stype2.BackColor = System.Drawing.SystemColors.Window
        Me.Stype2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype2, CType(2, Short))
        Me.Stype2.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype2.Location = New System.Drawing.Point(399, 112)
        Me.Stype2.Name = "Stype2"
        Me.Stype2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype2.Size = New System.Drawing.Size(298, 24)
        Me.Stype2.TabIndex = 16
        '
        'Sepid8
        '
        Me.Sepid8.AcceptsReturn = True
        Me.Sepid8.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid8, CType(8, Short))
        Me.Sepid8.Location = New System.Drawing.Point(267, 115)
        Me.Sepid8.MaxLength = 13
        Me.Sepid8.Name = "Sepid8"
        Me.Sepid8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid8.Size = New System.Drawing.Size(129, 15)
        Me.Sepid8.TabIndex = 15
        '
        'Sepid7
        '
        Me.Sepid7.AcceptsReturn = True
        Me.Sepid7.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid7, CType(7, Short))
        Me.Sepid7.Location = New System.Drawing.Point(135, 115)
        Me.Sepid7.MaxLength = 13
        Me.Sepid7.Name = "Sepid7"
        Me.Sepid7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid7.Size = New System.Drawing.Size(129, 15)
        Me.Sepid7.TabIndex = 14
        '
        'Sepid6
        '
        Me.Sepid6.AcceptsReturn = True
        Me.Sepid6.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid6, CType(6, Short))
        Me.Sepid6.Location = New System.Drawing.Point(3, 115)
        Me.Sepid6.MaxLength = 13
        Me.Sepid6.Name = "Sepid6"
        Me.Sepid6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid6.Size = New System.Drawing.Size(129, 15)
        Me.Sepid6.TabIndex = 13
        '
        'Stype3
        '
        Me.Stype3.BackColor = System.Drawing.SystemColors.Window
        Me.Stype3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype3, CType(3, Short))
        Me.Stype3.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype3.Location = New System.Drawing.Point(399, 136)
        Me.Stype3.Name = "Stype3"
        Me.Stype3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype3.Size = New System.Drawing.Size(298, 24)
        Me.Stype3.TabIndex = 20
        '
        'Sepid11
        '
        Me.Sepid11.AcceptsReturn = True
        Me.Sepid11.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid11, CType(11, Short))
        Me.Sepid11.Location = New System.Drawing.Point(267, 139)
        Me.Sepid11.MaxLength = 13
        Me.Sepid11.Name = "Sepid11"
        Me.Sepid11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid11.Size = New System.Drawing.Size(129, 15)
        Me.Sepid11.TabIndex = 19
        '
        'Sepid10
        '
        Me.Sepid10.AcceptsReturn = True
        Me.Sepid10.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid10, CType(10, Short))
        Me.Sepid10.Location = New System.Drawing.Point(135, 139)
        Me.Sepid10.MaxLength = 13
        Me.Sepid10.Name = "Sepid10"
        Me.Sepid10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid10.Size = New System.Drawing.Size(129, 15)
        Me.Sepid10.TabIndex = 18
        '
        'Sepid9
        '
        Me.Sepid9.AcceptsReturn = True
        Me.Sepid9.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid9, CType(9, Short))
        Me.Sepid9.Location = New System.Drawing.Point(3, 139)
        Me.Sepid9.MaxLength = 13
        Me.Sepid9.Name = "Sepid9"
        Me.Sepid9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid9.Size = New System.Drawing.Size(129, 15)
        Me.Sepid9.TabIndex = 17
        '
        'Stype4
        '
        Me.Stype4.BackColor = System.Drawing.SystemColors.Window
        Me.Stype4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype4, CType(4, Short))
        Me.Stype4.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype4.Location = New System.Drawing.Point(399, 160)
        Me.Stype4.Name = "Stype4"
        Me.Stype4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype4.Size = New System.Drawing.Size(298, 24)
        Me.Stype4.TabIndex = 24
        '
        'Sepid14
        '
        Me.Sepid14.AcceptsReturn = True
        Me.Sepid14.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid14, CType(14, Short))
        Me.Sepid14.Location = New System.Drawing.Point(267, 163)
        Me.Sepid14.MaxLength = 13
        Me.Sepid14.Name = "Sepid14"
        Me.Sepid14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid14.Size = New System.Drawing.Size(129, 15)
        Me.Sepid14.TabIndex = 23
        '
        'Sepid13
        '
        Me.Sepid13.AcceptsReturn = True
        Me.Sepid13.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid13, CType(13, Short))
        Me.Sepid13.Location = New System.Drawing.Point(135, 163)
        Me.Sepid13.MaxLength = 13
        Me.Sepid13.Name = "Sepid13"
        Me.Sepid13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid13.Size = New System.Drawing.Size(129, 15)
        Me.Sepid13.TabIndex = 22
        '
        'Sepid12
        '
        Me.Sepid12.AcceptsReturn = True
        Me.Sepid12.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid12, CType(12, Short))
        Me.Sepid12.Location = New System.Drawing.Point(3, 163)
        Me.Sepid12.MaxLength = 13
        Me.Sepid12.Name = "Sepid12"
        Me.Sepid12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid12.Size = New System.Drawing.Size(129, 15)
        Me.Sepid12.TabIndex = 21
        '
        'Stype5
        '
        Me.Stype5.BackColor = System.Drawing.SystemColors.Window
        Me.Stype5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype5, CType(5, Short))
        Me.Stype5.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype5.Location = New System.Drawing.Point(399, 184)
        Me.Stype5.Name = "Stype5"
        Me.Stype5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype5.Size = New System.Drawing.Size(298, 24)
        Me.Stype5.TabIndex = 28
        '
        'Sepid17
        '
        Me.Sepid17.AcceptsReturn = True
        Me.Sepid17.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid17, CType(17, Short))
        Me.Sepid17.Location = New System.Drawing.Point(267, 187)
        Me.Sepid17.MaxLength = 13
        Me.Sepid17.Name = "Sepid17"
        Me.Sepid17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid17.Size = New System.Drawing.Size(129, 15)
        Me.Sepid17.TabIndex = 27
        '
        'Sepid16
        '
        Me.Sepid16.AcceptsReturn = True
        Me.Sepid16.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid16, CType(16, Short))
        Me.Sepid16.Location = New System.Drawing.Point(135, 187)
        Me.Sepid16.MaxLength = 13
        Me.Sepid16.Name = "Sepid16"
        Me.Sepid16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid16.Size = New System.Drawing.Size(129, 15)
        Me.Sepid16.TabIndex = 26
        '
        'Sepid15
        '
        Me.Sepid15.AcceptsReturn = True
        Me.Sepid15.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid15, CType(15, Short))
        Me.Sepid15.Location = New System.Drawing.Point(3, 187)
        Me.Sepid15.MaxLength = 13
        Me.Sepid15.Name = "Sepid15"
        Me.Sepid15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid15.Size = New System.Drawing.Size(129, 15)
        Me.Sepid15.TabIndex = 25
        '
        'Stype6
        '
        Me.Stype6.BackColor = System.Drawing.SystemColors.Window
        Me.Stype6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype6, CType(6, Short))
        Me.Stype6.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype6.Location = New System.Drawing.Point(399, 208)
        Me.Stype6.Name = "Stype6"
        Me.Stype6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype6.Size = New System.Drawing.Size(298, 24)
        Me.Stype6.TabIndex = 32
        '
        'Sepid20
        '
        Me.Sepid20.AcceptsReturn = True
        Me.Sepid20.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid20, CType(20, Short))
        Me.Sepid20.Location = New System.Drawing.Point(267, 211)
        Me.Sepid20.MaxLength = 13
        Me.Sepid20.Name = "Sepid20"
        Me.Sepid20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid20.Size = New System.Drawing.Size(129, 15)
        Me.Sepid20.TabIndex = 31
        '
        'Sepid19
        '
        Me.Sepid19.AcceptsReturn = True
        Me.Sepid19.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid19, CType(19, Short))
        Me.Sepid19.Location = New System.Drawing.Point(135, 211)
        Me.Sepid19.MaxLength = 13
        Me.Sepid19.Name = "Sepid19"
        Me.Sepid19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid19.Size = New System.Drawing.Size(129, 15)
        Me.Sepid19.TabIndex = 30
        '
        'Sepid18
        '
        Me.Sepid18.AcceptsReturn = True
        Me.Sepid18.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid18, CType(18, Short))
        Me.Sepid18.Location = New System.Drawing.Point(3, 211)
        Me.Sepid18.MaxLength = 13
        Me.Sepid18.Name = "Sepid18"
        Me.Sepid18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid18.Size = New System.Drawing.Size(129, 15)
        Me.Sepid18.TabIndex = 29
        '
        'Stype7
        '
        Me.Stype7.BackColor = System.Drawing.SystemColors.Window
        Me.Stype7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype7, CType(7, Short))
        Me.Stype7.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype7.Location = New System.Drawing.Point(399, 232)
        Me.Stype7.Name = "Stype7"
        Me.Stype7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype7.Size = New System.Drawing.Size(298, 24)
        Me.Stype7.TabIndex = 36
        '
        'Sepid23
        '
        Me.Sepid23.AcceptsReturn = True
        Me.Sepid23.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid23, CType(23, Short))
        Me.Sepid23.Location = New System.Drawing.Point(267, 235)
        Me.Sepid23.MaxLength = 13
        Me.Sepid23.Name = "Sepid23"
        Me.Sepid23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid23.Size = New System.Drawing.Size(129, 15)
        Me.Sepid23.TabIndex = 35
        '
        'Sepid22
        '
        Me.Sepid22.AcceptsReturn = True
        Me.Sepid22.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid22, CType(22, Short))
        Me.Sepid22.Location = New System.Drawing.Point(135, 235)
        Me.Sepid22.MaxLength = 13
        Me.Sepid22.Name = "Sepid22"
        Me.Sepid22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid22.Size = New System.Drawing.Size(129, 15)
        Me.Sepid22.TabIndex = 34
        '
        'Sepid21
        '
        Me.Sepid21.AcceptsReturn = True
        Me.Sepid21.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid21, CType(21, Short))
        Me.Sepid21.Location = New System.Drawing.Point(3, 235)
        Me.Sepid21.MaxLength = 13
        Me.Sepid21.Name = "Sepid21"
        Me.Sepid21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid21.Size = New System.Drawing.Size(129, 15)
        Me.Sepid21.TabIndex = 33
        '
        'Stype8
        '
        Me.Stype8.BackColor = System.Drawing.SystemColors.Window
        Me.Stype8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype8, CType(8, Short))
        Me.Stype8.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype8.Location = New System.Drawing.Point(399, 256)
        Me.Stype8.Name = "Stype8"
        Me.Stype8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype8.Size = New System.Drawing.Size(298, 24)
        Me.Stype8.TabIndex = 40
        '
        'Sepid26
        '
        Me.Sepid26.AcceptsReturn = True
        Me.Sepid26.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid26, CType(26, Short))
        Me.Sepid26.Location = New System.Drawing.Point(267, 259)
        Me.Sepid26.MaxLength = 13
        Me.Sepid26.Name = "Sepid26"
        Me.Sepid26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid26.Size = New System.Drawing.Size(129, 15)
        Me.Sepid26.TabIndex = 39
        '
        'Sepid25
        '
        Me.Sepid25.AcceptsReturn = True
        Me.Sepid25.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid25, CType(25, Short))
        Me.Sepid25.Location = New System.Drawing.Point(135, 259)
        Me.Sepid25.MaxLength = 13
        Me.Sepid25.Name = "Sepid25"
        Me.Sepid25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid25.Size = New System.Drawing.Size(129, 15)
        Me.Sepid25.TabIndex = 38
        '
        'Sepid24
        '
        Me.Sepid24.AcceptsReturn = True
        Me.Sepid24.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid24, CType(24, Short))
        Me.Sepid24.Location = New System.Drawing.Point(3, 259)
        Me.Sepid24.MaxLength = 13
        Me.Sepid24.Name = "Sepid24"
        Me.Sepid24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid24.Size = New System.Drawing.Size(129, 15)
        Me.Sepid24.TabIndex = 37
        '
        'Stype9
        '
        Me.Stype9.BackColor = System.Drawing.SystemColors.Window
        Me.Stype9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Stype9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Stype9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Stype.SetIndex(Me.Stype9, CType(9, Short))
        Me.Stype9.Items.AddRange(New Object() {"Δραχμικό", "Δραχμικό (ανευ εισφροών)", "Σταθερό", "Ποσοστιαίο", "Ποσοστιαίο (αρνητικό)", "Ποσοστιαίο (σύνολο αποδοχών)", "Ποσοστιαίο (ετη στον ίδιο εργοδότη)", "Μισθολογικό Κλιμάκιο"})
        Me.Stype9.Location = New System.Drawing.Point(399, 280)
        Me.Stype9.Name = "Stype9"
        Me.Stype9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Stype9.Size = New System.Drawing.Size(298, 24)
        Me.Stype9.TabIndex = 44
        '
        'Sepid29
        '
        Me.Sepid29.AcceptsReturn = True
        Me.Sepid29.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid29, CType(29, Short))
        Me.Sepid29.Location = New System.Drawing.Point(267, 283)
        Me.Sepid29.MaxLength = 13
        Me.Sepid29.Name = "Sepid29"
        Me.Sepid29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid29.Size = New System.Drawing.Size(129, 15)
        Me.Sepid29.TabIndex = 43
        '
        'Sepid28
        '
        Me.Sepid28.AcceptsReturn = True
        Me.Sepid28.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid28, CType(28, Short))
        Me.Sepid28.Location = New System.Drawing.Point(135, 283)
        Me.Sepid28.MaxLength = 13
        Me.Sepid28.Name = "Sepid28"
        Me.Sepid28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid28.Size = New System.Drawing.Size(129, 15)
        Me.Sepid28.TabIndex = 42
        '
        'Sepid27
        '
        Me.Sepid27.AcceptsReturn = True
        Me.Sepid27.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid27, CType(27, Short))
        Me.Sepid27.Location = New System.Drawing.Point(3, 283)
        Me.Sepid27.MaxLength = 13
        Me.Sepid27.Name = "Sepid27"
        Me.Sepid27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid27.Size = New System.Drawing.Size(129, 15)
        Me.Sepid27.TabIndex = 41
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 422)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 66
        Me.ExitBut.Text = "Εξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Vscr
        '
        Me.Vscr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vscr.LargeChange = 15
        Me.Vscr.Location = New System.Drawing.Point(702, 64)
        Me.Vscr.Maximum = 29
        Me.Vscr.Name = "Vscr"
        Me.Vscr.Size = New System.Drawing.Size(16, 358)
        Me.Vscr.TabIndex = 71
        '
        'Smon
        '
        Me.Smon.AcceptsReturn = True
        Me.Smon.BackColor = System.Drawing.SystemColors.Window
        Me.Smon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Smon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Smon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Smon.Location = New System.Drawing.Point(400, 4)
        Me.Smon.MaxLength = 2
        Me.Smon.Name = "Smon"
        Me.Smon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Smon.Size = New System.Drawing.Size(20, 15)
        Me.Smon.TabIndex = 3
        '
        'Setos
        '
        Me.Setos.AcceptsReturn = True
        Me.Setos.BackColor = System.Drawing.SystemColors.Window
        Me.Setos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Setos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Setos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Setos.Location = New System.Drawing.Point(354, 4)
        Me.Setos.MaxLength = 4
        Me.Setos.Name = "Setos"
        Me.Setos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Setos.Size = New System.Drawing.Size(40, 15)
        Me.Setos.TabIndex = 2
        '
        'Sper
        '
        Me.Sper.AcceptsReturn = True
        Me.Sper.BackColor = System.Drawing.SystemColors.Window
        Me.Sper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sper.Location = New System.Drawing.Point(96, 25)
        Me.Sper.MaxLength = 70
        Me.Sper.Name = "Sper"
        Me.Sper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sper.Size = New System.Drawing.Size(619, 15)
        Me.Sper.TabIndex = 4
        '
        'Spin
        '
        Me.Spin.AcceptsReturn = True
        Me.Spin.BackColor = System.Drawing.SystemColors.Window
        Me.Spin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Spin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Spin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Spin.Location = New System.Drawing.Point(225, 4)
        Me.Spin.MaxLength = 2
        Me.Spin.Name = "Spin"
        Me.Spin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Spin.Size = New System.Drawing.Size(20, 15)
        Me.Spin.TabIndex = 1
        '
        'Scode
        '
        Me.Scode.AcceptsReturn = True
        Me.Scode.BackColor = System.Drawing.SystemColors.Window
        Me.Scode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Scode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Scode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Scode.Location = New System.Drawing.Point(96, 4)
        Me.Scode.MaxLength = 4
        Me.Scode.Name = "Scode"
        Me.Scode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Scode.Size = New System.Drawing.Size(40, 15)
        Me.Scode.TabIndex = 0
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(6, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(397, 18)
        Me.Lbl4.TabIndex = 72
        Me.Lbl4.Text = "Επιδόματα σύμβασης / Τρόπος υπολογισμού"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(252, 4)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(97, 18)
        Me.Lbl3.TabIndex = 70
        Me.Lbl3.Text = "Έτος/Μήνας:*"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 25)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(90, 18)
        Me.Lbl2.TabIndex = 69
        Me.Lbl2.Text = "Περιγραφή:*"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(144, 4)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(76, 18)
        Me.Lbl1.TabIndex = 68
        Me.Lbl1.Text = "Πίνακας:*"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(88, 18)
        Me.Lbl0.TabIndex = 67
        Me.Lbl0.Text = "Σύμβαση:  *"
        '
        'SymbDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(720, 445)
        Me.Controls.Add(Me.Sepid42)
        Me.Controls.Add(Me.Sepid43)
        Me.Controls.Add(Me.Sepid44)
        Me.Controls.Add(Me.Stype14)
        Me.Controls.Add(Me.Sepid39)
        Me.Controls.Add(Me.Sepid40)
        Me.Controls.Add(Me.Sepid41)
        Me.Controls.Add(Me.Stype13)
        Me.Controls.Add(Me.Sepid36)
        Me.Controls.Add(Me.Sepid37)
        Me.Controls.Add(Me.Sepid38)
        Me.Controls.Add(Me.Stype12)
        Me.Controls.Add(Me.Sepid33)
        Me.Controls.Add(Me.Sepid34)
        Me.Controls.Add(Me.Sepid35)
        Me.Controls.Add(Me.Stype11)
        Me.Controls.Add(Me.Sepid30)
        Me.Controls.Add(Me.Sepid31)
        Me.Controls.Add(Me.Sepid32)
        Me.Controls.Add(Me.Stype10)
        Me.Controls.Add(Me.Sepid2)
        Me.Controls.Add(Me.Sepid1)
        Me.Controls.Add(Me.Sepid0)
        Me.Controls.Add(Me.Stype0)
        Me.Controls.Add(Me.Sepid3)
        Me.Controls.Add(Me.Sepid4)
        Me.Controls.Add(Me.Sepid5)
        Me.Controls.Add(Me.Stype1)
        Me.Controls.Add(Me.Stype2)
        Me.Controls.Add(Me.Sepid8)
        Me.Controls.Add(Me.Sepid7)
        Me.Controls.Add(Me.Sepid6)
        Me.Controls.Add(Me.Stype3)
        Me.Controls.Add(Me.Sepid11)
        Me.Controls.Add(Me.Sepid10)
        Me.Controls.Add(Me.Sepid9)
        Me.Controls.Add(Me.Stype4)
        Me.Controls.Add(Me.Sepid14)
        Me.Controls.Add(Me.Sepid13)
        Me.Controls.Add(Me.Sepid12)
        Me.Controls.Add(Me.Stype5)
        Me.Controls.Add(Me.Sepid17)
        Me.Controls.Add(Me.Sepid16)
        Me.Controls.Add(Me.Sepid15)
        Me.Controls.Add(Me.Stype6)
        Me.Controls.Add(Me.Sepid20)
        Me.Controls.Add(Me.Sepid19)
        Me.Controls.Add(Me.Sepid18)
        Me.Controls.Add(Me.Stype7)
        Me.Controls.Add(Me.Sepid23)
        Me.Controls.Add(Me.Sepid22)
        Me.Controls.Add(Me.Sepid21)
        Me.Controls.Add(Me.Stype8)
        Me.Controls.Add(Me.Sepid26)
        Me.Controls.Add(Me.Sepid25)
        Me.Controls.Add(Me.Sepid24)
        Me.Controls.Add(Me.Stype9)
        Me.Controls.Add(Me.Sepid29)
        Me.Controls.Add(Me.Sepid28)
        Me.Controls.Add(Me.Sepid27)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Vscr)
        Me.Controls.Add(Me.Smon)
        Me.Controls.Add(Me.Setos)
        Me.Controls.Add(Me.Sper)
        Me.Controls.Add(Me.Spin)
        Me.Controls.Add(Me.Scode)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "SymbDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sepid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
