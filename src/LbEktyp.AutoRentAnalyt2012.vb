' Reads yearly sums of AutEisod from ErgAuto for the Ccode in field 0 of the current RstRslt row,
' and passes nonzero totals to the writer routines through Esums(1, 0). Each reading routine first
' steps RstRslt back one row, or to the last row when it is at EOF. At the end it steps forward
' again, so callers must already have moved past the row being processed. All queries open
' read-only keyset recordsets on MisCon.
Imports ADODB
Imports System.Math
Imports Excel = Microsoft.Office.Interop.Excel

Partial Module LbEktyp

    ''' <summary>
    ''' Sums rows with a blank AutPer whose Ecode belongs to an Ergaz row with the same Ccode and
    ''' whose Eafm starts with the first nine characters of RstRslt's third-from-last field.
    ''' </summary>
    Private Sub GetRent_Analyt2012(ByRef RstRslt As Recordset, ByRef ApodTyp As String,
        ByRef Esums(,) As Int32, ByRef Tsums() As Int32, ByVal Dosum As Boolean,
          ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Int32,
           ByRef XarPos() As Int32, ByRef PosEkp As Int32, ByVal Etos As Int16,
         ByRef Sums() As Int32, ByVal ErgEpil As Byte)

        Dim RstEis As New Recordset

        ' Starts at zero so that a null or zero sum leads to the skip below.
        Esums(1, 0) = 0
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        ' Doubling each apostrophe keeps it inside the SQL literal. Right(AutDat1,4) must equal
        ' Etos, so Etos 2012 matches AutDat1 values ending in 2012.
        RstEis.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "'" &
            " And Right(AutDat1,4)=" & CStr(Etos) & " And Rtrim(AutPer)=''" &
               " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value, "'", "''") & "'" &
           " And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')",
           MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Not IsDBNull(RstEis.Fields(0).Value) Then
            If RstEis.Fields(0).Value <> 0 Then Esums(1, 0) = RstEis.Fields(0).Value
        End If

        RstEis.Close()

        ' Without a nonzero sum, no totals are fixed and nothing is written.
        If Esums(1, 0) = 0 Then GoTo TeliatRst

        ' Totals are fixed before writing, so WrtErg_Analyt2012 sees the updated Esums and Sums.
        FixTotal_Analyt2012(RstRslt, Esums, Tsums, Dosum, DoZero, ErgType, ApalFor, XarPos, PosEkp, CByte(ErgEpil))

        WrtErg_Analyt2012(RstRslt, ApalFor, ApodTyp, Esums, Sums, ErgEpil)
' Both paths end here, so RstRslt is always moved forward again.
TeliatRst:
        RstEis = Nothing
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' For each Ergaz row of this Ccode with EypalOrom 3, 4 or 5, sums ErgAuto rows for year Etos
    ''' whose AutPer is not blank, and writes each nonzero sum.
    ''' </summary>
    Private Sub GetRstAuto_Analyt2012(ByRef RstRslt As Recordset, ByRef Esums(,) As Int32, ByRef ApodTyp As String,
      ByVal Etos As Int16)

        Dim Rst As New Recordset
        Dim RstEis As New Recordset

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        Rst.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eamk,Etekna,Eafm From Ergaz Where Ccode='" &
         Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,4,5)", MisCon, CursorTypeEnum.adOpenKeyset,
         LockTypeEnum.adLockReadOnly)

        ' The Do body runs once before Loop Until tests EOF, so an empty result must be skipped
        ' here.
        If Rst.RecordCount > 0 Then

            Do
                RstEis.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "'" &
                    " And Rtrim(AutPer)<>'' And Ecode='" & Replace(Trim(Rst.Fields(0).Value), "'", "''") & "'" &
                            " And Right(AutDat1,4)=" & CStr(Etos), MisCon, CursorTypeEnum.adOpenKeyset,
                            LockTypeEnum.adLockReadOnly)

                If Not IsDBNull(RstEis.Fields(0).Value) Then
                    If RstEis.Fields(0).Value <> 0 Then
                        Esums(1, 0) = RstEis.Fields(0).Value
                        ' Rst still points at the current Ergaz row, so the writer gets that row
                        ' together with its sum.
                        WrtRstErg_Analyt2012(Rst, ApodTyp, Esums)
                    End If
                End If

                RstEis.Close()
                Rst.MoveNext()
            Loop Until Rst.EOF
        End If

        Rst.Close()
        Rst = Nothing
        RstEis = Nothing
        RstRslt.MoveNext()

    End Sub

    ''' <summary>
    ''' Same as GetRstAuto_Analyt2012, but keeps only ErgAuto rows whose AutPer is blank.
    ''' </summary>
    Private Sub GetRstRent_Analyt2012(ByRef RstRslt As Recordset, ByRef Esums(,) As Int32,
         ByRef ApodTyp As String, ByVal Etos As Int16)

        Dim Rst As New Recordset
        Dim RstEis As New Recordset

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        Rst.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eamk,Etekna,Eafm From Ergaz Where Ccode='" &
             Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,4,5)", MisCon, CursorTypeEnum.adOpenKeyset,
        LockTypeEnum.adLockReadOnly)

        If Rst.RecordCount > 0 Then
            Do
                RstEis.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "'" &
                " And Rtrim(AutPer)='' And Ecode='" & Replace(Trim(Rst.Fields(0).Value), "'", "''") & "'" & " And Right(AutDat1,4)=" &
                CStr(Etos), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                If Not IsDBNull(RstEis.Fields(0).Value) Then
                    If RstEis.Fields(0).Value <> 0 Then
                        Esums(1, 0) = RstEis.Fields(0).Value
                        WrtRstErg_Analyt2012(Rst, ApodTyp, Esums)
                    End If
                End If

                RstEis.Close()
                Rst.MoveNext()
            Loop Until Rst.EOF
        End If

        Rst.Close()
        Rst = Nothing
        RstEis = Nothing
        RstRslt.MoveNext()

    End Sub

    ''' <summary>
    ''' Reports message 43 only when OristSel is 2; for any other value it does nothing.
    ''' </summary>
    Private Sub Transfer_Analyt2012()

        If OristSel = 2 Then
            ErrMess(43, "", "", 0)
        End If

    End Sub


End Module
