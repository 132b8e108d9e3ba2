<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Lbscroll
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
    Public WithEvents Lscroll As System.Windows.Forms.ListBox
    Public WithEvents Lcheck As System.Windows.Forms.CheckedListBox
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Lscroll = New System.Windows.Forms.ListBox()
        Me.Lcheck = New System.Windows.Forms.CheckedListBox()
        Me.EpilBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lscroll
        '
        Me.Lscroll.BackColor = System.Drawing.SystemColors.Window
        Me.Lscroll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lscroll.HorizontalScrollbar = True
        Me.Lscroll.IntegralHeight = False
        Me.Lscroll.Location = New System.Drawing.Point(3, 4)
        Me.Lscroll.Name = "Lscroll"
        Me.Lscroll.Size = New System.Drawing.Size(454, 307)
        Me.Lscroll.TabIndex = 0
        '
        'Lcheck
        '
        Me.Lcheck.BackColor = System.Drawing.SystemColors.Window
        Me.Lcheck.CheckOnClick = True
        Me.Lcheck.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lcheck.HorizontalScrollbar = True
        Me.Lcheck.IntegralHeight = False
        Me.Lcheck.Location = New System.Drawing.Point(3, 4)
        Me.Lcheck.Name = "Lcheck"
        Me.Lcheck.Size = New System.Drawing.Size(454, 307)
        Me.Lcheck.TabIndex = 1
        Me.Lcheck.Visible = False
        '
        'EpilBut
        '
        Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
        Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilBut.Location = New System.Drawing.Point(3, 314)
        Me.EpilBut.Name = "EpilBut"
        Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilBut.Size = New System.Drawing.Size(82, 22)
        Me.EpilBut.TabIndex = 2
        Me.EpilBut.Text = "Επιλογή"
        Me.EpilBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 314)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 3
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbscroll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(460, 339)
        Me.Controls.Add(Me.Lscroll)
        Me.Controls.Add(Me.Lcheck)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Lbscroll"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Επιλογή"
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
