<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtApd
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
        <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
                MyBase.New()
                'This call is required by the Windows Form Designer.
                InitializeComponent()
                Me.MdiParent = Main
                Main.Show
        End Sub
        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
        Public WithEvents CheckErg As System.Windows.Forms.Button
        Public WithEvents PrtFree As System.Windows.Forms.CheckBox
        Public WithEvents BurnIt As System.Windows.Forms.CheckBox
        Public WithEvents PrtAllEpid As System.Windows.Forms.CheckBox
        Public WithEvents DuplexPrt As System.Windows.Forms.CheckBox
        Public WithEvents Apods2 As System.Windows.Forms.TextBox
        Public WithEvents Apods1 As System.Windows.Forms.TextBox
        Public WithEvents Apods0 As System.Windows.Forms.TextBox
        Public WithEvents Find8 As System.Windows.Forms.PictureBox
        Public WithEvents Find7 As System.Windows.Forms.PictureBox
        Public WithEvents Find6 As System.Windows.Forms.PictureBox
        Public WithEvents Mon3 As System.Windows.Forms.TextBox
        Public WithEvents Mon2 As System.Windows.Forms.TextBox
        Public WithEvents Epilbut As System.Windows.Forms.Button
        Public WithEvents PrtAll As System.Windows.Forms.CheckBox
        Public WithEvents Eidos As System.Windows.Forms.ComboBox
        Public WithEvents Mon1 As System.Windows.Forms.TextBox
        Public WithEvents Ecode2 As System.Windows.Forms.TextBox
        Public WithEvents Ecode1 As System.Windows.Forms.TextBox
        Public WithEvents Ecode0 As System.Windows.Forms.TextBox
        Public WithEvents Find5 As System.Windows.Forms.PictureBox
        Public WithEvents Find4 As System.Windows.Forms.PictureBox
        Public WithEvents Find0 As System.Windows.Forms.PictureBox
        Public WithEvents Ccode As System.Windows.Forms.TextBox
        Public WithEvents Mon0 As System.Windows.Forms.TextBox
        Public WithEvents Etos As System.Windows.Forms.TextBox
        Public WithEvents Find2 As System.Windows.Forms.PictureBox
        Public WithEvents Find3 As System.Windows.Forms.PictureBox
        Public WithEvents Ycode0 As System.Windows.Forms.TextBox
        Public WithEvents Ycode1 As System.Windows.Forms.TextBox
        Public WithEvents Ycode2 As System.Windows.Forms.TextBox
        Public WithEvents ImgLst As System.Windows.Forms.ImageList
        Public WithEvents Tools As System.Windows.Forms.ToolStrip
        Public WithEvents Warn2 As System.Windows.Forms.Label
        Public WithEvents HlpImg As System.Windows.Forms.PictureBox
        Public WithEvents Warn1 As System.Windows.Forms.Label
        Public WithEvents Lbl8 As System.Windows.Forms.Label
        Public WithEvents Lbl7 As System.Windows.Forms.Label
        Public WithEvents Lbl5 As System.Windows.Forms.Label
        Public WithEvents Lbl15 As System.Windows.Forms.Label
        Public WithEvents Eepon1 As System.Windows.Forms.Label
        Public WithEvents Eepon0 As System.Windows.Forms.Label
        Public WithEvents Lbl14 As System.Windows.Forms.Label
        Public WithEvents Lbl13 As System.Windows.Forms.Label
        Public WithEvents Lbl12 As System.Windows.Forms.Label
        Public WithEvents Cepon As System.Windows.Forms.Label
        Public WithEvents Lbl0 As System.Windows.Forms.Label
        Public WithEvents Lbl6 As System.Windows.Forms.Label
        Public WithEvents Lbl9 As System.Windows.Forms.Label
        Public WithEvents Lbl10 As System.Windows.Forms.Label
        Public WithEvents Lbl11 As System.Windows.Forms.Label
        Public WithEvents Yaddr0 As System.Windows.Forms.Label
        Public WithEvents Yaddr1 As System.Windows.Forms.Label
        Public WithEvents Lbl3 As System.Windows.Forms.Label
        Public WithEvents Apods As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
        Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
        Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
        Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
        Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
        Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
        Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
        Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtApd))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckErg = New System.Windows.Forms.Button()
        Me.Epilbut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.PrtFree = New System.Windows.Forms.CheckBox()
        Me.BurnIt = New System.Windows.Forms.CheckBox()
        Me.PrtAllEpid = New System.Windows.Forms.CheckBox()
        Me.DuplexPrt = New System.Windows.Forms.CheckBox()
        Me.Apods2 = New System.Windows.Forms.TextBox()
        Me.Apods1 = New System.Windows.Forms.TextBox()
        Me.Apods0 = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.Mon3 = New System.Windows.Forms.TextBox()
        Me.Mon2 = New System.Windows.Forms.TextBox()
        Me.PrtAll = New System.Windows.Forms.CheckBox()
        Me.Eidos = New System.Windows.Forms.ComboBox()
        Me.Mon1 = New System.Windows.Forms.TextBox()
        Me.Ecode2 = New System.Windows.Forms.TextBox()
        Me.Ecode1 = New System.Windows.Forms.TextBox()
        Me.Ecode0 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Mon0 = New System.Windows.Forms.TextBox()
        Me.Etos = New System.Windows.Forms.TextBox()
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
        Me.Warn2 = New System.Windows.Forms.Label()
        Me.Warn1 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Eepon1 = New System.Windows.Forms.Label()
        Me.Eepon0 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Yaddr0 = New System.Windows.Forms.Label()
        Me.Yaddr1 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Apods = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrtEidSkop = New System.Windows.Forms.CheckBox()
        Me.PrtTeka = New System.Windows.Forms.CheckBox()
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Apods, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckErg
        '
        Me.CheckErg.BackColor = System.Drawing.SystemColors.Control
        Me.CheckErg.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckErg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckErg.Location = New System.Drawing.Point(604, 276)
        Me.CheckErg.Name = "CheckErg"
        Me.CheckErg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckErg.Size = New System.Drawing.Size(82, 22)
        Me.CheckErg.TabIndex = 22
        Me.CheckErg.Text = "Έλεγχος"
        Me.ToolTip1.SetToolTip(Me.CheckErg, "Ελεγχος αν ΟΛΟΙ οι ενεργοί εργαζόμενοι περιλαμβάνονται στην ΑΠΔ")
        Me.CheckErg.UseVisualStyleBackColor = False
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(605, 300)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 23
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(659, 66)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 58
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'PrtFree
        '
        Me.PrtFree.BackColor = System.Drawing.SystemColors.Control
        Me.PrtFree.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtFree.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtFree.Location = New System.Drawing.Point(464, 213)
        Me.PrtFree.Name = "PrtFree"
        Me.PrtFree.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtFree.Size = New System.Drawing.Size(223, 18)
        Me.PrtFree.TabIndex = 15
        Me.PrtFree.Text = "Ελευθερη επιλογή μηνών"
        Me.PrtFree.UseVisualStyleBackColor = False
        '
        'BurnIt
        '
        Me.BurnIt.BackColor = System.Drawing.SystemColors.Control
        Me.BurnIt.Cursor = System.Windows.Forms.Cursors.Default
        Me.BurnIt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BurnIt.Location = New System.Drawing.Point(293, 276)
        Me.BurnIt.Name = "BurnIt"
        Me.BurnIt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BurnIt.Size = New System.Drawing.Size(115, 18)
        Me.BurnIt.TabIndex = 19
        Me.BurnIt.Text = "Burn DVD"
        Me.BurnIt.UseVisualStyleBackColor = False
        '
        'PrtAllEpid
        '
        Me.PrtAllEpid.BackColor = System.Drawing.SystemColors.Control
        Me.PrtAllEpid.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtAllEpid.Enabled = False
        Me.PrtAllEpid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtAllEpid.Location = New System.Drawing.Point(293, 66)
        Me.PrtAllEpid.Name = "PrtAllEpid"
        Me.PrtAllEpid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtAllEpid.Size = New System.Drawing.Size(342, 18)
        Me.PrtAllEpid.TabIndex = 1
        Me.PrtAllEpid.Text = "Εκτύπωση των επιδοτούμενων εργαζομένων"
        Me.PrtAllEpid.UseVisualStyleBackColor = False
        '
        'DuplexPrt
        '
        Me.DuplexPrt.BackColor = System.Drawing.SystemColors.Control
        Me.DuplexPrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.DuplexPrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DuplexPrt.Location = New System.Drawing.Point(233, 213)
        Me.DuplexPrt.Name = "DuplexPrt"
        Me.DuplexPrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DuplexPrt.Size = New System.Drawing.Size(219, 18)
        Me.DuplexPrt.TabIndex = 14
        Me.DuplexPrt.Text = "Εκτύπωση διπλής όψης"
        Me.DuplexPrt.UseVisualStyleBackColor = False
        '
        'Apods2
        '
        Me.Apods2.AcceptsReturn = True
        Me.Apods2.BackColor = System.Drawing.SystemColors.Window
        Me.Apods2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apods2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apods2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apods.SetIndex(Me.Apods2, CType(2, Short))
        Me.Apods2.Location = New System.Drawing.Point(191, 150)
        Me.Apods2.MaxLength = 20
        Me.Apods2.Name = "Apods2"
        Me.Apods2.ReadOnly = True
        Me.Apods2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apods2.Size = New System.Drawing.Size(261, 15)
        Me.Apods2.TabIndex = 9
        '
        'Apods1
        '
        Me.Apods1.AcceptsReturn = True
        Me.Apods1.BackColor = System.Drawing.SystemColors.Window
        Me.Apods1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apods1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apods1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apods.SetIndex(Me.Apods1, CType(1, Short))
        Me.Apods1.Location = New System.Drawing.Point(191, 129)
        Me.Apods1.MaxLength = 20
        Me.Apods1.Name = "Apods1"
        Me.Apods1.ReadOnly = True
        Me.Apods1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apods1.Size = New System.Drawing.Size(261, 15)
        Me.Apods1.TabIndex = 8
        '
        'Apods0
        '
        Me.Apods0.AcceptsReturn = True
        Me.Apods0.BackColor = System.Drawing.SystemColors.Window
        Me.Apods0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apods0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apods0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apods.SetIndex(Me.Apods0, CType(0, Short))
        Me.Apods0.Location = New System.Drawing.Point(191, 108)
        Me.Apods0.MaxLength = 20
        Me.Apods0.Name = "Apods0"
        Me.Apods0.ReadOnly = True
        Me.Apods0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apods0.Size = New System.Drawing.Size(261, 15)
        Me.Apods0.TabIndex = 7
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(171, 151)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 54
        Me.Find8.TabStop = False
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(171, 130)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 53
        Me.Find7.TabStop = False
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(171, 109)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 52
        Me.Find6.TabStop = False
        '
        'Mon3
        '
        Me.Mon3.AcceptsReturn = True
        Me.Mon3.BackColor = System.Drawing.SystemColors.Window
        Me.Mon3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon3, CType(3, Short))
        Me.Mon3.Location = New System.Drawing.Point(491, 87)
        Me.Mon3.MaxLength = 2
        Me.Mon3.Name = "Mon3"
        Me.Mon3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon3.Size = New System.Drawing.Size(20, 15)
        Me.Mon3.TabIndex = 6
        Me.Mon3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mon2
        '
        Me.Mon2.AcceptsReturn = True
        Me.Mon2.BackColor = System.Drawing.SystemColors.Window
        Me.Mon2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon2, CType(2, Short))
        Me.Mon2.Location = New System.Drawing.Point(465, 87)
        Me.Mon2.MaxLength = 2
        Me.Mon2.Name = "Mon2"
        Me.Mon2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon2.Size = New System.Drawing.Size(20, 15)
        Me.Mon2.TabIndex = 5
        Me.Mon2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrtAll
        '
        Me.PrtAll.BackColor = System.Drawing.SystemColors.Control
        Me.PrtAll.Checked = True
        Me.PrtAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrtAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtAll.Location = New System.Drawing.Point(338, 300)
        Me.PrtAll.Name = "PrtAll"
        Me.PrtAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtAll.Size = New System.Drawing.Size(261, 18)
        Me.PrtAll.TabIndex = 22
        Me.PrtAll.Text = "Εκτύπωση όλων των σελίδων"
        Me.PrtAll.UseVisualStyleBackColor = False
        '
        'Eidos
        '
        Me.Eidos.BackColor = System.Drawing.SystemColors.Window
        Me.Eidos.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eidos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eidos.Items.AddRange(New Object() {"Κανονική", "Επανυποβολή", "Συμπληρωματική"})
        Me.Eidos.Location = New System.Drawing.Point(191, 296)
        Me.Eidos.Name = "Eidos"
        Me.Eidos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eidos.Size = New System.Drawing.Size(141, 24)
        Me.Eidos.TabIndex = 21
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(263, 87)
        Me.Mon1.MaxLength = 2
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 4
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(191, 276)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 18
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(191, 255)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 17
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(191, 234)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 16
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(171, 255)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 28
        Me.Find5.TabStop = False
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(171, 234)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 27
        Me.Find4.TabStop = False
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(168, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 25
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(188, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(237, 87)
        Me.Mon0.MaxLength = 2
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 3
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(191, 87)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 2
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(171, 172)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 24
        Me.Find2.TabStop = False
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(171, 193)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 23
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
        Me.Ycode0.Location = New System.Drawing.Point(191, 171)
        Me.Ycode0.MaxLength = 4
        Me.Ycode0.Name = "Ycode0"
        Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode0.Size = New System.Drawing.Size(40, 15)
        Me.Ycode0.TabIndex = 11
        '
        'Ycode1
        '
        Me.Ycode1.AcceptsReturn = True
        Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
        Me.Ycode1.Location = New System.Drawing.Point(191, 192)
        Me.Ycode1.MaxLength = 4
        Me.Ycode1.Name = "Ycode1"
        Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode1.Size = New System.Drawing.Size(40, 15)
        Me.Ycode1.TabIndex = 12
        '
        'Ycode2
        '
        Me.Ycode2.AcceptsReturn = True
        Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
        Me.Ycode2.Location = New System.Drawing.Point(191, 213)
        Me.Ycode2.MaxLength = 4
        Me.Ycode2.Name = "Ycode2"
        Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode2.Size = New System.Drawing.Size(40, 15)
        Me.Ycode2.TabIndex = 13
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
        Me.Tools.Size = New System.Drawing.Size(688, 25)
        Me.Tools.TabIndex = 29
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
        Me.Button2.ToolTipText = "Εκτυπωτής"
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
        'Warn2
        '
        Me.Warn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Warn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn2.Location = New System.Drawing.Point(5, 362)
        Me.Warn2.Name = "Warn2"
        Me.Warn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn2.Size = New System.Drawing.Size(678, 36)
        Me.Warn2.TabIndex = 56
        Me.Warn2.Text = "Με την ηλεκτρονική αποστολή της ΑΠΔ  το πρόγραμμα κλειδώνει το διάστημα αυτό, για λόγους προστασίας."
        '
        'Warn1
        '
        Me.Warn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Warn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn1.Location = New System.Drawing.Point(5, 324)
        Me.Warn1.Name = "Warn1"
        Me.Warn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn1.Size = New System.Drawing.Size(678, 36)
        Me.Warn1.TabIndex = 55
        Me.Warn1.Text = "Εκτελέστε την εργασία ""Εκτυπώσεις->Ελέγχου->Ακαταχώρητες κινήσεις εργαζομένων""  για έλεγχο πιθανών κινήσεων που δεν έχουν καταχωρηθεί."
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 150)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(161, 18)
        Me.Lbl8.TabIndex = 51
        Me.Lbl8.Text = "Αποδοχές     :"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(6, 129)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(161, 18)
        Me.Lbl7.TabIndex = 50
        Me.Lbl7.Text = "Αποδοχές     :"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(293, 87)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(166, 18)
        Me.Lbl5.TabIndex = 49
        Me.Lbl5.Text = "Περιεχόμενοι Μήνες:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 299)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(161, 18)
        Me.Lbl15.TabIndex = 47
        Me.Lbl15.Text = "Είδος Δήλωσης:"
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(293, 255)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 46
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(293, 234)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 45
        Me.Eepon0.UseMnemonic = False
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(6, 276)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(161, 18)
        Me.Lbl14.TabIndex = 44
        Me.Lbl14.Text = "Μάσκα:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 255)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(161, 18)
        Me.Lbl13.TabIndex = 43
        Me.Lbl13.Text = "Έως Εργαζόμενο:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 234)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(161, 18)
        Me.Lbl12.TabIndex = 42
        Me.Lbl12.Text = "Από Εργαζόμενο:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(290, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 40
        Me.Cepon.UseMnemonic = False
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
        Me.Lbl0.Size = New System.Drawing.Size(161, 18)
        Me.Lbl0.TabIndex = 37
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 108)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(161, 18)
        Me.Lbl6.TabIndex = 36
        Me.Lbl6.Text = "Αποδοχές     :"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 171)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(161, 18)
        Me.Lbl9.TabIndex = 35
        Me.Lbl9.Text = "Από Υποκατάστημα:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(6, 192)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(161, 18)
        Me.Lbl10.TabIndex = 34
        Me.Lbl10.Text = "Έως Υποκατάστημα:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 213)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(161, 18)
        Me.Lbl11.TabIndex = 33
        Me.Lbl11.Text = "Μάσκα:"
        '
        'Yaddr0
        '
        Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
        Me.Yaddr0.Location = New System.Drawing.Point(233, 171)
        Me.Yaddr0.Name = "Yaddr0"
        Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr0.TabIndex = 32
        Me.Yaddr0.UseMnemonic = False
        '
        'Yaddr1
        '
        Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
        Me.Yaddr1.Location = New System.Drawing.Point(233, 192)
        Me.Yaddr1.Name = "Yaddr1"
        Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr1.TabIndex = 31
        Me.Yaddr1.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(6, 87)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(163, 18)
        Me.Lbl3.TabIndex = 30
        Me.Lbl3.Text = "Διάστημα Yποβολής:"
        '
        'PrtEidSkop
        '
        Me.PrtEidSkop.BackColor = System.Drawing.SystemColors.Control
        Me.PrtEidSkop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtEidSkop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtEidSkop.Location = New System.Drawing.Point(419, 276)
        Me.PrtEidSkop.Name = "PrtEidSkop"
        Me.PrtEidSkop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtEidSkop.Size = New System.Drawing.Size(180, 18)
        Me.PrtEidSkop.TabIndex = 20
        Me.PrtEidSkop.Text = "Κιν. Ειδικου Σκοπού"
        Me.PrtEidSkop.UseVisualStyleBackColor = False
        '
        'PrtTeka
        '
        Me.PrtTeka.BackColor = System.Drawing.SystemColors.Control
        Me.PrtTeka.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtTeka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtTeka.Location = New System.Drawing.Point(458, 150)
        Me.PrtTeka.Name = "PrtTeka"
        Me.PrtTeka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtTeka.Size = New System.Drawing.Size(141, 18)
        Me.PrtTeka.TabIndex = 10
        Me.PrtTeka.Text = "Εκτύπωση ΤΕΚΑ"
        Me.PrtTeka.UseVisualStyleBackColor = False
        '
        'PrtApd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(688, 401)
        Me.Controls.Add(Me.PrtTeka)
        Me.Controls.Add(Me.PrtEidSkop)
        Me.Controls.Add(Me.CheckErg)
        Me.Controls.Add(Me.PrtFree)
        Me.Controls.Add(Me.BurnIt)
        Me.Controls.Add(Me.PrtAllEpid)
        Me.Controls.Add(Me.DuplexPrt)
        Me.Controls.Add(Me.Apods2)
        Me.Controls.Add(Me.Apods1)
        Me.Controls.Add(Me.Apods0)
        Me.Controls.Add(Me.Find8)
        Me.Controls.Add(Me.Find7)
        Me.Controls.Add(Me.Find6)
        Me.Controls.Add(Me.Mon3)
        Me.Controls.Add(Me.Mon2)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.PrtAll)
        Me.Controls.Add(Me.Eidos)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Find5)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Ycode0)
        Me.Controls.Add(Me.Ycode1)
        Me.Controls.Add(Me.Ycode2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Warn2)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Warn1)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Yaddr0)
        Me.Controls.Add(Me.Yaddr1)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtApd"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αναλυτικής Περιοδικής Δήλωσης"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Apods, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents PrtEidSkop As System.Windows.Forms.CheckBox
    Public WithEvents PrtTeka As System.Windows.Forms.CheckBox
#End Region
End Class
