' Declares the designer-managed half of a Windows Form: its text boxes, picture boxes and toolbar
' buttons, private working fields, a constructor that opens the form inside the main form, and
' cleanup of its component container.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Kad As System.Windows.Forms.TextBox
    Public WithEvents TamBut As System.Windows.Forms.Button
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

    Dim SqlComp As String
    Dim SqlErg As String
    Dim ErgCnt, KeyPr, FldCnt As Short
    Dim KeysEnable As Boolean
    Dim TamPos As Short

    ''' <summary>
    ''' Each of E, Y, T and C is a String array with upper bound 2, so indices 0 to 2 give three
    ''' elements apiece.
    ''' </summary>
    Dim E(2), Y(2), T(2), C(2) As String
    Dim I As Short
    Dim Wstr As String
    Dim CompPress, TamPress, ErgPress As Boolean
    Dim CompStr, TamStr, ErgStr As String
    Dim FrstTm As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent so the controls already exist; Main becomes the MDI
        ' parent, and is then shown so this child has a visible container.
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The component container is released only on an explicit Dispose call, while the base
        ' class cleanup runs in every case.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
