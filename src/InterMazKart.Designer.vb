<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterMazKart
    Inherits System.Windows.Forms.Form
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
    Public WithEvents FileName As System.Windows.Forms.TextBox
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents Lbl As System.Windows.Forms.Label
    Friend WithEvents WebBr As AxSHDocVw.AxWebBrowser
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.FileName = New System.Windows.Forms.TextBox()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.WebBr = New AxSHDocVw.AxWebBrowser()
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(0, 357)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 0
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'FileName
        '
        Me.FileName.AcceptsReturn = True
        Me.FileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileName.Location = New System.Drawing.Point(272, 361)
        Me.FileName.MaxLength = 0
        Me.FileName.Name = "FileName"
        Me.FileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileName.Size = New System.Drawing.Size(217, 15)
        Me.FileName.TabIndex = 1
        '
        'Lbl
        '
        Me.Lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.Location = New System.Drawing.Point(88, 361)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl.Size = New System.Drawing.Size(178, 20)
        Me.Lbl.TabIndex = 3
        Me.Lbl.Text = "Αρχείο προς Αποστολή:"
        '
        'WebBr
        '
        Me.WebBr.Enabled = True
        Me.WebBr.Location = New System.Drawing.Point(3, 4)
        Me.WebBr.Size = New System.Drawing.Size(521, 337)
        Me.WebBr.TabIndex = 2
        '
        'InterMazKart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(521, 380)
        Me.Controls.Add(Me.WebBr)
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.Lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 30)
        Me.MaximizeBox = False
        Me.Name = "InterMazKart"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Μαζική Αποστολή Κάρτας Εργασίας"
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
