' Adds to the report line the next nonzero amount among four slots of a result record, with its
' description looked up by code. Cnt carries over between calls, and the line gets 29 blanks when
' no slot is left.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module LbEktyp
	

    Private Sub GetEpid(ByVal RstRslt1 As ADODB.Recordset, ByRef Cnt As Byte, ByRef Lin As String, ByRef Tsum As Integer)
        Dim RstEpid As New ADODB.Recordset
        Dim Str As String
        Dim F As Boolean
        F = False
        If Cnt <> 4 Then
            Do 
                ' Fields 85 to 88 hold the slot amounts. Slot Cnt's code is at position Cnt*4+1 of
                ' field 26, so Cnt 2 reads characters 9 to 12.
                If RstRslt1.Fields(Cnt + 85).Value <> 0 Then
                    RstEpid.Open("Select Epper From Epi Where Epcode='" & Replace(Trim(Mid$(RstRslt1.Fields(26).Value, (Cnt * 4) + 1, 4)), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstEpid.RecordCount > 0 Then Lin = Lin & Left(RstEpid.Fields(0).Value, 18) & New String(" ", 19 - Len(Left(RstEpid.Fields(0).Value, 18))) Else Lin = Lin & New String(" ", 19)
                    Str = Format(RstRslt1.Fields(Cnt + 85).Value / 100, "###,##0.00")
                    Tsum = Tsum + RstRslt1.Fields(Cnt + 85).Value
                    ' Amounts are in hundredths. An amount too wide for nine characters becomes
                    ' asterisks, which keeps the column at 19+10=29.
                    If Len(Str) > 9 Then Str = New String("*", 9)
                    Lin = Lin & New String(" ", 9 - Len(Str)) & Str & " "
                    RstEpid.Close()
                    Cnt = Cnt + 1
                    F = True
                    Exit Do
                Else
                    Cnt = Cnt + 1
                End If
                If Cnt = 4 Then Exit Do
            Loop
        End If
        If Not F Then Lin = Lin & New String(" ", 29)
        RstEpid = Nothing
    End Sub
	
End Module
