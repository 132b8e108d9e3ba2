' Declares the fields of a Windows form: a tooltip, an ADO recordset, and small counters and
' flags.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ErgEap
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip

	Dim AdoRslt As ADODB.Recordset
	Dim I As Byte
	Dim KeyPr, FldCnt As Short
	Dim KeysEnabled As Boolean
	Dim Ergasia As Byte

End Class
