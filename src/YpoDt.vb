' Declares part of a Windows Forms form, with a designer component container, a public tooltip and
' private key, count, position and record flag fields.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class YpoDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim KeyPr As Short
    Dim KeysEnable As Boolean
    Dim FldCnt As Short
    ''' <summary>
    ''' Pos is a Byte, so it holds only 0 to 255; assigning a value outside that range raises an
    ''' overflow error.
    ''' </summary>
    Dim Pos As Byte
    Dim RecUsed As Boolean
    '-----------------------------------------------------------
End Class
