' Declares a Windows form holding a public tooltip plus private state fields (a record, key and
' field counts, flags, page and position bytes), none initialized here.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class OikDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim Kin As Lbprog.Kinrec
    Dim KeyPr As Short
    Dim KeysEnable As Boolean
    Dim FldCnt As Short
    Dim EnFld As Boolean
    Dim PrtLoad As Boolean
    ''' <summary>
    ''' Byte fields can only hold values from 0 to 255.
    ''' </summary>
    Dim Ksymbpage As Byte
    Dim KapdPage As Byte
    Dim Pos As Byte
    Dim Pika As String
End Class
