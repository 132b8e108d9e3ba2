' Designer-generated half of a Windows Forms form, declaring its component container, a public
' tooltip and working fields shared across the partial class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QuanetiaKat
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim KeyPr As Short
    ''' <summary>
    ''' Byte fields hold only 0 to 255, while Short fields hold -32768 to 32767.
    ''' </summary>
    Dim I As Byte, FldCnt As Short, J As Byte, MaxDay As Byte
    Dim OneFnd As Boolean
    Dim NumExist As Boolean

End Class
