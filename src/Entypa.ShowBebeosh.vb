' For a non-empty first recordset, picks one of three display routines by Pages and returns the
' vertical scrollbar to zero.
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "<Beboeggo>"
    Private Sub ShowBebeosh()
        ' No records, or Pages outside 0 to 2, leaves the display and scrollbar unchanged.
        If RstRslt1.RecordCount > 0 Then
            If Pages = 0 Then
                ShowBeb1()
                ' Minimum is set to 0 first, so setting Value to 0 stays within the scrollbar's
                ' range.
                VScroll.Minimum = 0
                VScroll.Value = 0
            End If
            If Pages = 1 Then
                ShowBeb2()
                VScroll.Minimum = 0
                VScroll.Value = 0
            End If
            If Pages = 2 Then
                ShowBeb3()
                VScroll.Minimum = 0
                VScroll.Value = 0
            End If
        End If
    End Sub
#End Region

End Class
