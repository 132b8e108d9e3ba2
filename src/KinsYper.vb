' Declares a Windows Forms form's fields: a public tooltip and private byte, short and flag values
' that last as long as the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class KinsYper
	Inherits System.Windows.Forms.Form
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' Byte fields hold only 0 to 255, so any larger page or error number overflows.
	''' </summary>
	Dim PageNo As Byte
	Dim ErrNo As Byte
	Dim I As Short
	Dim FldCnt As Short
	Dim KeysEnabled As Boolean
	Dim Ci, Cpage, Cindex As Short
End Class
