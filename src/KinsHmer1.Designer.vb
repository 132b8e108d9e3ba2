Partial Class KinsHmer1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents Xapus As System.Windows.Forms.TextBox
    Public WithEvents XnyxtArg As System.Windows.Forms.TextBox
    Public WithEvents Xargies As System.Windows.Forms.TextBox
    Public WithEvents Xnyxt As System.Windows.Forms.TextBox
    Public WithEvents XyperErg As System.Windows.Forms.TextBox
    Public WithEvents Xepipl As System.Windows.Forms.TextBox
    Public WithEvents Xyper As System.Windows.Forms.TextBox
    Public WithEvents Week As System.Windows.Forms.TextBox
    Public WithEvents Penth As System.Windows.Forms.CheckBox
    Public WithEvents Plhres As System.Windows.Forms.CheckBox
    Public WithEvents Full As System.Windows.Forms.CheckBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Zerobut As System.Windows.Forms.Button
    Public WithEvents Xora130 As System.Windows.Forms.TextBox
    Public WithEvents Xora230 As System.Windows.Forms.TextBox
    Public WithEvents Xora330 As System.Windows.Forms.TextBox
    Public WithEvents Xora430 As System.Windows.Forms.TextBox
    Public WithEvents Xora129 As System.Windows.Forms.TextBox
    Public WithEvents Xora229 As System.Windows.Forms.TextBox
    Public WithEvents Xora329 As System.Windows.Forms.TextBox
    Public WithEvents Xora429 As System.Windows.Forms.TextBox
    Public WithEvents Xora128 As System.Windows.Forms.TextBox
    Public WithEvents Xora228 As System.Windows.Forms.TextBox
    Public WithEvents Xora328 As System.Windows.Forms.TextBox
    Public WithEvents Xora428 As System.Windows.Forms.TextBox
    Public WithEvents Xora127 As System.Windows.Forms.TextBox
    Public WithEvents Xora227 As System.Windows.Forms.TextBox
    Public WithEvents Xora327 As System.Windows.Forms.TextBox
    Public WithEvents Xora427 As System.Windows.Forms.TextBox
    Public WithEvents Xora126 As System.Windows.Forms.TextBox
    Public WithEvents Xora226 As System.Windows.Forms.TextBox
    Public WithEvents Xora326 As System.Windows.Forms.TextBox
    Public WithEvents Xora426 As System.Windows.Forms.TextBox
    Public WithEvents Xora125 As System.Windows.Forms.TextBox
    Public WithEvents Xora225 As System.Windows.Forms.TextBox
    Public WithEvents Xora325 As System.Windows.Forms.TextBox
    Public WithEvents Xora425 As System.Windows.Forms.TextBox
    Public WithEvents Xora124 As System.Windows.Forms.TextBox
    Public WithEvents Xora224 As System.Windows.Forms.TextBox
    Public WithEvents Xora324 As System.Windows.Forms.TextBox
    Public WithEvents Xora424 As System.Windows.Forms.TextBox
    Public WithEvents Xora123 As System.Windows.Forms.TextBox
    Public WithEvents Xora223 As System.Windows.Forms.TextBox
    Public WithEvents Xora323 As System.Windows.Forms.TextBox
    Public WithEvents Xora423 As System.Windows.Forms.TextBox
    Public WithEvents Xora122 As System.Windows.Forms.TextBox
    Public WithEvents Xora222 As System.Windows.Forms.TextBox
    Public WithEvents Xora322 As System.Windows.Forms.TextBox
    Public WithEvents Xora422 As System.Windows.Forms.TextBox
    Public WithEvents Xora121 As System.Windows.Forms.TextBox
    Public WithEvents Xora221 As System.Windows.Forms.TextBox
    Public WithEvents Xora321 As System.Windows.Forms.TextBox
    Public WithEvents Xora421 As System.Windows.Forms.TextBox
    Public WithEvents Xora120 As System.Windows.Forms.TextBox
    Public WithEvents Xora220 As System.Windows.Forms.TextBox
    Public WithEvents Xora320 As System.Windows.Forms.TextBox
    Public WithEvents Xora420 As System.Windows.Forms.TextBox
    Public WithEvents Xora119 As System.Windows.Forms.TextBox
    Public WithEvents Xora219 As System.Windows.Forms.TextBox
    Public WithEvents Xora319 As System.Windows.Forms.TextBox
    Public WithEvents Xora419 As System.Windows.Forms.TextBox
    Public WithEvents Xora118 As System.Windows.Forms.TextBox
    Public WithEvents Xora218 As System.Windows.Forms.TextBox
    Public WithEvents Xora318 As System.Windows.Forms.TextBox
    Public WithEvents Xora418 As System.Windows.Forms.TextBox
    Public WithEvents Xora117 As System.Windows.Forms.TextBox
    Public WithEvents Xora217 As System.Windows.Forms.TextBox
    Public WithEvents Xora317 As System.Windows.Forms.TextBox
    Public WithEvents Xora417 As System.Windows.Forms.TextBox
    Public WithEvents Xora116 As System.Windows.Forms.TextBox

    Dim Xdays(1) As Byte
    Dim Xores(1) As Single
End Class
