' Designer-generated partial Windows Forms class declaring a public tooltip and four private
' counter and flag fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    Public ToolTip1 As System.Windows.Forms.ToolTip

#Region "-------1--PubliskaMetavlites--"
    ''' <summary>
    ''' Class-level Dim defaults to Private, so only LogsDt code can use these fields.
    ''' </summary>
    Dim KeyPr As Short
    Dim ErgNo As Short
    Dim FldCnt As Short
    Dim FldNull As Boolean
#End Region

End Class
