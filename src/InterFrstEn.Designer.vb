<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterFrstEn
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.WebCtrl1 = New EO.WinForm.WebControl
        Me.WebView1 = New EO.WebBrowser.WebView
        Me.PrtBut = New System.Windows.Forms.Button
        Me.NextBut = New System.Windows.Forms.Button
        Me.PrevBut = New System.Windows.Forms.Button
        Me.WebView0 = New EO.WebBrowser.WebView
        Me.WebCtrl0 = New EO.WinForm.WebControl
        Me.SuspendLayout()
        '
        'WebCtrl1
        '
        Me.WebCtrl1.BackColor = System.Drawing.Color.White
        Me.WebCtrl1.Location = New System.Drawing.Point(3, 1)
        Me.WebCtrl1.Name = "WebCtrl1"
        Me.WebCtrl1.Size = New System.Drawing.Size(528, 337)
        Me.WebCtrl1.TabIndex = 689
        Me.WebCtrl1.Text = "Ανεμβολιαστοι"
        Me.WebCtrl1.WebView = Me.WebView1
        '
        'WebView1
        '
        Me.WebView1.InputMsgFilter = Nothing
        Me.WebView1.ObjectForScripting = Nothing
        Me.WebView1.Title = Nothing
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(2, 357)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 688
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(169, 357)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(98, 22)
        Me.NextBut.TabIndex = 687
        Me.NextBut.Text = "Εκτ.Ενσ."
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(86, 357)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(80, 22)
        Me.PrevBut.TabIndex = 686
        Me.PrevBut.Text = "Ενσημ.Πρ."
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'WebView0
        '
        Me.WebView0.InputMsgFilter = Nothing
        Me.WebView0.ObjectForScripting = Nothing
        Me.WebView0.Title = Nothing
        '
        'WebCtrl0
        '
        Me.WebCtrl0.BackColor = System.Drawing.Color.White
        Me.WebCtrl0.Location = New System.Drawing.Point(2, 1)
        Me.WebCtrl0.Name = "WebCtrl0"
        Me.WebCtrl0.Size = New System.Drawing.Size(528, 337)
        Me.WebCtrl0.TabIndex = 690
        Me.WebCtrl0.WebView = Me.WebView0
        '
        'InterFrstEn
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 381)
        Me.Controls.Add(Me.WebCtrl0)
        Me.Controls.Add(Me.WebCtrl1)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.PrevBut)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "InterFrstEn"
        Me.Text = "Ηλεκτρονική Αποστολή ""Πρώτο Ενσημο"""
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebCtrl1 As EO.WinForm.WebControl
    Friend WithEvents WebView1 As EO.WebBrowser.WebView
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Friend WithEvents WebView0 As EO.WebBrowser.WebView
    Friend WithEvents WebCtrl0 As EO.WinForm.WebControl
#End Region
End Class
