' Designer half of a partial Windows Forms class, holding a tooltip, a print dialog, a PowerPacks
' PrintForm and private count, flag and font fields.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KinsHmer1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlg As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' Because this is WithEvents, any Handles PrintForm1 clauses are rewired whenever this field
    ''' is reassigned.
    ''' </summary>
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm

    Dim FldCnt As Short
    Dim WorkDays As Byte

    Dim FrmLoad As Boolean

    Dim PrtFont As Font

End Class
