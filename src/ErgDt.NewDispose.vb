' Form class part holding the constructor, disposal and the fields for the form's data and
' controls. The constructor builds the controls, then places the form inside Main as an MDI child
' and shows Main. The ADODB recordsets and fixed-size arrays declared here are form-level state,
' so every method of the class can use them.
Imports ADODB
Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The three recordsets are created as part of constructing each form instance, before the rest
    ''' of Sub New runs. Each is therefore never Nothing, but it stays unopened until other code
    ''' opens it.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' VB array sizes are upper bounds, so TamCods and TamAriMhtr each hold 12 strings, indexed 0
    ''' to 11.
    ''' </summary>
    Dim TamCods(11) As String
    Dim TamAriMhtr(11) As String
    Dim KinRslt As New Recordset
    ''' <summary>
    ''' Synola holds 7 integers, indexes 0 to 6, all starting at zero.
    ''' </summary>
    Dim Synola(6) As Integer
    ''' <summary>
    ''' EkadEid and EkadEidLekt each have 3 slots, 0 to 2, that start as Nothing. Reading a slot
    ''' before code stores a control in it gives Nothing.
    ''' </summary>
    Dim EkadEid(2) As TextBox
    Dim EkadEidLekt(2) As Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Sub New()


        InitializeComponent()


        'εμφανιζει την φορμα του Main από οπου ξεκινάνε οι επιλογες
        Me.MdiParent = Main

        ' Setting MdiParent needs Main to be an MDI container form, otherwise WinForms throws.
        ' Showing Main makes the parent visible so this child can appear inside it.
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not finalization, so the component
        ' list is released only then. The base call runs in both cases.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    ''' <summary>
    ''' WithEvents lets any handler that uses a Handles clause on these fields attach itself
    ''' automatically each time the field is assigned.
    ''' </summary>
    Public WithEvents Tmr As System.Windows.Forms.Timer
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents KodBut As System.Windows.Forms.Button
    Public WithEvents KathBut As System.Windows.Forms.Button
    Public WithEvents MiktaBut As System.Windows.Forms.Button
    Public WithEvents DanBut As System.Windows.Forms.Button
    Public WithEvents DatesBut As System.Windows.Forms.Button
    Public WithEvents ApodBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl17 As System.Windows.Forms.Label
    Public WithEvents Lbl16 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl32 As System.Windows.Forms.Label
    Public WithEvents Lbl33 As System.Windows.Forms.Label
    Public WithEvents Lbl34 As System.Windows.Forms.Label
    Public WithEvents Lbl35 As System.Windows.Forms.Label
    Public WithEvents Lbl37 As System.Windows.Forms.Label
    Public WithEvents Lbl38 As System.Windows.Forms.Label
    Public WithEvents Lbl39 As System.Windows.Forms.Label
    Public WithEvents Lbl42 As System.Windows.Forms.Label
    Public WithEvents Lbl94 As System.Windows.Forms.Label
    Public WithEvents Foto As System.Windows.Forms.PictureBox
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents EepagLekt As System.Windows.Forms.Label
    Public WithEvents Lbl107 As System.Windows.Forms.Label
    Public WithEvents Lbl15 As System.Windows.Forms.Label
    Public WithEvents Egenos As System.Windows.Forms.ComboBox
    Public WithEvents EoikoKat As System.Windows.Forms.ComboBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents EhmGenDt As System.Windows.Forms.TextBox
    Public WithEvents Ethl2 As System.Windows.Forms.TextBox
    Public WithEvents Ethl1 As System.Windows.Forms.TextBox
    Public WithEvents Etk As System.Windows.Forms.TextBox
    Public WithEvents Epolh As System.Windows.Forms.TextBox
    Public WithEvents Earith As System.Windows.Forms.TextBox
    Public WithEvents Eodos As System.Windows.Forms.TextBox
    Public WithEvents EtoposGen As System.Windows.Forms.TextBox
    Public WithEvents Etaft As System.Windows.Forms.TextBox
    Public WithEvents EonomMht As System.Windows.Forms.TextBox
    Public WithEvents EonomPat As System.Windows.Forms.TextBox
    Public WithEvents EeponPat As System.Windows.Forms.TextBox
    Public WithEvents EeponMht As System.Windows.Forms.TextBox
    Public WithEvents Eonoma As System.Windows.Forms.TextBox
    Public WithEvents Eepon As System.Windows.Forms.TextBox
    Public WithEvents Ecode As System.Windows.Forms.TextBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Eafm As System.Windows.Forms.TextBox

End Class
