' Declares the printing and tooltip components of a Windows form together with private state
' fields, which start at zero or False since none of them has an initializer.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KinsHmer2
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlgPrint As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' WithEvents lets methods handle this component's events through Handles clauses.
    ''' </summary>
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm

#End Region


    Dim FldCnt As Short
    Dim EnhmPos As Byte
    Dim FrmLoad As Boolean
    Dim DatPos As Byte
    Dim LstWeekDiff As Single

End Class
