' Declares part of a Windows Forms form that holds a tooltip, file-open and print dialogs, a form
' printer and an embedded ActiveX web browser, plus private fields for the form's state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public ComDlgPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' WithEvents lets this form's methods handle events from the form printer and the web browser
    ''' through Handles clauses.
    ''' </summary>
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents WebBr As AxSHDocVw.AxWebBrowser

    Dim KeysEnabled, KinExist As Boolean
    Dim KeyPr, FldCnt As Short
    Dim RecUsed As Boolean
    Dim Pos As Byte
    Dim LastUpd As Date
    Dim Apol, Pros, Proidop As String
    Dim FrstPg As Boolean
    Dim IkaCode, IkaPass As String
    Dim IndexNo As Byte
    Dim EsmbSt As String
    Dim PosExist As Boolean
    Dim Orario As String
    Dim Oscode As String
    Dim DatChng As Boolean
    Dim Oplhres As Byte
    Dim OcalcType As Byte
    Dim OkadEid As String
    Dim Ofull As Byte
    Dim Osymb As String
    Dim Ogcode As String
    Dim I As Short
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until a ReDim gives it a size.
    ''' </summary>
    Dim RecNos() As Object
    Dim Cnt As Byte
    Dim RecNum As Byte
    Dim ComCode As String
    Dim ErgCode As String
    Dim StrSrch As Byte
    Dim Epids As String

End Class
