' Reads one row of a recordset and copies its values into variables declared outside this method,
' picking each column by its offset from the end of the row. For several name, tax-number, hours
' and schedule fields it reads one column and falls back to a paired column when the first is
' blank. Three count queries over the shared connection MisCon fill Serg(0), Serg(1) and Serg(2)
' for the company code in field 0. PutYpeyth decides which set of columns fills the L-prefixed
' fields, and its inverse is kept in PutLog.
Imports ADODB
Partial Module LbEktyp

    Private Sub LoadKatProsData_KatProsop(ByRef RstRslt1 As Recordset, ByVal Mdate As String, ByVal PutYpeyth As Boolean) 'Φορτώνει στοιχεία από τον Πίνακα Katpros
        Dim tds1 As New Recordset, [Cstr] As String
        ' Columns are read as Fields.Count minus an offset, so adding or removing columns at the
        ' end of the caller's query shifts every read below.
        YpoPar = RstRslt1.Fields(RstRslt1.Fields.Count - 44).Value
        If Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 60).Value) <> "" Then
            ' Characters 1-2 and 4-5 are joined and the third is skipped, so "12.34" gives "1234".
            ' Column Count-60 is used when non-blank, otherwise Count-43.
            CkadEfor = Left(RstRslt1.Fields(RstRslt1.Fields.Count - 60).Value, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 60).Value, 4, 2)
        Else
            CkadEfor = Left(RstRslt1.Fields(RstRslt1.Fields.Count - 43).Value, 2) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 43).Value, 4, 2)
        End If
        IkaCode = RstRslt1.Fields(RstRslt1.Fields.Count - 42).Value
        IkaPass = RstRslt1.Fields(RstRslt1.Fields.Count - 41).Value
        ' Only the second character is converted, so "A7" gives 7, and a non-numeric character
        ' gives 0 through Val.
        CodYeka = Val(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 56).Value, 2, 1))
        ProtPin = RstRslt1.Fields(RstRslt1.Fields.Count - 54).Value
        ' Rebuilds an eight-character value as two/two/four characters, e.g. "01234567" becomes
        ' "01/23/4567".
        DatPin = Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 53).Value, 1, 2) & "/" & Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 53).Value, 3, 2) & "/" & Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 53).Value, 5, 4)
        ' Counts the company's employees with Egenos=0, Yenerg=1, EypalOrom up to 2 and a blank
        ' EaaAnhl who have an ErgDates row with a blank Dapol or a Dapol not before Mdate. Dapol
        ' is compared as text, so Mdate must use the same text layout. Single quotes are doubled
        ' so both values stay inside their literals.
        [Cstr] = "Select Count(*) From Ergaz Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where Ergaz.Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Yenerg=1 And EypalOrom<=2 And Egenos=0 And Rtrim(EaaAnhl)='' " & _
               "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='" & Replace(Mdate, "'", "''") & "'))"
        tds1.Open([Cstr], MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        ' Serg(0) is assigned only inside this If; when it is skipped, Serg(0) keeps the value it
        ' held before the call.
        If Not IsDBNull(tds1.Fields(0).Value) > 0 Then Serg(0) = tds1.Fields(0).Value
        tds1.Close()
        ' The second count drops the Yenerg test and requires Egenos=1, with the same EypalOrom,
        ' EaaAnhl and date filters.
        [Cstr] = "Select Count(*) From Ergaz Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where Ergaz.Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Egenos=1 And EypalOrom<=2 And Rtrim(EaaAnhl)='' " & _
               "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='" & Replace(Mdate, "'", "''") & "'))"
        tds1.Open([Cstr], MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(tds1.Fields(0).Value) > 0 Then Serg(1) = tds1.Fields(0).Value
        tds1.Close()
        ' The third count ignores Egenos and Yenerg and instead requires a non-blank EaaAnhl.
        [Cstr] = "Select Count(*) From Ergaz Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where Ergaz.Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And EypalOrom<=2 And Rtrim(EaaAnhl)<>'' " & _
               "And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Dapol>='" & Replace(Mdate, "'", "''") & "'))"
        tds1.Open([Cstr], MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(tds1.Fields(0).Value) > 0 Then Serg(2) = tds1.Fields(0).Value
        tds1.Close()
        Eafm = Trim(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, 9))
        Tonoma = ""
        Thour = 0
        Ionoma = ""
        Ihour = 0
        Lonoma = ""
        ' The T fields prefer column Count-6 and fall back to Count-37. Thour follows the same
        ' test, reading Count-52 when Count-6 is blank and Count-50 otherwise.
        Wstr = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value))
        ' Splits at the first space, so "AB CD EF" gives Tepon "AB" and Tonoma "CD EF". With no
        ' space, the whole value goes to Tepon and Tonoma keeps the empty string set above.
        Dim espace As Byte = InStr(1, Wstr, " ")
        If espace Then
            Tepon = Trim(Left(Wstr, espace - 1))
            Tonoma = Trim(Right(Wstr, Len(Wstr) - espace))
        Else
            Tepon = Wstr
        End If
        If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value) = "" Then
            Thour = RstRslt1.Fields(RstRslt1.Fields.Count - 52).Value
        Else
            Thour = RstRslt1.Fields(RstRslt1.Fields.Count - 50).Value
        End If
        Tafm = Trim(Left(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 36).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), 9))
        Torario = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 35).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value))

        ' The fallback pair here is Count-47 then Count-40.
        Tkepek = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 47).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 40).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 47).Value))

        Tlhxh = RstRslt1.Fields(RstRslt1.Fields.Count - 62).Value
        Ilhxh = RstRslt1.Fields(RstRslt1.Fields.Count - 61).Value

        Wstr = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value))
        espace = InStr(1, Wstr, " ")
        If espace Then
            Iepon = Trim(Left(Wstr, espace - 1))
            Ionoma = Trim(Right(Wstr, Len(Wstr) - espace))
        Else
            Iepon = Wstr
        End If
        If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) = "" Then
            Ihour = RstRslt1.Fields(RstRslt1.Fields.Count - 51).Value
        Else
            Ihour = RstRslt1.Fields(RstRslt1.Fields.Count - 49).Value
        End If
        Iafm = Trim(Left(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 9))
        Iorario = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value))
        Ikepek = Trim(IIf(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 46).Value) = "", RstRslt1.Fields(RstRslt1.Fields.Count - 45).Value, RstRslt1.Fields(RstRslt1.Fields.Count - 46).Value))
        ' When PutLog is true, the L name comes from one column split at its first space, and the
        ' tax number, address and phone come from Count-14 to Count-16. Otherwise they come from
        ' separate surname and name columns, and the tax number uses the same column as Eafm.
        PutLog = Not PutYpeyth
        If PutLog Then
            espace = InStr(1, RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, " ")
            If espace Then
                Lepon = Trim(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, espace - 1))
                Lonoma = Trim(Right(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, Len(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) - espace))
            Else
                Lepon = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value)
            End If
            Lafm = Trim(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value, 9))
            Laddr = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value)
            Lthl = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value)
        Else
            Lepon = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value)
            Lonoma = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value)
            Lafm = Trim(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, 9))
            ' Each part is trimmed before joining, so a blank middle part leaves two spaces, e.g.
            ' "A", "" and "B" give "A  B".
            Laddr = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value)
            Lthl = Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value)
        End If
        ' The recordset was already closed after each count, so only the reference is dropped
        ' here.
        tds1 = Nothing
    End Sub
End Module
