<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterEmvol
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterEmvol))
        Me.WebBr1 = New AxSHDocVw.AxWebBrowser
        Me.PrevBut = New System.Windows.Forms.Button
        Me.NextBut = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.WebBr0 = New AxSHDocVw.AxWebBrowser
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBr1
        '
        Me.WebBr1.Enabled = True
        Me.WebBr1.Location = New System.Drawing.Point(3, 4)
        Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr1.Size = New System.Drawing.Size(528, 337)
        Me.WebBr1.TabIndex = 678
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(86, 345)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(85, 22)
        Me.PrevBut.TabIndex = 677
        Me.PrevBut.Text = "Αναστολή"
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(171, 345)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(88, 22)
        Me.NextBut.TabIndex = 676
        Me.NextBut.Text = "Εκτ.Ανασ."
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 345)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 675
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'WebBr0
        '
        Me.WebBr0.Enabled = True
        Me.WebBr0.Location = New System.Drawing.Point(3, 4)
        Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr0.Size = New System.Drawing.Size(528, 337)
        Me.WebBr0.TabIndex = 679
        '
        'InterEmvol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(534, 369)
        Me.Controls.Add(Me.WebBr0)
        Me.Controls.Add(Me.WebBr1)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.PrtBut)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "InterEmvol"
        Me.Text = "Ηλεκτρονικη Αποστολή Ενταξης/Απένταξης Αναστολής Εμβολίου"
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
