<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Keimena
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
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
    Public ComDlgPrint As System.Windows.Forms.PrintDialog
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents KeimTxt As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.KeimTxt = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 474)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 2
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 474)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 1
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'KeimTxt
        '
        Me.KeimTxt.AcceptsReturn = True
        Me.KeimTxt.BackColor = System.Drawing.SystemColors.Window
        Me.KeimTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KeimTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeimTxt.Location = New System.Drawing.Point(3, 4)
        Me.KeimTxt.MaxLength = 0
        Me.KeimTxt.Multiline = True
        Me.KeimTxt.Name = "KeimTxt"
        Me.KeimTxt.ReadOnly = True
        Me.KeimTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeimTxt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.KeimTxt.Size = New System.Drawing.Size(604, 466)
        Me.KeimTxt.TabIndex = 0
        '
        'Keimena
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(611, 496)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.KeimTxt)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "Keimena"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Κείμενα Συμβάσεων"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
