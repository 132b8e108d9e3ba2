' Declares the controls of a Windows Forms window, including a print dialog, a PowerPacks
' PrintForm and a label, plus Short, Byte and Boolean fields shared across the class.
Imports VB = Microsoft.VisualBasic


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OikHmer
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlg As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents Lbl As System.Windows.Forms.Label

   Dim FldCnt As Short, FrmLoad As Boolean, DaysCnt As Byte, RunCnt As Boolean
   Dim I, DatPos As Byte
End Class
