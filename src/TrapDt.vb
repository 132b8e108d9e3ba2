' Declares the controls and private fields of a designer-generated Windows Forms form, whose class
' is split across partial class files.
Option Strict Off
Option Explicit On

Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TrapDt
	Inherits System.Windows.Forms.Form
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
	Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
	Public ComDlgPrint As System.Windows.Forms.PrintDialog
	''' <summary>
	''' All three names take the trailing Short type, as VB.NET applies one As clause to a whole
	''' comma list.
	''' </summary>
	Dim Keypr, FldCnt, I As Short
	Dim KeysEnable As Boolean
	Dim Ergasia As Byte
	Dim Vars As String
	Dim Index As Short
End Class
