<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterTsay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents GoBack As System.Windows.Forms.Button
    Public WithEvents TsayTmr As System.Windows.Forms.Timer
    Public WithEvents PrtBut As System.Windows.Forms.Button
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterTsay))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GoBack = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.TsayTmr = New System.Windows.Forms.Timer(Me.components)
        Me.WebBr1 = New AxSHDocVw.AxWebBrowser
        Me.WebBr0 = New AxSHDocVw.AxWebBrowser
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GoBack
        '
        Me.GoBack.BackColor = System.Drawing.SystemColors.Control
        Me.GoBack.Cursor = System.Windows.Forms.Cursors.Default
        Me.GoBack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GoBack.Location = New System.Drawing.Point(85, 357)
        Me.GoBack.Name = "GoBack"
        Me.GoBack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GoBack.Size = New System.Drawing.Size(92, 22)
        Me.GoBack.TabIndex = 3
        Me.GoBack.Text = "Επιστροφή"
        Me.ToolTip1.SetToolTip(Me.GoBack, "Επιστροφή για αποσύνδεση")
        Me.GoBack.UseVisualStyleBackColor = False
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
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'TsayTmr
        '
        Me.TsayTmr.Interval = 1
        '
        'WebBr1
        '
        Me.WebBr1.Enabled = True
        Me.WebBr1.Location = New System.Drawing.Point(0, 0)
        Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr1.Size = New System.Drawing.Size(528, 337)
        Me.WebBr1.TabIndex = 674
        '
        'WebBr0
        '
        Me.WebBr0.Enabled = True
        Me.WebBr0.Location = New System.Drawing.Point(3, 4)
        Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr0.Size = New System.Drawing.Size(528, 337)
        Me.WebBr0.TabIndex = 675
        '
        'InterTsay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(534, 381)
        Me.Controls.Add(Me.WebBr0)
        Me.Controls.Add(Me.WebBr1)
        Me.Controls.Add(Me.GoBack)
        Me.Controls.Add(Me.PrtBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 30)
        Me.MaximizeBox = False
        Me.Name = "InterTsay"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ηλεκτρονική Αποστολή ΤΣΑΥ"
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
End Class
