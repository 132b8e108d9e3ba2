' Looks up ErgDates periods for a Ccode/Ecode pair and loads rate and sub-record data into a
' caller's Kinrec. Each routine uses its own read-only keyset recordset on MisCon. The date
' routines read Dpros and Dapol as yyyymmdd strings, walk rows from MoveLast towards older ones,
' and stop once they reach the requested month. LoadKinTam and LoadKinYpo clear a code and its
' description when no row matches.
Option Strict Off
Option Explicit On
Partial Module Lbprog


    ''' <summary>
    ''' Returns the period in force for Month of Etos. The first row read always sets Proslipsi, and
    ''' older rows overwrite it while their Dpros or Dapol year equals Etos. Example: Etos 2023,
    ''' Month 5, rows 20230801 and 20230301: the August row is read first, then the March row
    ''' replaces it and ends the walk.
    ''' </summary>
    Public Sub LoadOneDates(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Month As Byte, ByRef Proslipsi As String, ByRef Apoxorisi As String, ByRef Proidop As String)
        Dim ads As ADODB.Recordset
        ads = New ADODB.Recordset
        Proslipsi = "" : Apoxorisi = "" : Proidop = ""
        ads.Open("Select Dpros,Dapol,Dproyp From ErgDates Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dpros,4)<='" & Etos & "' Order By Ccode,Ecode,Dpros", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If ads.RecordCount > 0 Then
            ads.MoveLast()
            Do
                If Proslipsi = "" Or Val(Left(CType(ads.Fields(0).Value, String), 4)) = Etos Or Val(Left(CType(ads.Fields(1).Value, String), 4)) = Etos Then
                    Proslipsi = ads.Fields(0).Value
                    ' Val of an empty Dapol is 0, so an open period also fills Apoxorisi and
                    ' Proidop.
                    If Val(Left(CType(ads.Fields(1).Value, String), 4)) <= Etos Then
                        Apoxorisi = Trim(CType(ads.Fields(1).Value, String))
                        Proidop = Trim(CType(ads.Fields(2).Value, String))
                    End If
                End If
                ' And binds tighter than Or, so the walk stops at a row starting in an earlier
                ' year, or in Etos on or before Month.
                If Val(Left(CType(ads.Fields(0).Value, String), 4)) < Etos Or Val(Left(CType(ads.Fields(0).Value, String), 4)) = Etos And Val(Mid(CType(ads.Fields(0).Value, String), 5, 2)) <= Month Then Exit Do
                ads.MovePrevious()
            Loop Until ads.BOF
        End If
        ads.Close()
        ads = Nothing
    End Sub

    ''' <summary>
    ''' Collects up to ten periods touching Month of Etos into arrays that must hold indices 0 to 9.
    ''' They are stored from index 9 downwards while walking newest to oldest, then packed to the
    ''' front, so index 0 holds the oldest one collected.
    ''' </summary>
    Public Sub LoadMoreDates(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Month As Byte, ByRef Proslipsi() As String, ByRef Apoxorisi() As String, ByRef Proidop() As String, ByRef ImorePros As Boolean)
        Dim ads As ADODB.Recordset
        Dim Datesm(1) As System.DateTime
        Dim Datesa(1) As System.DateTime
        Dim nn As Short
        Dim j, k As Byte
        ads = New ADODB.Recordset
        For nn = 0 To 9
            Proslipsi(nn) = "" : Apoxorisi(nn) = "" : Proidop(nn) = ""
        Next
        ' First and last day of the month, built as day/month/year text and converted implicitly.
        Datesm(0) = "01/" & Month & "/" & Etos
        Datesm(1) = GetMaxMonthDay(Etos, Month) & "/" & Month & "/" & Etos
        nn = 9
        ads.Open("Select Dpros,Dapol,Dproyp From ErgDates Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dpros,4)<='" & Etos & "' Order By Ccode,Ecode,Dpros", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If ads.RecordCount > 0 Then
            ads.MoveLast()
            Do
                Datesa(0) = System.DateTime.FromOADate(0)
                Datesa(1) = System.DateTime.FromOADate(0)
                Datesa(0) = Right(CType(ads.Fields(0).Value, String), 2) & "/" & Mid(CType(ads.Fields(0).Value, String), 5, 2) & "/" & Left(CType(ads.Fields(0).Value, String), 4)
                If Trim(CType(ads.Fields(1).Value, String)) <> "" Then
                    Datesa(1) = Right(CType(ads.Fields(1).Value, String), 2) & "/" & Mid(CType(ads.Fields(1).Value, String), 5, 2) & "/" & Left(CType(ads.Fields(1).Value, String), 4)
                Else
                    ' The minus applies before &, so an empty Dapol becomes 31 December of the
                    ' year before Etos.
                    Datesa(1) = "31/12/" & CStr(Etos) - 1
                End If
                ' After at least one period is stored, a row ending before the month stops the
                ' scan without being stored.
                If Datesa(1) < Datesm(0) And nn < 9 Then Exit Do
                ' Only rows starting after the month end fail this test.
                If Datesa(0) >= Datesm(0) And Datesa(0) <= Datesm(1) Or Datesa(0) <= Datesm(0) Or Datesa(1) >= Datesm(0) And Datesa(1) <= Datesm(1) Then
                    Proslipsi(nn) = Trim(CType(ads.Fields(0).Value, String))
                    Apoxorisi(nn) = Trim(CType(ads.Fields(1).Value, String))
                    Proidop(nn) = Trim(CType(ads.Fields(2).Value, String))
                    nn = nn - 1
                End If
                ads.MovePrevious()
                If nn = -1 Then Exit Do
            Loop Until ads.BOF
        End If
        ' The cursor is on a record only if the scan ended early. If that record starts or ends
        ' inside the month, ErrMess is called with 118, and an empty Dapol leaves its end at
        ' FromOADate(0).
        If Not ads.BOF And Not ads.EOF Then
            Datesa(0) = System.DateTime.FromOADate(0)
            Datesa(1) = System.DateTime.FromOADate(0)
            Datesa(0) = Right(CType(ads.Fields(0).Value, String), 2) & "/" & Mid(CType(ads.Fields(0).Value, String), 5, 2) & "/" & Left(CType(ads.Fields(0).Value, String), 4)
            If Trim(CType(ads.Fields(1).Value, String)) <> "" Then Datesa(1) = Right(CType(ads.Fields(1).Value, String), 2) & "/" & Mid(CType(ads.Fields(1).Value, String), 5, 2) & "/" & Left(CType(ads.Fields(1).Value, String), 4)
            If Datesa(0) >= Datesm(0) And Datesa(0) <= Datesm(1) Or Datesa(1) >= Datesm(0) And Datesa(1) <= Datesm(1) Then Call ErrMess(118, "", "", 0)
        End If
        ads.Close()
        ' nn falls from 9 by one per stored row, so 7 or less means two or more periods.
        ImorePros = nn <= 7
        ' Each empty slot takes the first filled slot after it, so entries at 8 and 9 move to 0
        ' and 1 in the same order.
        For j = 0 To 8
            For k = j + 1 To 9
                If Proslipsi(j) = "" Then
                    Proslipsi(j) = Proslipsi(k) : Apoxorisi(j) = Apoxorisi(k) : Proidop(j) = Proidop(k)
                    Proslipsi(k) = "" : Apoxorisi(k) = "" : Proidop(k) = ""
                End If
            Next
        Next
        ads = Nothing
    End Sub

    ''' <summary>
    ''' Loads into slot Index of Kin the latest TamIst row at or before Kin.Ketos and Kin.Kmonth,
    ''' joined with Tam.
    ''' </summary>
    Public Sub LoadKinTam(ByRef Kin As Kinrec, ByVal Index As Short)
        Dim ads As ADODB.Recordset
        ads = New ADODB.Recordset
        If Trim(Kin.KtamCod(Index)) = "" Then Kin.KtamLekt(Index) = "" : Exit Sub
        ads.Open("Select * From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Kin.KtamCod(Index), "'", "''") & "' And TamIst.Ietos<=" & Kin.Ketos & " Order By TamIst.Icode,TamIst.Ietos,TamIst.Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If ads.RecordCount > 0 Then
            ads.MoveLast()
            Do
                ' No row is after Ketos, so this stops at an earlier year or, in Ketos, at a month
                ' up to Kmonth.
                If ads.Fields(1).Value < Kin.Ketos Or ads.Fields(2).Value <= Kin.Kmonth Then Exit Do
                ads.MovePrevious()
            Loop Until ads.BOF
            ' BOF means every row is later than the requested month.
            If ads.BOF Then Kin.KtamCod(Index) = "" : Kin.KtamLekt(Index) = "" : ads.Close() : ads = Nothing : Exit Sub
            ' Columns 3 to 18 are read by position, in pairs, into sub-indices 0 to 3.
            Kin.Keisf(Index, 0) = ads.Fields(3).Value
            Kin.Keisf(Index, 1) = ads.Fields(4).Value
            Kin.Kconst(Index, 0) = ads.Fields(5).Value
            Kin.Kconst(Index, 1) = ads.Fields(6).Value
            Kin.Kplaf(Index, 0) = ads.Fields(7).Value
            Kin.Kplaf(Index, 1) = ads.Fields(8).Value
            Kin.Kposost(Index, 0) = ads.Fields(9).Value
            Kin.Kposost(Index, 1) = ads.Fields(10).Value

            Kin.Keisf(Index, 2) = ads.Fields(11).Value
            Kin.Keisf(Index, 3) = ads.Fields(12).Value
            Kin.Kconst(Index, 2) = ads.Fields(13).Value
            Kin.Kconst(Index, 3) = ads.Fields(14).Value
            Kin.Kplaf(Index, 2) = ads.Fields(15).Value
            Kin.Kplaf(Index, 3) = ads.Fields(16).Value
            Kin.Kposost(Index, 2) = ads.Fields(17).Value
            Kin.Kposost(Index, 3) = ads.Fields(18).Value

            ' Tam's columns come last in the join, so they are counted from the end, independent
            ' of TamIst's width.
            Kin.KtamLekt(Index) = ads.Fields(ads.Fields.Count - 14).Value
            Kin.KtamEpag(Index) = ads.Fields(ads.Fields.Count - 13).Value
            Kin.Kbarea(Index) = ads.Fields(ads.Fields.Count - 12).Value
            Kin.KtamEpik(Index) = ads.Fields(ads.Fields.Count - 11).Value
            Kin.Ktameio(Index) = ads.Fields(ads.Fields.Count - 10).Value
            Kin.KallKin(Index) = ads.Fields(ads.Fields.Count - 9).Value
            Kin.Kpaket(Index) = ads.Fields(ads.Fields.Count - 8).Value
            Kin.Ktekm(Index) = ads.Fields(ads.Fields.Count - 7).Value
            Kin.Kcalc(Index) = ads.Fields(ads.Fields.Count - 6).Value
            Kin.Kplafon(Index) = ads.Fields(ads.Fields.Count - 5).Value
            Kin.Kasf(Index) = ads.Fields(ads.Fields.Count - 4).Value
            Kin.Dpaket(Index) = ads.Fields(ads.Fields.Count - 1).Value
        Else
            Kin.KtamCod(Index) = ""
            Kin.KtamLekt(Index) = ""
        End If
        ads.Close()
        ads = Nothing
    End Sub

    ''' <summary>
    ''' Loads Yaddr of the Ypo row for Kin.Kypo within Kin.Ccode. With CheckIt, a Yenerg of 0 calls
    ''' ErrMess with 93 after the description is set.
    ''' </summary>
    Public Sub LoadKinYpo(ByRef Kin As Kinrec, Optional ByVal CheckIt As Boolean = True)
        Dim ads As ADODB.Recordset
        ads = New ADODB.Recordset
        If Trim(Kin.Kypo) = "" Then Kin.KypoLekt = "" : Exit Sub
        ads.Open("Select Yaddr,Yenerg From Ypo Where Ycode='" & Replace(Kin.Kypo, "'", "''") & "' And Ccode='" & Replace(Kin.Ccode, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If ads.RecordCount > 0 Then
            Kin.KypoLekt = ads.Fields(0).Value
            If ads.Fields(1).Value = 0 And CheckIt Then Call ErrMess(93, "", "", 0)
        Else
            Kin.Kypo = "" : Kin.KypoLekt = ""
        End If
        ads.Close()
        ads = Nothing
    End Sub

End Module
