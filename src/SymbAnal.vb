' Partial designer-generated Windows Form with a public tooltip and class-wide private Short
' fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SymbAnal
	Inherits System.Windows.Forms.Form

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip

	''' <summary>
	''' Class-level Dim makes these private fields, each starting at zero.
	''' </summary>
	Dim Keypr, FldCnt As Short

	Dim SthlNo, LinNo As Short
	Dim J, I As Short
End Class
