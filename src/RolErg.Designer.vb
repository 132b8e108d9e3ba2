<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RolErg
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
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
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Ecode As System.Windows.Forms.TextBox
    Public WithEvents ErolCod As System.Windows.Forms.TextBox
    Public WithEvents Eapok As System.Windows.Forms.TextBox
    Public WithEvents BardApo0 As System.Windows.Forms.TextBox
    Public WithEvents BardEos0 As System.Windows.Forms.TextBox
    Public WithEvents BardApo1 As System.Windows.Forms.TextBox
    Public WithEvents BardEos1 As System.Windows.Forms.TextBox
    Public WithEvents BardApo2 As System.Windows.Forms.TextBox
    Public WithEvents BardEos2 As System.Windows.Forms.TextBox
    Public WithEvents Flag0 As System.Windows.Forms.CheckBox
    Public WithEvents Flag1 As System.Windows.Forms.CheckBox
    Public WithEvents Flag2 As System.Windows.Forms.CheckBox
    Public WithEvents Flag3 As System.Windows.Forms.CheckBox
    Public WithEvents Flag4 As System.Windows.Forms.CheckBox
    Public WithEvents Flag5 As System.Windows.Forms.CheckBox
    Public WithEvents Flag6 As System.Windows.Forms.CheckBox
    Public WithEvents Flag7 As System.Windows.Forms.CheckBox
    Public WithEvents Flag8 As System.Windows.Forms.CheckBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Eepon As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents BardApo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents BardEos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Flag As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Ecode = New System.Windows.Forms.TextBox()
        Me.ErolCod = New System.Windows.Forms.TextBox()
        Me.Eapok = New System.Windows.Forms.TextBox()
        Me.BardApo0 = New System.Windows.Forms.TextBox()
        Me.BardEos0 = New System.Windows.Forms.TextBox()
        Me.BardApo1 = New System.Windows.Forms.TextBox()
        Me.BardEos1 = New System.Windows.Forms.TextBox()
        Me.BardApo2 = New System.Windows.Forms.TextBox()
        Me.BardEos2 = New System.Windows.Forms.TextBox()
        Me.Flag0 = New System.Windows.Forms.CheckBox()
        Me.Flag1 = New System.Windows.Forms.CheckBox()
        Me.Flag2 = New System.Windows.Forms.CheckBox()
        Me.Flag3 = New System.Windows.Forms.CheckBox()
        Me.Flag4 = New System.Windows.Forms.CheckBox()
        Me.Flag5 = New System.Windows.Forms.CheckBox()
        Me.Flag6 = New System.Windows.Forms.CheckBox()
        Me.Flag7 = New System.Windows.Forms.CheckBox()
        Me.Flag8 = New System.Windows.Forms.CheckBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Eepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.BardApo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.BardEos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Flag = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BardApo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BardEos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(179, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 30
        '
        'Ecode
        '
        Me.Ecode.AcceptsReturn = True
        Me.Ecode.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.Location = New System.Drawing.Point(179, 25)
        Me.Ecode.MaxLength = 10
        Me.Ecode.Name = "Ecode"
        Me.Ecode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode.Size = New System.Drawing.Size(99, 15)
        Me.Ecode.TabIndex = 0
        '
        'ErolCod
        '
        Me.ErolCod.AcceptsReturn = True
        Me.ErolCod.BackColor = System.Drawing.SystemColors.Window
        Me.ErolCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErolCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErolCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErolCod.Location = New System.Drawing.Point(179, 46)
        Me.ErolCod.MaxLength = 10
        Me.ErolCod.Name = "ErolCod"
        Me.ErolCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErolCod.Size = New System.Drawing.Size(99, 15)
        Me.ErolCod.TabIndex = 1
        '
        'Eapok
        '
        Me.Eapok.AcceptsReturn = True
        Me.Eapok.BackColor = System.Drawing.SystemColors.Window
        Me.Eapok.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eapok.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eapok.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eapok.Location = New System.Drawing.Point(179, 67)
        Me.Eapok.MaxLength = 3
        Me.Eapok.Name = "Eapok"
        Me.Eapok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eapok.Size = New System.Drawing.Size(40, 15)
        Me.Eapok.TabIndex = 2
        Me.Eapok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BardApo0
        '
        Me.BardApo0.AcceptsReturn = True
        Me.BardApo0.BackColor = System.Drawing.SystemColors.Window
        Me.BardApo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardApo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardApo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardApo.SetIndex(Me.BardApo0, CType(0, Short))
        Me.BardApo0.Location = New System.Drawing.Point(179, 88)
        Me.BardApo0.MaxLength = 5
        Me.BardApo0.Name = "BardApo0"
        Me.BardApo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardApo0.Size = New System.Drawing.Size(50, 15)
        Me.BardApo0.TabIndex = 3
        '
        'BardEos0
        '
        Me.BardEos0.AcceptsReturn = True
        Me.BardEos0.BackColor = System.Drawing.SystemColors.Window
        Me.BardEos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardEos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardEos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardEos.SetIndex(Me.BardEos0, CType(0, Short))
        Me.BardEos0.Location = New System.Drawing.Point(232, 88)
        Me.BardEos0.MaxLength = 5
        Me.BardEos0.Name = "BardEos0"
        Me.BardEos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardEos0.Size = New System.Drawing.Size(50, 15)
        Me.BardEos0.TabIndex = 4
        '
        'BardApo1
        '
        Me.BardApo1.AcceptsReturn = True
        Me.BardApo1.BackColor = System.Drawing.SystemColors.Window
        Me.BardApo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardApo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardApo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardApo.SetIndex(Me.BardApo1, CType(1, Short))
        Me.BardApo1.Location = New System.Drawing.Point(304, 88)
        Me.BardApo1.MaxLength = 5
        Me.BardApo1.Name = "BardApo1"
        Me.BardApo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardApo1.Size = New System.Drawing.Size(50, 15)
        Me.BardApo1.TabIndex = 5
        '
        'BardEos1
        '
        Me.BardEos1.AcceptsReturn = True
        Me.BardEos1.BackColor = System.Drawing.SystemColors.Window
        Me.BardEos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardEos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardEos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardEos.SetIndex(Me.BardEos1, CType(1, Short))
        Me.BardEos1.Location = New System.Drawing.Point(357, 88)
        Me.BardEos1.MaxLength = 5
        Me.BardEos1.Name = "BardEos1"
        Me.BardEos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardEos1.Size = New System.Drawing.Size(50, 15)
        Me.BardEos1.TabIndex = 6
        '
        'BardApo2
        '
        Me.BardApo2.AcceptsReturn = True
        Me.BardApo2.BackColor = System.Drawing.SystemColors.Window
        Me.BardApo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardApo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardApo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardApo.SetIndex(Me.BardApo2, CType(2, Short))
        Me.BardApo2.Location = New System.Drawing.Point(429, 88)
        Me.BardApo2.MaxLength = 5
        Me.BardApo2.Name = "BardApo2"
        Me.BardApo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardApo2.Size = New System.Drawing.Size(50, 15)
        Me.BardApo2.TabIndex = 7
        '
        'BardEos2
        '
        Me.BardEos2.AcceptsReturn = True
        Me.BardEos2.BackColor = System.Drawing.SystemColors.Window
        Me.BardEos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BardEos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.BardEos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.BardEos.SetIndex(Me.BardEos2, CType(2, Short))
        Me.BardEos2.Location = New System.Drawing.Point(482, 88)
        Me.BardEos2.MaxLength = 5
        Me.BardEos2.Name = "BardEos2"
        Me.BardEos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BardEos2.Size = New System.Drawing.Size(50, 15)
        Me.BardEos2.TabIndex = 8
        '
        'Flag0
        '
        Me.Flag.SetIndex(Me.Flag0, CType(0, Short))
        Me.Flag0.BackColor = System.Drawing.SystemColors.Control
        Me.Flag0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag0.Location = New System.Drawing.Point(3, 114)
        Me.Flag0.Name = "Flag0"
        Me.Flag0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag0.Size = New System.Drawing.Size(330, 18)
        Me.Flag0.TabIndex = 9
        Me.Flag0.Text = "Σταθερές Αποδοχές (χωρίς ρολόι)"
        Me.Flag0.UseVisualStyleBackColor = False
        '
        'Flag1
        '
        Me.Flag.SetIndex(Me.Flag1, CType(1, Short))
        Me.Flag1.BackColor = System.Drawing.SystemColors.Control
        Me.Flag1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag1.Location = New System.Drawing.Point(3, 135)
        Me.Flag1.Name = "Flag1"
        Me.Flag1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag1.Size = New System.Drawing.Size(330, 18)
        Me.Flag1.TabIndex = 10
        Me.Flag1.Text = "Υπερεργασία-Υπερωρίες"
        Me.Flag1.UseVisualStyleBackColor = False
        '
        'Flag2
        '
        Me.Flag.SetIndex(Me.Flag2, CType(2, Short))
        Me.Flag2.BackColor = System.Drawing.SystemColors.Control
        Me.Flag2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag2.Location = New System.Drawing.Point(3, 156)
        Me.Flag2.Name = "Flag2"
        Me.Flag2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag2.Size = New System.Drawing.Size(330, 18)
        Me.Flag2.TabIndex = 11
        Me.Flag2.Text = "Νυχτερινές-Κυριακές/Αργίες"
        Me.Flag2.UseVisualStyleBackColor = False
        '
        'Flag3
        '
        Me.Flag.SetIndex(Me.Flag3, CType(3, Short))
        Me.Flag3.BackColor = System.Drawing.SystemColors.Control
        Me.Flag3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag3.Location = New System.Drawing.Point(3, 177)
        Me.Flag3.Name = "Flag3"
        Me.Flag3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag3.Size = New System.Drawing.Size(330, 18)
        Me.Flag3.TabIndex = 12
        Me.Flag3.Text = "Συμψηφισμός Απουσιών-Υπερωριών"
        Me.Flag3.UseVisualStyleBackColor = False
        '
        'Flag4
        '
        Me.Flag.SetIndex(Me.Flag4, CType(4, Short))
        Me.Flag4.BackColor = System.Drawing.SystemColors.Control
        Me.Flag4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag4.Location = New System.Drawing.Point(3, 198)
        Me.Flag4.Name = "Flag4"
        Me.Flag4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag4.Size = New System.Drawing.Size(330, 18)
        Me.Flag4.TabIndex = 13
        Me.Flag4.Text = "Καταχώρηση Ωρών Απουσίας"
        Me.Flag4.UseVisualStyleBackColor = False
        '
        'Flag5
        '
        Me.Flag.SetIndex(Me.Flag5, CType(5, Short))
        Me.Flag5.BackColor = System.Drawing.SystemColors.Control
        Me.Flag5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag5.Location = New System.Drawing.Point(340, 114)
        Me.Flag5.Name = "Flag5"
        Me.Flag5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag5.Size = New System.Drawing.Size(330, 18)
        Me.Flag5.TabIndex = 14
        Me.Flag5.Text = "Κίνηση Ληφθείσας Αδείας"
        Me.Flag5.UseVisualStyleBackColor = False
        '
        'Flag6
        '
        Me.Flag.SetIndex(Me.Flag6, CType(6, Short))
        Me.Flag6.BackColor = System.Drawing.SystemColors.Control
        Me.Flag6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag6.Location = New System.Drawing.Point(340, 135)
        Me.Flag6.Name = "Flag6"
        Me.Flag6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag6.Size = New System.Drawing.Size(330, 18)
        Me.Flag6.TabIndex = 15
        Me.Flag6.Text = "Ασθένειες από Ημέρες Απουσίας"
        Me.Flag6.UseVisualStyleBackColor = False
        '
        'Flag7
        '
        Me.Flag.SetIndex(Me.Flag7, CType(7, Short))
        Me.Flag7.BackColor = System.Drawing.SystemColors.Control
        Me.Flag7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag7.Location = New System.Drawing.Point(340, 156)
        Me.Flag7.Name = "Flag7"
        Me.Flag7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag7.Size = New System.Drawing.Size(330, 18)
        Me.Flag7.TabIndex = 16
        Me.Flag7.Text = "Σταθερές Αποδοχές χωρίς Χτυπήματα"
        Me.Flag7.UseVisualStyleBackColor = False
        '
        'Flag8
        '
        Me.Flag.SetIndex(Me.Flag8, CType(8, Short))
        Me.Flag8.BackColor = System.Drawing.SystemColors.Control
        Me.Flag8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Flag8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Flag8.Location = New System.Drawing.Point(340, 177)
        Me.Flag8.Name = "Flag8"
        Me.Flag8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flag8.Size = New System.Drawing.Size(330, 18)
        Me.Flag8.TabIndex = 17
        Me.Flag8.Text = "Μονό Χτύπημα ως Ημέρα Εργασίας"
        Me.Flag8.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(0, 222)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 18
        Me.SaveBut.Text = "Εγγραφή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(84, 222)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 19
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Location = New System.Drawing.Point(160, 25)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.TabIndex = 20
        Me.Find.TabStop = False
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(281, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 21
        Me.Cepon.UseMnemonic = False
        '
        'Eepon
        '
        Me.Eepon.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.Location = New System.Drawing.Point(281, 25)
        Me.Eepon.Name = "Eepon"
        Me.Eepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon.Size = New System.Drawing.Size(393, 18)
        Me.Eepon.TabIndex = 22
        Me.Eepon.UseMnemonic = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(155, 18)
        Me.Lbl0.TabIndex = 23
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(155, 18)
        Me.Lbl1.TabIndex = 24
        Me.Lbl1.Text = "Εργαζόμενος:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(155, 18)
        Me.Lbl2.TabIndex = 25
        Me.Lbl2.Text = "Κωδικός Ρολογιού:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(155, 18)
        Me.Lbl3.TabIndex = 26
        Me.Lbl3.Text = "Ανοχή (λεπτά):"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(155, 18)
        Me.Lbl4.TabIndex = 27
        Me.Lbl4.Text = "Βάρδιες Από-Έως:"
        '
        'RolErg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(680, 248)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Ecode)
        Me.Controls.Add(Me.ErolCod)
        Me.Controls.Add(Me.Eapok)
        Me.Controls.Add(Me.BardApo0)
        Me.Controls.Add(Me.BardEos0)
        Me.Controls.Add(Me.BardApo1)
        Me.Controls.Add(Me.BardEos1)
        Me.Controls.Add(Me.BardApo2)
        Me.Controls.Add(Me.BardEos2)
        Me.Controls.Add(Me.Flag0)
        Me.Controls.Add(Me.Flag1)
        Me.Controls.Add(Me.Flag2)
        Me.Controls.Add(Me.Flag3)
        Me.Controls.Add(Me.Flag4)
        Me.Controls.Add(Me.Flag5)
        Me.Controls.Add(Me.Flag6)
        Me.Controls.Add(Me.Flag7)
        Me.Controls.Add(Me.Flag8)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Eepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "RolErg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Παράμετροι Εργαζομένων"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BardApo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BardEos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
