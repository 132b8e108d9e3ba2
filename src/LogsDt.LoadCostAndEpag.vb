' Fills the description box beside a code typed into a form row by looking the code up in the
' Codes table over MisCon; the two methods differ only in key prefix (05 or 08), controls and
' slice bounds.
Imports ADODB

Partial Public Class LogsDt
    Inherits System.Windows.Forms.Form

    Private Sub LoadCost(ByRef Index As Short)

        Dim Stk As New Recordset

        ' A blank code clears the description without querying.
        If Trim(LcostCod(Index).Text) = "" Then LcostLekt(Index).Text = "" : Exit Sub

        ' Doubling single quotes keeps the typed code inside the SQL literal.
        Stk.Open("Select Cline From Codes Where Ccode='05" & Replace(LcostCod(Index).Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Stk.RecordCount > 0 Then
            ' The description is cut from Cline using code type 5's start and length; for example,
            ' start 3 and length 20 gives characters 3–22.
            LcostLekt(Index).Text = Mid(Stk(0).Value, Codes(5).FldStart(0), Codes(5).FldLen(0))
        Else
            ' An unknown code blanks the whole row, including LcostLog.
            LcostCod(Index).Text = "" : LcostLekt(Index).Text = "" : LcostLog(Index).Text = ""
        End If

        Stk.Close()
        Stk = Nothing

    End Sub

    Private Sub LoadEpag(ByRef Index As Short)

        Dim Stk As New Recordset

        If Trim(LepagCod(Index).Text) = "" Then LepagLekt(Index).Text = "" : Exit Sub

        Stk.Open("Select Cline From Codes Where Ccode='08" & Replace(LepagCod(Index).Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Stk.RecordCount > 0 Then
            LepagLekt(Index).Text = Mid(Stk(0).Value, Codes(8).FldStart(0), Codes(8).FldLen(0))
        Else
            ' An unknown code also clears LepagLog1.
            LepagCod(Index).Text = "" : LepagLekt(Index).Text = "" : LepagLog1(Index).Text = ""
        End If

        Stk.Close()
        Stk = Nothing

    End Sub
End Class
