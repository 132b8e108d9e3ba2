<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepFiltDt
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Ftype As System.Windows.Forms.TextBox
    Public WithEvents Ffile As System.Windows.Forms.ComboBox
    Public WithEvents Fper As System.Windows.Forms.TextBox
    Public WithEvents Fcode As System.Windows.Forms.TextBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepFiltDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Ftype = New System.Windows.Forms.TextBox()
        Me.Ffile = New System.Windows.Forms.ComboBox()
        Me.Fper = New System.Windows.Forms.TextBox()
        Me.Fcode = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 195)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 4
        Me.SaveBut.Text = "Αποδοχή"
        ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου report) ή Μεταβολή (καταχώριση υπάρχοντος report)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(619, 3)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 11
        Me.HlpImg.TabStop = False
        ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(107, 71)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 10
        Me.Find.TabStop = False
        '
        'Ftype
        '
        Me.Ftype.AcceptsReturn = True
        Me.Ftype.BackColor = System.Drawing.SystemColors.Window
        Me.Ftype.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftype.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftype.Location = New System.Drawing.Point(3, 92)
        Me.Ftype.MaxLength = 320
        Me.Ftype.Multiline = True
        Me.Ftype.Name = "Ftype"
        Me.Ftype.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftype.Size = New System.Drawing.Size(640, 102)
        Me.Ftype.TabIndex = 3
        '
        'Ffile
        '
        Me.Ffile.BackColor = System.Drawing.SystemColors.Window
        Me.Ffile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ffile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ffile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffile.Items.AddRange(New Object() {"Κινήσεις Μισθοδοσίας", "Εργαζόμενοι"})
        Me.Ffile.Location = New System.Drawing.Point(107, 44)
        Me.Ffile.Name = "Ffile"
        Me.Ffile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffile.Size = New System.Drawing.Size(192, 24)
        Me.Ffile.TabIndex = 2
        '
        'Fper
        '
        Me.Fper.AcceptsReturn = True
        Me.Fper.BackColor = System.Drawing.SystemColors.Window
        Me.Fper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fper.Location = New System.Drawing.Point(107, 25)
        Me.Fper.MaxLength = 30
        Me.Fper.Name = "Fper"
        Me.Fper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper.Size = New System.Drawing.Size(300, 15)
        Me.Fper.TabIndex = 1
        '
        'Fcode
        '
        Me.Fcode.AcceptsReturn = True
        Me.Fcode.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.Location = New System.Drawing.Point(107, 4)
        Me.Fcode.MaxLength = 5
        Me.Fcode.Name = "Fcode"
        Me.Fcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode.Size = New System.Drawing.Size(50, 15)
        Me.Fcode.TabIndex = 0
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 195)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 5
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 69)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(98, 18)
        Me.Lbl2.TabIndex = 9
        Me.Lbl2.Text = "Φίλτρο:    *"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(98, 18)
        Me.Lbl1.TabIndex = 8
        Me.Lbl1.Text = "Περιγραφή: *"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(98, 18)
        Me.Lbl0.TabIndex = 7
        Me.Lbl0.Text = "Κωδικός:   *"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 47)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(98, 18)
        Me.Lbl3.TabIndex = 6
        Me.Lbl3.Text = "Αρχείο:"
        '
        'RepFiltDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(646, 217)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Ftype)
        Me.Controls.Add(Me.Ffile)
        Me.Controls.Add(Me.Fper)
        Me.Controls.Add(Me.Fcode)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "RepFiltDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Φίλτρων"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
