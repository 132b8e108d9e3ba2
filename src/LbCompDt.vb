' Declares the designer-held controls and the state fields of a Windows Forms form; no field has
' an initializer, so each starts at its type's default.
Imports ADODB
Imports code6
Imports FileHandling
Imports MovingFiles
Imports FEKDB
Imports ExcelRdr
Imports myDirs
Imports Secs

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' PowerPacks line shapes appear only when hosted in a ShapeContainer.
    ''' </summary>
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape

	Dim LastUpd As Date
    Dim KeysEnable As Boolean
	Dim keyPr As Short  
	Dim Odoro As Byte
	Dim FldCnt As Short
	Dim RecUsed As Boolean
	Dim Pos As Byte
	Dim Ocomp As String
	''' <summary>
	''' Byte holds 0 to 255, so counting past 255 raises OverflowException under default overflow
	''' checking.
	''' </summary>
	Dim I As Byte
	Dim PosLst As Short
	Dim DatChng As Boolean
    Dim Ofile As String
    Dim TptePress As Boolean
    Dim TptePress1 As Boolean
    Dim RestExist As Boolean
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until assigned or ReDim'd.
    ''' </summary>
    Dim CsynErg() As CheckBox
End Class
