<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class LbScrollBig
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
    Public WithEvents Lscroll As System.Windows.Forms.ListView
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Lscroll = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.EpilBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lscroll
        '
        Me.Lscroll.BackColor = System.Drawing.SystemColors.Window
        Me.Lscroll.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.Lscroll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lscroll.FullRowSelect = True
        Me.Lscroll.HideSelection = False
        Me.Lscroll.LabelEdit = True
        Me.Lscroll.LabelWrap = False
        Me.Lscroll.Location = New System.Drawing.Point(3, 4)
        Me.Lscroll.Name = "Lscroll"
        Me.Lscroll.Size = New System.Drawing.Size(691, 307)
        Me.Lscroll.TabIndex = 0
        Me.Lscroll.UseCompatibleStateImageBehavior = False
        Me.Lscroll.View = System.Windows.Forms.View.List
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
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
        Me.ExitBut.TabIndex = 1
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'LbScrollBig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(697, 337)
        Me.Controls.Add(Me.Lscroll)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LbScrollBig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
#End Region
End Class
