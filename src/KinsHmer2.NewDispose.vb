' Partial declaration of a Windows Forms form that holds its constructor, its Dispose override, a
' few private numeric arrays and the WithEvents controls. The controls come in numbered rows,
' suffixes 31 through 41, each with four text boxes and three check boxes, plus two standalone
' text boxes. The fields are public, so code outside the class can read and change them.
Imports ADODB
Imports Microsoft.Office.Interop
Imports EO.WebBrowser

Imports System.IO.Ports


Partial Public Class KinsHmer2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB array bounds are inclusive upper bounds, so this is 42 by 6 Singles, indexed 0..41 and
    ''' 0..5; index 41 equals the highest row suffix declared below.
    ''' </summary>
    Private Xhours(41, 5) As Single
    ''' <summary>
    ''' Three Bytes, indexes 0 to 2; the next two arrays have two elements each, indexes 0 and 1.
    ''' </summary>
    Private Xdays(2) As Byte
    Private Xores(1) As Single
    Private WorkDays(1) As Byte

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor runs before InitializeComponent, so the form exists before its
        ' controls are set up.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form esboza reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where managed objects such as the components
        ' container must not be touched.
        If Disposing Then
            ' The container may never have been created, so the Nothing check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Called on both paths, so the base Form still releases its own resources when Disposing
        ' is False.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events.
    ''' </summary>
    Public WithEvents Xmo As TextBox
    ''' <summary>
    ''' This row writes its second check box with an underscore, Xasth_41; the other rows use no
    ''' underscore.
    ''' </summary>
    Public WithEvents Xadia41 As CheckBox
    Public WithEvents Xasth_41 As CheckBox
    Public WithEvents Xhmer41 As CheckBox
    Public WithEvents Xora441 As TextBox
    Public WithEvents Xora341 As TextBox
    Public WithEvents Xora241 As TextBox
    Public WithEvents Xora141 As TextBox
    Public WithEvents Xadia40 As CheckBox
    Public WithEvents Xasth40 As CheckBox
    Public WithEvents Xhmer40 As CheckBox
    Public WithEvents Xora440 As TextBox
    Public WithEvents Xora340 As TextBox
    Public WithEvents Xora240 As TextBox
    Public WithEvents Xora140 As TextBox
    Public WithEvents Xadia39 As CheckBox
    Public WithEvents Xasth39 As CheckBox
    Public WithEvents Xhmer39 As CheckBox
    Public WithEvents Xora439 As TextBox
    Public WithEvents Xora339 As TextBox
    Public WithEvents Xora239 As TextBox
    Public WithEvents Xora139 As TextBox
    Public WithEvents Xadia38 As CheckBox
    Public WithEvents Xasth38 As CheckBox
    Public WithEvents Xhmer38 As CheckBox
    Public WithEvents Xora438 As TextBox
    Public WithEvents Xora338 As TextBox
    Public WithEvents Xora238 As TextBox
    Public WithEvents Xora138 As TextBox
    Public WithEvents Xadia37 As CheckBox
    Public WithEvents Xasth37 As CheckBox
    Public WithEvents Xhmer37 As CheckBox
    Public WithEvents Xora437 As TextBox
    Public WithEvents Xora337 As TextBox
    Public WithEvents Xora237 As TextBox
    Public WithEvents Xora137 As TextBox
    Public WithEvents Xora136 As TextBox
    Public WithEvents Xora236 As TextBox
    Public WithEvents Xora336 As TextBox
    Public WithEvents Xora436 As TextBox
    Public WithEvents Xhmer36 As CheckBox
    Public WithEvents Xasth36 As CheckBox
    Public WithEvents Xadia36 As CheckBox
    Public WithEvents Xora135 As TextBox
    Public WithEvents Xora235 As TextBox
    Public WithEvents Xora335 As TextBox
    Public WithEvents Xora435 As TextBox
    Public WithEvents Xhmer35 As CheckBox
    Public WithEvents Xasth35 As CheckBox
    Public WithEvents Xadia35 As CheckBox
    Public WithEvents Xadia34 As CheckBox
    Public WithEvents Xasth34 As CheckBox
    Public WithEvents Xadia33 As CheckBox
    Public WithEvents Xasth33 As CheckBox
    Public WithEvents Xadia32 As CheckBox
    Public WithEvents Xasth32 As CheckBox
    Public WithEvents Xadia31 As CheckBox
    Public WithEvents Xasth31 As CheckBox
    Public WithEvents Xyper1 As TextBox
    Public WithEvents Xhmer31 As CheckBox
    Public WithEvents Xhmer32 As CheckBox
    Public WithEvents Xhmer33 As CheckBox
    Public WithEvents Xhmer34 As CheckBox
    Public WithEvents Xora434 As TextBox
    Public WithEvents Xora334 As TextBox
    Public WithEvents Xora234 As TextBox
    Public WithEvents Xora134 As TextBox
    Public WithEvents Xora433 As TextBox
    Public WithEvents Xora333 As TextBox
    Public WithEvents Xora233 As TextBox
    Public WithEvents Xora133 As TextBox
    Public WithEvents Xora432 As TextBox
    Public WithEvents Xora332 As TextBox
    Public WithEvents Xora232 As TextBox
    Public WithEvents Xora132 As TextBox
    Public WithEvents Xora431 As TextBox
    Public WithEvents Xora331 As TextBox
    Public WithEvents Xora231 As TextBox
    Public WithEvents Xora131 As TextBox

End Class
