<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KinRst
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
	Public WithEvents EisBut As System.Windows.Forms.Button
	Public WithEvents Kins2 As System.Windows.Forms.CheckBox
	Public WithEvents Kins1 As System.Windows.Forms.CheckBox
	Public WithEvents Kins0 As System.Windows.Forms.CheckBox
    Public WithEvents Kins As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.EisBut = New System.Windows.Forms.Button
        Me.Kins2 = New System.Windows.Forms.CheckBox
        Me.Kins1 = New System.Windows.Forms.CheckBox
        Me.Kins0 = New System.Windows.Forms.CheckBox
        Me.Kins = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
        CType(Me.Kins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EisBut
        '
        Me.EisBut.BackColor = System.Drawing.SystemColors.Control
        Me.EisBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EisBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EisBut.Location = New System.Drawing.Point(3, 52)
        Me.EisBut.Name = "EisBut"
        Me.EisBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EisBut.Size = New System.Drawing.Size(82, 22)
        Me.EisBut.TabIndex = 3
        Me.EisBut.Text = "Εισαγωγή"
        Me.EisBut.UseVisualStyleBackColor = False
        '
        'Kins2
        '
        Me.Kins2.BackColor = System.Drawing.SystemColors.Control
        Me.Kins2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Kins2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kins.SetIndex(Me.Kins2, CType(2, Short))
        Me.Kins2.Location = New System.Drawing.Point(3, 28)
        Me.Kins2.Name = "Kins2"
        Me.Kins2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kins2.Size = New System.Drawing.Size(166, 20)
        Me.Kins2.TabIndex = 2
        Me.Kins2.Text = "Δώρο"
        Me.Kins2.UseVisualStyleBackColor = False
        '
        'Kins1
        '
        Me.Kins1.BackColor = System.Drawing.SystemColors.Control
        Me.Kins1.Checked = True
        Me.Kins1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Kins1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Kins1.Enabled = False
        Me.Kins1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kins.SetIndex(Me.Kins1, CType(1, Short))
        Me.Kins1.Location = New System.Drawing.Point(177, 4)
        Me.Kins1.Name = "Kins1"
        Me.Kins1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kins1.Size = New System.Drawing.Size(146, 20)
        Me.Kins1.TabIndex = 1
        Me.Kins1.Text = "Επίδομα Αδειας"
        Me.Kins1.UseVisualStyleBackColor = False
        '
        'Kins0
        '
        Me.Kins0.BackColor = System.Drawing.SystemColors.Control
        Me.Kins0.Checked = True
        Me.Kins0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Kins0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Kins0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kins.SetIndex(Me.Kins0, CType(0, Short))
        Me.Kins0.Location = New System.Drawing.Point(3, 4)
        Me.Kins0.Name = "Kins0"
        Me.Kins0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kins0.Size = New System.Drawing.Size(166, 20)
        Me.Kins0.TabIndex = 0
        Me.Kins0.Text = "Μη Ληφθείσα Άδεια"
        Me.Kins0.UseVisualStyleBackColor = False
        '
        'KinRst
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(325, 76)
        Me.ControlBox = False
        Me.Controls.Add(Me.EisBut)
        Me.Controls.Add(Me.Kins2)
        Me.Controls.Add(Me.Kins1)
        Me.Controls.Add(Me.Kins0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KinRst"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Προβλεπόμενες με την απόλυση κινήσεις"
        CType(Me.Kins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
