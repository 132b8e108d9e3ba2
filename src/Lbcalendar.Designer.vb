<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Lbcalendar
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
    Public WithEvents MonthView As System.Windows.Forms.MonthCalendar
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MonthView = New System.Windows.Forms.MonthCalendar()
        Me.EpilBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'MonthView
        '
        Me.MonthView.Location = New System.Drawing.Point(9, 9)
        Me.MonthView.MaxSelectionCount = 1
        Me.MonthView.Name = "MonthView"
        Me.MonthView.TabIndex = 0
        '
        'EpilBut
        '
        Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
        Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilBut.Location = New System.Drawing.Point(9, 180)
        Me.EpilBut.Name = "EpilBut"
        Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilBut.Size = New System.Drawing.Size(82, 22)
        Me.EpilBut.TabIndex = 1
        Me.EpilBut.Text = "Επιλογή"
        Me.EpilBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(93, 180)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 2
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbcalendar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(224, 210)
        Me.Controls.Add(Me.MonthView)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Lbcalendar"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ημερολόγιο"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
