' Partial Windows Form class that declares a tooltip plus private state for an ADODB recordset,
' paging, counters and flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RepYpDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim AdoRslt As ADODB.Recordset
    Dim PageNo As Byte
    Dim KeyPr, I, FldCnt As Short
    Dim KeysEnable As Boolean
    Dim Pos, FileNo, FldNo As Byte
    Dim FldEpil As String
    Dim IdxEpil As String
    Dim Orfile As Short
    Dim RepChng As Boolean

End Class
