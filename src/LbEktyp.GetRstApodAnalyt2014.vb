' For the current result row, each Ergaz row with EypalOrom 3 or 5 has its summed AutEisod from
' ErgAuto added into the totals. The totals pass through Esums and Tsums, and rows are written
' unless DoZero is set. RstRslt is stepped back before reading and forward afterwards.
Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp

    Private Sub GetRstApod_Analyt2014(ByRef RstRslt As Recordset, ByRef Esums(,) As Integer, ByVal DoZero As Boolean,
                             ByRef Tsums() As Integer, ByVal Etos As Short, ByRef ApalFor As Integer, ByVal ErgEpil As Byte,
                             ByVal ApodTyp As String)

        Dim RstErg As New Recordset
        Dim RstAuto As New Recordset

        ' At EOF the last row is used, otherwise the previous one; the MoveNext at the end
        ' restores the position.
        If RstRslt.EOF = True Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        RstErg.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eamk,Etekna,Eafm From Ergaz " &
                    "Where Ccode='" & Replace(VB.Trim(RstRslt.Fields(0).Value), "'", "''") & "'" &
                    " And EypalOrom In (3,5)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ' The guard is needed because the Do loop tests EOF only after its first pass.
        If RstErg.RecordCount > 0 Then
            Do
                ' Only ErgAuto rows whose last four AutDat1 characters equal Etos are summed.
                RstAuto.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(VB.Trim(RstRslt.Fields(0).Value), "'", "''") & "'" &
                             " And Ecode='" & Replace(VB.Trim(RstErg.Fields(0).Value), "'", "''") & "'" &
                             " And Right(AutDat1,4)=" & Etos,
                             MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                ' A null or zero sum skips this Ecode, so FixTotal_Analyt2014 sees only nonzero
                ' values in Esums(1,0).
                If Not IsDBNull(RstAuto.Fields(0).Value) Then
                    If RstAuto.Fields(0).Value <> 0 Then
                        Esums(1, 0) = RstAuto.Fields(0).Value
                        FixTotal_Analyt2014(RstRslt, Esums, Tsums, ApalFor, DoZero, ErgEpil)

                        If DoZero = False Then
                            WrtRstErg_Analyt2014(RstErg, Esums, ApodTyp)
                        End If
                    End If
                End If

                ' RstAuto is closed on every pass so it can be reopened for the next Ecode.
                RstAuto.Close()
                RstErg.MoveNext()
            Loop Until RstErg.EOF = True
        End If

        RstErg.Close()
        RstErg = Nothing
        RstAuto = Nothing

        RstRslt.MoveNext()
    End Sub
    Private Sub Transfer_Analyt2014()

        ' When OristSel is 2, message 43 is shown and nothing else is done.
        If OristSel = 2 Then
            Call ErrMess(43, "", "", 0)
            Exit Sub
        End If

    End Sub
End Module
