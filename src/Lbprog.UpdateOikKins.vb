' Writes one Kinrec back to the database through the shared MisCon connection. UpdateOikKins
' flattens several array fields of the record into fixed-width text values. It then issues three
' UPDATE statements against Oik, each filtered by the same seven key values (Ccode, Pcode, Jcode,
' Ecode, Ketos, Kmonth, Kapod). UpdateOikKinsApd replaces the OikApd rows for that key by deleting
' them and inserting one row per used slot. Text values have single quotes doubled before being
' concatenated into the SQL, while numeric fields go in as their string form.
Option Strict Off
Option Explicit On
Partial Module Lbprog


    Public Sub UpdateOikKins(ByRef Kin As Kinrec)


        Dim Up, upfig, upsfig, upal2 As String, em(1) As String, eap(3) As String
        Dim i As Byte, Upm As String
        Dim xr(1) As String


        Up = "" : upfig = "" : upsfig = "" : upal2 = ""
        ' Xores1 and Xores2 are rebuilt only when Xhmer differs from 31 zeros. Otherwise xr keeps
        ' its unassigned elements, which concatenate as empty text, so both columns are written as
        ' ''.
        If Kin.Xhmer <> New String("0", 31) Then
            xr(0) = "" : xr(1) = ""
            For i = 0 To 30
                ' Each of the 31 cells is right-padded to 5 characters, giving a 155-character
                ' value; for example, "8" becomes "8" followed by four spaces.
                xr(0) = xr(0) + Kin.Xores(i, 0) & New String(" ", 5 - Len(Kin.Xores(i, 0)))
                xr(1) = xr(1) + Kin.Xores(i, 1) & New String(" ", 5 - Len(Kin.Xores(i, 1)))
            Next i
        End If


        ' One loop drives builders of different lengths: Ktakt uses indexes 0 to 10, the two code
        ' arrays and KflAsth use 0 to 1, and Oprtpro and Odiast use 0 to 3.
        For i = 0 To 10
            ' Up joins the 11 Ktakt values with no separator, so its length depends on how each
            ' value converts to text.
            If i <= 10 Then Up = Up + CStr(Kin.Ktakt(i))
            If i <= 1 Then
                ' Each code is trimmed and padded to 4 characters, so two codes make one
                ' 8-character value.
                upfig = upfig + Trim(Kin.KepidCod(i)) & New String(" ", 4 - Len(Trim(Kin.KepidCod(i))))
                upsfig = upsfig + Trim(Kin.KtamCod(i)) & New String(" ", 4 - Len(Trim(Kin.KtamCod(i))))
                upal2 = upal2 + CStr(Kin.KflAsth(i))
            End If
            If i <= 3 Then
                ' Upm starts unassigned and concatenation treats it as empty, so it ends as the
                ' four Oprtpro entries joined.
                Upm = Upm & Kin.Oprtpro(i)
                ' eap(i) pairs Odiast(2i) with Odiast(2i+1); for example, i=1 uses entries 2 and
                ' 3. A blank date becomes 8 spaces. Otherwise the three Mid pieces rejoin
                ' characters 1 to 8 unchanged, so the pair always yields 16 characters when
                ' non-blank dates have at least 8.
                eap(i) = CStr(IIf(Trim(Kin.Odiast(i * 2)) = "", New String(" ", 8), Mid(Kin.Odiast(i * 2), 1, 2) & Mid(Kin.Odiast(i * 2), 3, 2) & Mid(Kin.Odiast(i * 2), 5, 4)) & IIf(Trim(Kin.Odiast(i * 2 + 1)) = "", New String(" ", 8), Mid(Kin.Odiast(i * 2 + 1), 1, 2) & Mid(Kin.Odiast(i * 2 + 1), 3, 2) & Mid(Kin.Odiast(i * 2 + 1), 5, 4)))
            End If
        Next i
        ' Same 16-character date pairing as eap, applied to KasthDt entries 0 and 1.
        em(0) = IIf(Trim(Kin.KasthDt(0)) = "", New String(" ", 8), Mid(Kin.KasthDt(0), 1, 2) & Mid(Kin.KasthDt(0), 3, 2) & Mid(Kin.KasthDt(0), 5, 4)) & IIf(Trim(Kin.KasthDt(1)) = "", New String(" ", 8), Mid(Kin.KasthDt(1), 1, 2) & Mid(Kin.KasthDt(1), 3, 2) & Mid(Kin.KasthDt(1), 5, 4))
        ' The second pair comes from KasthDt entries 6 and 7.
        em(1) = IIf(Trim(Kin.KasthDt(6)) = "", New String(" ", 8), Mid(Kin.KasthDt(6), 1, 2) & Mid(Kin.KasthDt(6), 3, 2) & Mid(Kin.KasthDt(6), 5, 4)) & IIf(Trim(Kin.KasthDt(7)) = "", New String(" ", 8), Mid(Kin.KasthDt(7), 1, 2) & Mid(Kin.KasthDt(7), 3, 2) & Mid(Kin.KasthDt(7), 5, 4))

        Dim strSql As String
        ' The first UPDATE carries hours, days, codes and date pairs. Oscode and Ospin fall back
        ' to a single space when empty, and OdtAsth2 and OprAsth2 read index 3 of their arrays.
        strSql = "Update Oik Set Ohmeres1=" & Kin.Ohmeres(0) & ",Ohmeres2=" & Kin.Ohmeres(1) & ",Ohmeres3=" & Kin.Ohmeres(2) & ",Ohmeres4=" & Kin.Ohmeres(3) & ",Odays=" & CStr(Kin.Kdays) & ",Okyriak1=" & Kin.Okyriak(0) & ",Okyriak2=" & Kin.Okyriak(1) & ",Okyriak3=" & Kin.Okyriak(2) & ",Okyriak4=" & Kin.Okyriak(3) & ",Oapol1=" & Kin.Oapol(0) & ",Oapol2=" & Kin.Oapol(1) & ",Oapol3=" & Kin.Oapol(2) & ",Oapol4=" & Kin.Oapol(3) & ",Ohours01=" & Kin.Khours(0) & ",Ohours02=" & Kin.Khours(1) & ",Ohours03=" & Kin.Khours(2) & ",Ohours04=" & Kin.Khours(3) & ",Ohours05=" & Kin.Khours(4) & ",Ohours06=" & Kin.Khours(5) & ",Ohours07=" & Kin.Khours(6) & ",Ohours08=" & Kin.Khours(7) & ",Otakt='" & Up & "',OepidCod='" & Replace(upfig, "'", "''") & "',OtamCod='" & Replace(upsfig, "'", "''") & "',Oscode='" & IIf(Kin.Kscode <> "", Replace(Kin.Kscode, "'", "''"), " ") & "',Ospin='" & IIf(Kin.Kspin <> "", Replace(Kin.Kspin, "'", "''"), " ") & "',Osepid='" & Replace(Kin.Ksepid, "'", "''") & "',Osypol='" & Replace(Kin.Ksypol, "'", "''") & "',Osetos=" & CStr(Kin.Ksetos) & ",Osmon=" & Kin.Ksmon & ",OdtAsth1=" & Kin.KdtAsth(0) & ",OdtAsth2=" & Kin.KdtAsth(3) & ",OprAsth1=" & Kin.KprAsth(0) & ",OprAsth2=" & Kin.KprAsth(3) & ",OasthDt1='" & em(0) & "',OasthDt2='" & em(1) & "',OflAsth='" & upal2 & "'" & ",Oflag=" & Kin.Kflag & ",OergazAx11=" & Kin.KergazAx(0, 0) & ",OergazAx12=" & Kin.KergazAx(1, 0) & ",OergazAx21=" & Kin.KergazAx(0, 1) & ",OergazAx22=" & Kin.KergazAx(1, 1) & ",OergodAx11=" & Kin.KergodAx(0, 0) & ",OergodAx12=" & Kin.KergodAx(1, 0) & ",OergodAx21=" & Kin.KergodAx(0, 1) & ",OergodAx22=" & Kin.KergodAx(1, 1) & ",Odiast1='" & eap(0) & "',Odiast2='" & eap(1) & "',Odiast3='" & eap(2) & "',Odiast4='" & eap(3) & "'" & " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Oetos=" & CStr(Kin.Ketos) & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod
        MisCon.Execute(strSql, , ADODB.CommandTypeEnum.adCmdText)

        ' The second UPDATE writes pay values, the flags, Xhmer and the Xores strings built above,
        ' using the same WHERE clause as the first.
        strSql = "Update Oik Set Omisthos=" & Kin.Kmisthos & ",Oaxia01=" & Kin.Kaxia(0) & ",Oaxia02=" & Kin.Kaxia(1) & ",Oaxia03=" & Kin.Kaxia(2) & ",Oaxia04=" & Kin.Kaxia(3) & ",Oaxia05=" & Kin.Kaxia(4) & ",Oaxia06=" & Kin.Kaxia(5) & ",Oaxia07=" & Kin.Kaxia(6) & ",Oaxia08=" & Kin.Kaxia(7) & ",Oaxia3=" & Kin.Kaxia3 & ",Oepidoma=" & Kin.Kepidoma & ",OepidAxia1=" & Kin.KepidAxia(0) & ",OepidAxia2=" & Kin.KepidAxia(1) & ",Oprokat1=" & Kin.Kprokat(0) & ",Oprokat2=" & Kin.Kprokat(1) & ",Oprokat3=" & Kin.Kprokat(2) & ",Oprokat4=" & Kin.Kprokat(3) & ",Oanadrom=" & Kin.Kanadrom & ",OanStEt=" & CStr(Kin.KanEt(0)) & ",OanEndEt=" & CStr(Kin.KanEt(1)) & ",OanStMon=" & Kin.KanMon(0) & ",OanEndMon=" & Kin.KanMon(1) & ",OergazXart=" & Kin.KergazXart & ",OergodXart=" & Kin.KergodXart & ",OergazOga=" & Kin.KergazOga & ",OergodOga=" & Kin.KergodOga & ",Otriet=" & Kin.Otriet & ",Oprtpro='" & Upm & "',Ofmy1=" & Kin.Kfmy(0) & ",Ofmy2=" & Kin.Kfmy(1) & ",OeisfAll=" & Kin.KeisfAll & ",OlockRec=" & Kin.Klockrec & ",OlockApd=" & Kin.KlockApd & ",OdieHours=" & Kin.KdieHours & ",Oeidasf='" & Replace(Kin.IeidAsf, "'", "''") & "',Okad='" & Replace(Kin.Ikad, "'", "''") & "',Okadeid='" & Replace(Kin.IkadEid, "'", "''") & "',Xhmer='" & Kin.Xhmer & "',Xores1='" & xr(0) & "',Xores2='" & xr(1) & "' Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Oetos=" & CStr(Kin.Ketos) & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod
        MisCon.Execute(strSql, , ADODB.CommandTypeEnum.adCmdText)

        strSql = "Update Oik Set "
        ' Osposo column names are the prefix plus a two-digit index: i=5 gives Osposo105 and i=30
        ' gives Osposo130. Column 0 of Ksposo feeds the Osposo1 set and column 1 feeds the Osposo2
        ' set, 60 assignments in all.
        For i = 1 To 30
            strSql = strSql & "Osposo1" & IIf(i <= 9, "0" & CStr(i), CStr(i)) & "=" & CStr(Kin.Ksposo(i - 1, 0)) & ","
        Next i
        For i = 1 To 30
            strSql = strSql & "Osposo2" & IIf(i <= 9, "0" & CStr(i), CStr(i)) & "=" & CStr(Kin.Ksposo(i - 1, 1)) & ","
        Next i
        ' Removes the comma left after the last assignment so the SET list is valid before the
        ' WHERE clause is appended.
        strSql = Left(strSql, Len(strSql) - 1)
        strSql = strSql & " Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Oetos=" & CStr(Kin.Ketos) & " And Omonth=" & Kin.Kmonth & " And Oapod=" & Kin.Kapod
        MisCon.Execute(strSql, , ADODB.CommandTypeEnum.adCmdText)

    End Sub

    ''' <summary>
    ''' Rewrites the OikApd rows for the record's key from its 12 Atype slots.
    ''' </summary>
    Public Sub UpdateOikKinsApd(ByRef Kin As Kinrec)


        Dim strSql As String
        Dim i As Byte
        Dim ke As String

        ' Deletes every OikApd row for the key first, so slots that are now unused leave no stale
        ' rows. The AapodType column is matched against Kapod.
        ke = "Delete From OikApd Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Pcode='" & Replace(Kin.Pcode, "'", "''") & "' And Jcode='" & Replace(Kin.Jcode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "'And Aetos=" & CStr(Kin.Ketos) & " And Amonth=" & Kin.Kmonth & " And AapodType=" & Kin.Kapod
        MisCon.Execute(ke, , ADODB.CommandTypeEnum.adCmdText)
        For i = 0 To 11
            ' An Atype of -1 marks an empty slot that gets no row.
            If Kin.Atype(i) <> -1 Then
                ' Aapo and Aeos use the same rule as the Oik dates: a blank value becomes 8
                ' spaces, otherwise the first 8 characters are kept.
                ke = "Insert Into OikApd (Ccode,Pcode,Jcode,Ecode,Aetos,Amonth,AapodType,AapdType,Adays,Ahmer,Aapod,AergazAx,AergodAx,Apaket,Aapo,Aeos,Aika) Values " & "('" & Replace(Kin.Ccode, "'", "''") & "','" & Replace(Kin.Pcode, "'", "''") & "','" & Replace(Kin.Jcode, "'", "''") & "','" & Replace(Kin.Ecode, "'", "''") & "'," & CStr(Kin.Ketos) & "," & Kin.Kmonth & "," & Kin.Kapod & "," & CStr(Kin.Atype(i)) & "," & Kin.Adays(i) & "," & Kin.Ahmer(i) & "," & Kin.Aapod(i) & "," & Kin.AergazAx(i) & "," & Kin.AergodAx(i) & ",'" & Replace(Kin.Apaket(i), "'", "''") & "','" & IIf(Trim(Kin.Aapo(i)) = "", New String(" ", 8), Mid(Kin.Aapo(i), 1, 2) & Mid(Kin.Aapo(i), 3, 2) & Mid(Kin.Aapo(i), 5, 4)) & "','" & IIf(Trim(Kin.Aeos(i)) = "", New String(" ", 8), Mid(Kin.Aeos(i), 1, 2) & Mid(Kin.Aeos(i), 3, 2) & Mid(Kin.Aeos(i), 5, 4)) & "','" & Replace(Kin.Aika(i), "'", "''") & "')"
                MisCon.Execute(ke, , ADODB.CommandTypeEnum.adCmdText)
            End If
        Next i

    End Sub

End Module
