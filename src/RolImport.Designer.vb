<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RolImport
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
    Public WithEvents Iname As System.Windows.Forms.TextBox
    Public WithEvents Idelim As System.Windows.Forms.ComboBox
    Public WithEvents IempLn As System.Windows.Forms.TextBox
    Public WithEvents Istart0 As System.Windows.Forms.TextBox
    Public WithEvents Ilen0 As System.Windows.Forms.TextBox
    Public WithEvents Istart1 As System.Windows.Forms.TextBox
    Public WithEvents Ilen1 As System.Windows.Forms.TextBox
    Public WithEvents Istart2 As System.Windows.Forms.TextBox
    Public WithEvents Ilen2 As System.Windows.Forms.TextBox
    Public WithEvents Idate As System.Windows.Forms.ComboBox
    Public WithEvents Itime As System.Windows.Forms.ComboBox
    Public WithEvents I12Hour As System.Windows.Forms.ComboBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Istart As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ilen As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Iname = New System.Windows.Forms.TextBox()
        Me.Idelim = New System.Windows.Forms.ComboBox()
        Me.IempLn = New System.Windows.Forms.TextBox()
        Me.Istart0 = New System.Windows.Forms.TextBox()
        Me.Ilen0 = New System.Windows.Forms.TextBox()
        Me.Istart1 = New System.Windows.Forms.TextBox()
        Me.Ilen1 = New System.Windows.Forms.TextBox()
        Me.Istart2 = New System.Windows.Forms.TextBox()
        Me.Ilen2 = New System.Windows.Forms.TextBox()
        Me.Idate = New System.Windows.Forms.ComboBox()
        Me.Itime = New System.Windows.Forms.ComboBox()
        Me.I12Hour = New System.Windows.Forms.ComboBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Istart = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ilen = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Istart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ilen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Iname
        '
        Me.Iname.AcceptsReturn = True
        Me.Iname.BackColor = System.Drawing.SystemColors.Window
        Me.Iname.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iname.Location = New System.Drawing.Point(216, 4)
        Me.Iname.MaxLength = 30
        Me.Iname.Name = "Iname"
        Me.Iname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iname.Size = New System.Drawing.Size(300, 15)
        Me.Iname.TabIndex = 0
        '
        'Idelim
        '
        Me.Idelim.BackColor = System.Drawing.SystemColors.Window
        Me.Idelim.Cursor = System.Windows.Forms.Cursors.Default
        Me.Idelim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Idelim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Idelim.Items.AddRange(New Object() {"Σταθερές Θέσεις", "Tab", "Κόμμα"})
        Me.Idelim.Location = New System.Drawing.Point(216, 25)
        Me.Idelim.Name = "Idelim"
        Me.Idelim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Idelim.Size = New System.Drawing.Size(200, 24)
        Me.Idelim.TabIndex = 1
        '
        'IempLn
        '
        Me.IempLn.AcceptsReturn = True
        Me.IempLn.BackColor = System.Drawing.SystemColors.Window
        Me.IempLn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IempLn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IempLn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IempLn.Location = New System.Drawing.Point(216, 51)
        Me.IempLn.MaxLength = 3
        Me.IempLn.Name = "IempLn"
        Me.IempLn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IempLn.Size = New System.Drawing.Size(40, 15)
        Me.IempLn.TabIndex = 2
        Me.IempLn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Istart0
        '
        Me.Istart0.AcceptsReturn = True
        Me.Istart0.BackColor = System.Drawing.SystemColors.Window
        Me.Istart0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Istart0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Istart0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Istart.SetIndex(Me.Istart0, CType(0, Short))
        Me.Istart0.Location = New System.Drawing.Point(216, 93)
        Me.Istart0.MaxLength = 4
        Me.Istart0.Name = "Istart0"
        Me.Istart0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Istart0.Size = New System.Drawing.Size(40, 15)
        Me.Istart0.TabIndex = 3
        Me.Istart0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ilen0
        '
        Me.Ilen0.AcceptsReturn = True
        Me.Ilen0.BackColor = System.Drawing.SystemColors.Window
        Me.Ilen0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ilen0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ilen0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ilen.SetIndex(Me.Ilen0, CType(0, Short))
        Me.Ilen0.Location = New System.Drawing.Point(320, 93)
        Me.Ilen0.MaxLength = 3
        Me.Ilen0.Name = "Ilen0"
        Me.Ilen0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ilen0.Size = New System.Drawing.Size(40, 15)
        Me.Ilen0.TabIndex = 4
        Me.Ilen0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Istart1
        '
        Me.Istart1.AcceptsReturn = True
        Me.Istart1.BackColor = System.Drawing.SystemColors.Window
        Me.Istart1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Istart1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Istart1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Istart.SetIndex(Me.Istart1, CType(1, Short))
        Me.Istart1.Location = New System.Drawing.Point(216, 114)
        Me.Istart1.MaxLength = 4
        Me.Istart1.Name = "Istart1"
        Me.Istart1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Istart1.Size = New System.Drawing.Size(40, 15)
        Me.Istart1.TabIndex = 5
        Me.Istart1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ilen1
        '
        Me.Ilen1.AcceptsReturn = True
        Me.Ilen1.BackColor = System.Drawing.SystemColors.Window
        Me.Ilen1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ilen1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ilen1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ilen.SetIndex(Me.Ilen1, CType(1, Short))
        Me.Ilen1.Location = New System.Drawing.Point(320, 114)
        Me.Ilen1.MaxLength = 3
        Me.Ilen1.Name = "Ilen1"
        Me.Ilen1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ilen1.Size = New System.Drawing.Size(40, 15)
        Me.Ilen1.TabIndex = 6
        Me.Ilen1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Istart2
        '
        Me.Istart2.AcceptsReturn = True
        Me.Istart2.BackColor = System.Drawing.SystemColors.Window
        Me.Istart2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Istart2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Istart2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Istart.SetIndex(Me.Istart2, CType(2, Short))
        Me.Istart2.Location = New System.Drawing.Point(216, 135)
        Me.Istart2.MaxLength = 4
        Me.Istart2.Name = "Istart2"
        Me.Istart2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Istart2.Size = New System.Drawing.Size(40, 15)
        Me.Istart2.TabIndex = 7
        Me.Istart2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ilen2
        '
        Me.Ilen2.AcceptsReturn = True
        Me.Ilen2.BackColor = System.Drawing.SystemColors.Window
        Me.Ilen2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ilen2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ilen2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ilen.SetIndex(Me.Ilen2, CType(2, Short))
        Me.Ilen2.Location = New System.Drawing.Point(320, 135)
        Me.Ilen2.MaxLength = 3
        Me.Ilen2.Name = "Ilen2"
        Me.Ilen2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ilen2.Size = New System.Drawing.Size(40, 15)
        Me.Ilen2.TabIndex = 8
        Me.Ilen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Idate
        '
        Me.Idate.BackColor = System.Drawing.SystemColors.Window
        Me.Idate.Cursor = System.Windows.Forms.Cursors.Default
        Me.Idate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Idate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Idate.Items.AddRange(New Object() {"dd/MM/yyyy", "dd/MM/yy", "MM/dd/yyyy", "MM/dd/yy", "yyyy/MM/dd", "yy/MM/dd", "ddMMyyyy", "ddMMyy", "MMddyyyy", "MMddyy", "yyyyMMdd", "yyMMdd"})
        Me.Idate.Location = New System.Drawing.Point(216, 158)
        Me.Idate.Name = "Idate"
        Me.Idate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Idate.Size = New System.Drawing.Size(200, 24)
        Me.Idate.TabIndex = 9
        '
        'Itime
        '
        Me.Itime.BackColor = System.Drawing.SystemColors.Window
        Me.Itime.Cursor = System.Windows.Forms.Cursors.Default
        Me.Itime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Itime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Itime.Items.AddRange(New Object() {"HH:mm:ss", "HH:mm", "HHmmss", "HHmm", "HH:mm:ss μμ", "HH:mm μμ", "HHmm μμ", "HHmmss μμ"})
        Me.Itime.Location = New System.Drawing.Point(216, 184)
        Me.Itime.Name = "Itime"
        Me.Itime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Itime.Size = New System.Drawing.Size(200, 24)
        Me.Itime.TabIndex = 10
        '
        'I12Hour
        '
        Me.I12Hour.BackColor = System.Drawing.SystemColors.Window
        Me.I12Hour.Cursor = System.Windows.Forms.Cursors.Default
        Me.I12Hour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.I12Hour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.I12Hour.Items.AddRange(New Object() {"μμ", "PM"})
        Me.I12Hour.Location = New System.Drawing.Point(216, 210)
        Me.I12Hour.Name = "I12Hour"
        Me.I12Hour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.I12Hour.Size = New System.Drawing.Size(200, 24)
        Me.I12Hour.TabIndex = 11
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(0, 250)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 12
        Me.SaveBut.Text = "Εγγραφή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(84, 250)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 13
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(210, 18)
        Me.Lbl0.TabIndex = 14
        Me.Lbl0.Text = "Αρχείο Εισόδου:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(210, 18)
        Me.Lbl1.TabIndex = 15
        Me.Lbl1.Text = "Διαχωρισμός Πεδίων:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(3, 51)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(210, 18)
        Me.Lbl2.TabIndex = 16
        Me.Lbl2.Text = "Γραμμές Επικεφαλίδας:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(3, 72)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(360, 18)
        Me.Lbl3.TabIndex = 17
        Me.Lbl3.Text = "                     Θέση   Μήκος"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl4.Location = New System.Drawing.Point(3, 93)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(210, 18)
        Me.Lbl4.TabIndex = 18
        Me.Lbl4.Text = "Κωδικός Ρολογιού:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl5.Location = New System.Drawing.Point(3, 114)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(210, 18)
        Me.Lbl5.TabIndex = 19
        Me.Lbl5.Text = "Ημερομηνία:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl6.Location = New System.Drawing.Point(3, 135)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(210, 18)
        Me.Lbl6.TabIndex = 20
        Me.Lbl6.Text = "Ώρα:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl7.Location = New System.Drawing.Point(3, 158)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(210, 18)
        Me.Lbl7.TabIndex = 21
        Me.Lbl7.Text = "Μορφή Ημερομηνίας:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl8.Location = New System.Drawing.Point(3, 184)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(210, 18)
        Me.Lbl8.TabIndex = 22
        Me.Lbl8.Text = "Μορφή Ώρας:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl9.Location = New System.Drawing.Point(3, 210)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(210, 18)
        Me.Lbl9.TabIndex = 23
        Me.Lbl9.Text = "Ένδειξη Απογεύματος:"
        '
        'RolImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(560, 274)
        Me.Controls.Add(Me.Iname)
        Me.Controls.Add(Me.Idelim)
        Me.Controls.Add(Me.IempLn)
        Me.Controls.Add(Me.Istart0)
        Me.Controls.Add(Me.Ilen0)
        Me.Controls.Add(Me.Istart1)
        Me.Controls.Add(Me.Ilen1)
        Me.Controls.Add(Me.Istart2)
        Me.Controls.Add(Me.Ilen2)
        Me.Controls.Add(Me.Idate)
        Me.Controls.Add(Me.Itime)
        Me.Controls.Add(Me.I12Hour)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl9)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "RolImport"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Δομή Αρχείου Εισόδου"
        CType(Me.Istart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ilen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
