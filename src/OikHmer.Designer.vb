Partial Class OikHmer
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

    Public WithEvents ExitBut As System.Windows.Forms.Button

    Public WithEvents Zerobut As System.Windows.Forms.Button

    Public WithEvents Xora130 As System.Windows.Forms.TextBox

    Public WithEvents Xora230 As System.Windows.Forms.TextBox

    Public WithEvents Xora129 As System.Windows.Forms.TextBox

    Public WithEvents Xora229 As System.Windows.Forms.TextBox

    Public WithEvents Xora128 As System.Windows.Forms.TextBox

    Public WithEvents Xora228 As System.Windows.Forms.TextBox

    Public WithEvents Xora127 As System.Windows.Forms.TextBox

    Public WithEvents Xora227 As System.Windows.Forms.TextBox

    Public WithEvents Xora126 As System.Windows.Forms.TextBox

    Public WithEvents Xora226 As System.Windows.Forms.TextBox

    Public WithEvents Xora125 As System.Windows.Forms.TextBox

    Public WithEvents Xora225 As System.Windows.Forms.TextBox

    Public WithEvents Xora124 As System.Windows.Forms.TextBox

    Public WithEvents Xora224 As System.Windows.Forms.TextBox

    Public WithEvents Xora123 As System.Windows.Forms.TextBox

    Public WithEvents Xora223 As System.Windows.Forms.TextBox

    Public WithEvents Xora122 As System.Windows.Forms.TextBox

    Public WithEvents Xora222 As System.Windows.Forms.TextBox

    Public WithEvents Xora121 As System.Windows.Forms.TextBox

    Public WithEvents Xora221 As System.Windows.Forms.TextBox

    Public WithEvents Xora120 As System.Windows.Forms.TextBox

    Public WithEvents Xora220 As System.Windows.Forms.TextBox

    Public WithEvents Xora119 As System.Windows.Forms.TextBox

    Public WithEvents Xora219 As System.Windows.Forms.TextBox

    Public WithEvents Xora118 As System.Windows.Forms.TextBox

    Public WithEvents Xora218 As System.Windows.Forms.TextBox

    Public WithEvents Xora117 As System.Windows.Forms.TextBox

    Public WithEvents Xora217 As System.Windows.Forms.TextBox

    Public WithEvents Xora116 As System.Windows.Forms.TextBox

    Public WithEvents Xora216 As System.Windows.Forms.TextBox

    Public WithEvents Xora115 As System.Windows.Forms.TextBox

    Public WithEvents Xora215 As System.Windows.Forms.TextBox

    Public WithEvents Xora114 As System.Windows.Forms.TextBox

    Public WithEvents Xora214 As System.Windows.Forms.TextBox

    Public WithEvents Xora113 As System.Windows.Forms.TextBox

    Public WithEvents Xora213 As System.Windows.Forms.TextBox

    Public WithEvents Xora112 As System.Windows.Forms.TextBox

    Public WithEvents Xora212 As System.Windows.Forms.TextBox

    Public WithEvents Xora111 As System.Windows.Forms.TextBox

    Public WithEvents Xora211 As System.Windows.Forms.TextBox

    Public WithEvents Xora110 As System.Windows.Forms.TextBox

    Public WithEvents Xora210 As System.Windows.Forms.TextBox

    Public WithEvents Xora19 As System.Windows.Forms.TextBox

    Public WithEvents Xora29 As System.Windows.Forms.TextBox

    Public WithEvents Xora18 As System.Windows.Forms.TextBox

    Public WithEvents Xora28 As System.Windows.Forms.TextBox

    Public WithEvents Xora17 As System.Windows.Forms.TextBox

    Public WithEvents Xora27 As System.Windows.Forms.TextBox

    Public WithEvents Xora16 As System.Windows.Forms.TextBox

    Public WithEvents Xora26 As System.Windows.Forms.TextBox

    Public WithEvents Xora15 As System.Windows.Forms.TextBox

    Public WithEvents Xora25 As System.Windows.Forms.TextBox

    Public WithEvents Xora14 As System.Windows.Forms.TextBox

    Public WithEvents Xora24 As System.Windows.Forms.TextBox

    Public WithEvents Xora13 As System.Windows.Forms.TextBox

    Public WithEvents Xora23 As System.Windows.Forms.TextBox

    Public WithEvents Xora12 As System.Windows.Forms.TextBox

    Public WithEvents Xora22 As System.Windows.Forms.TextBox

    Public WithEvents Xora11 As System.Windows.Forms.TextBox

    Public WithEvents Xora21 As System.Windows.Forms.TextBox

    Public WithEvents Xora10 As System.Windows.Forms.TextBox

    Public WithEvents Xora20 As System.Windows.Forms.TextBox

    Public WithEvents Xhmer30 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer29 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer28 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer27 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer26 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer25 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer24 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer23 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer22 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer21 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer20 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer19 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer18 As System.Windows.Forms.CheckBox

    Public WithEvents Xhmer17 As System.Windows.Forms.CheckBox
End Class
