<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust6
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cust6))
        Me.UpdBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.XlsFile = New System.Windows.Forms.TextBox()
        Me.Lbl95 = New System.Windows.Forms.Label()
        Me.Mon = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Label = New System.Windows.Forms.Label()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UpdBut
        '
        Me.UpdBut.BackColor = System.Drawing.SystemColors.Control
        Me.UpdBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdBut.Location = New System.Drawing.Point(3, 47)
        Me.UpdBut.Name = "UpdBut"
        Me.UpdBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdBut.Size = New System.Drawing.Size(94, 22)
        Me.UpdBut.TabIndex = 12
        Me.UpdBut.Text = "Ενημέρωση"
        Me.UpdBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(103, 47)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 11
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(218, 4)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 8
        Me.Find.TabStop = False
        '
        'XlsFile
        '
        Me.XlsFile.AcceptsReturn = True
        Me.XlsFile.BackColor = System.Drawing.SystemColors.Window
        Me.XlsFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XlsFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XlsFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XlsFile.Location = New System.Drawing.Point(238, 4)
        Me.XlsFile.MaxLength = 50
        Me.XlsFile.Name = "XlsFile"
        Me.XlsFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XlsFile.Size = New System.Drawing.Size(403, 15)
        Me.XlsFile.TabIndex = 0
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl95.Location = New System.Drawing.Point(3, 4)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(210, 18)
        Me.Lbl95.TabIndex = 10
        Me.Lbl95.Text = "Αρχείο κινήσεων (Xls):"
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(193, 25)
        Me.Mon.MaxLength = 2
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 2
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(3, 26)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(138, 18)
        Me.Lbl3.TabIndex = 58
        Me.Lbl3.Text = "Ετος/Μήνας;"
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(147, 26)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 1
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label
        '
        Me.Label.BackColor = System.Drawing.SystemColors.Window
        Me.Label.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label.Location = New System.Drawing.Point(555, 48)
        Me.Label.Name = "Label"
        Me.Label.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label.Size = New System.Drawing.Size(87, 18)
        Me.Label.TabIndex = 59
        '
        'Cust6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 69)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.UpdBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.XlsFile)
        Me.Controls.Add(Me.Lbl95)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Cust6"
        Me.Text = "Ειοσαγωγή Μισθοδοσίας"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents UpdBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents XlsFile As System.Windows.Forms.TextBox
    Public WithEvents Lbl95 As System.Windows.Forms.Label
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents Label As System.Windows.Forms.Label
End Class
