<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgSynDt
    Inherits System.Windows.Forms.Form

    'Το Form overrides το dispose, για να καθαρίσει τον κατάλογο των συστατικών.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Απαιτείται από το σχεδιαστή Windows Form
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Denerg As System.Windows.Forms.TextBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents Dapenerg As System.Windows.Forms.TextBox
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'ΣΗΜΕΙΩΣΗ: Η ακόλουθη διαδικασία απαιτείται από το σχεδιαστή Windows Form
    'Μπορεί να τροποποιηθεί με χρήση του σχεδιαστή Windows Form.  
    'Μην την τροποποιήσετε με χρήση του επεξεργαστή κώδικα.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgSynDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ExitBut = New System.Windows.Forms.Button
        Me.SaveBut = New System.Windows.Forms.Button
        Me.Denerg = New System.Windows.Forms.TextBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.Dapenerg = New System.Windows.Forms.TextBox
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.DpHours = New System.Windows.Forms.TextBox
        Me.Lbl2 = New System.Windows.Forms.Label
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 66)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 4
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 66)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 3
        Me.SaveBut.Text = "Αποδοχή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Denerg
        '
        Me.Denerg.AcceptsReturn = True
        Me.Denerg.BackColor = System.Drawing.SystemColors.Window
        Me.Denerg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Denerg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Denerg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Denerg.Location = New System.Drawing.Point(126, 25)
        Me.Denerg.MaxLength = 10
        Me.Denerg.Name = "Denerg"
        Me.Denerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Denerg.Size = New System.Drawing.Size(94, 15)
        Me.Denerg.TabIndex = 1
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal1.Location = New System.Drawing.Point(226, 25)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 3
        Me.Cal1.TabStop = False
        '
        'Dapenerg
        '
        Me.Dapenerg.AcceptsReturn = True
        Me.Dapenerg.BackColor = System.Drawing.SystemColors.Window
        Me.Dapenerg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dapenerg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dapenerg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dapenerg.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Dapenerg.Location = New System.Drawing.Point(126, 4)
        Me.Dapenerg.MaxLength = 10
        Me.Dapenerg.Name = "Dapenerg"
        Me.Dapenerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dapenerg.Size = New System.Drawing.Size(94, 15)
        Me.Dapenerg.TabIndex = 0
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
        Me.Lbl1.Size = New System.Drawing.Size(120, 18)
        Me.Lbl1.TabIndex = 6
        Me.Lbl1.Text = "Ημερ. Λήξης:"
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
        Me.Lbl0.Size = New System.Drawing.Size(120, 18)
        Me.Lbl0.TabIndex = 2
        Me.Lbl0.Text = "Ημερ. Έναρξης:"
        '
        'Lbl
        '
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal0.Location = New System.Drawing.Point(226, 4)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 7
        Me.Cal0.TabStop = False
        '
        'DpHours
        '
        Me.DpHours.AcceptsReturn = True
        Me.DpHours.BackColor = System.Drawing.SystemColors.Window
        Me.DpHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DpHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DpHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DpHours.Location = New System.Drawing.Point(126, 46)
        Me.DpHours.MaxLength = 6
        Me.DpHours.Name = "DpHours"
        Me.DpHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DpHours.Size = New System.Drawing.Size(55, 15)
        Me.DpHours.TabIndex = 2
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(120, 18)
        Me.Lbl2.TabIndex = 9
        Me.Lbl2.Text = "% Μείωσης:"
        '
        'ErgSynDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(248, 87)
        Me.Controls.Add(Me.DpHours)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Denerg)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Dapenerg)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgSynDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ημερ. Συν-Εργασία"
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents DpHours As System.Windows.Forms.TextBox
    Public WithEvents Lbl2 As System.Windows.Forms.Label
End Class
