' Designer-generated half of a Windows Forms window: a tooltip, open-file and print dialogs, a
' PowerPacks PrintForm, and two line shapes, plus private per-form state fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public ComDlgPrint As System.Windows.Forms.PrintDialog

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses receive this printer's events.
    ''' </summary>
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    ''' <summary>
    ''' PowerPacks line shapes draw on the form only through this container.
    ''' </summary>
    Friend WithEvents ShapeContainer4 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape

    Private KeyPr As Short
    Private Oeid As String
    Private FldCnt As Short
    Private KeysEnabled As Boolean
    ''' <summary>
    ''' As a Byte, this holds only 0 to 255.
    ''' </summary>
    Private Ergasia As Byte
    Private Ogcode As String
End Class
