' Declares the ParamDt form's fields: a designer tooltip and three private values that all of the
' form's instance members share.
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ParamDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip

    Dim FldCnt As Short
    Dim I As Short
    Dim RecUsed As Boolean
End Class
