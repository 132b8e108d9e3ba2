' Formats one ledger line from an amount in hundredths, a text and a code, either as fixed-width
' columns or as semicolon-separated fields, putting the amount on the debit or credit side by the
' boolean. Both functions wrap the fields in DatKin and LektKin and use the shared Wstr as
' scratch.
Partial Module LbEktyp

    Private Function OneLin(ByRef Aa As Integer, ByVal Poso As Integer, ByVal Log As String, ByVal Ypo As String,
                            ByVal Xreosh As Boolean) As String
        Dim Llin As String
        ' Aa is passed by reference, so successive calls number their lines consecutively from the
        ' caller's counter.
        Aa = Aa + 1
        ' Space raises an error on a negative count, so Aa must have at most 5 digits, Log at most
        ' 16 characters and Ypo at most 4.
        Llin = Space(5 - Len(CStr(Aa))) & Aa & DatKin & Log & Space(16 - Len(Log)) & Ypo & Space(4 - Len(Ypo)) & LektKin
        Wstr = Format(Poso / 100, "#########0.00")
        ' An amount longer than 13 characters becomes 13 asterisks, so the column width never
        ' changes.
        If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
        Wstr = Space(13 - Len(Wstr)) & Wstr
        ' When Xreosh is True, the amount fills the first money column and the second shows zero;
        ' otherwise the order is reversed.
        If Xreosh Then
            Llin = Llin & Wstr & Space(9) & "0,00"
        Else
            Llin = Llin & Space(9) & "0,00" & Wstr
        End If
        OneLin = Llin
    End Function

    Private Function CsvLin(ByVal Poso As Integer, ByVal Log As String, ByVal Kk As String, ByVal Xreosh As Boolean) As String
        Dim Llin As String = Nothing
        Dim Rs As New ADODB.Recordset

        ' Only for this serial suffix is the code looked up; apostrophes are doubled to keep the
        ' SQL literal intact.
        If Right(Appl.SerialNo, 5) = "51228" Then
            Rs.Open("Select Cline From Codes Where Ccode='05" & Replace(Trim(Kk), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                ' The first 10 characters of the looked-up Cline replace Kk; when no row matches,
                ' Kk is written unchanged.
                Llin = DatKin & ";" & Trim(Log) & ";" & Left(CStr(Rs.Fields(0).Value), 10) & ";"
            Else
                Llin = DatKin & ";" & Trim(Log) & ";" & Kk & ";"
            End If
            Rs.Close()
        Else
            Llin = DatKin & ";" & Trim(Log) & ";" & Kk & ";"
        End If

        ' Unlike OneLin, the amount is neither padded nor limited in length here.
        Wstr = Format(Poso / 100, "#########0.00")
        If Xreosh Then
            Llin = Llin & Wstr & ";0,00"
        Else
            Llin = Llin & "0,00;" & Wstr
        End If
        Llin = Llin & ";" & LektKin
        CsvLin = Llin
    End Function
End Module
