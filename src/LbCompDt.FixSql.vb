' Builds the SQL text that writes or removes one Company row from the values on this form, and
' returns it through the ByRef Sql argument. Lbprog.Ergasia(0) picks the statement: 1 or 4 give an
' Insert, 2 an Update keyed on Ccode, and 3 a Delete; any other value leaves Sql as passed in.
' Before the statement is built, several control arrays are packed into fixed-width strings, each
' filling one column, and a 240-character string of eight-character groups is returned through
' Arg. Every text value passes through SqlText, so embedded single quotes are doubled inside the
' literals.
Imports System.Windows.Forms
Imports ADODB

Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both arguments are outputs. Sql is overwritten only for selector values 1 to 4, and Arg is
    ''' always reset and then filled unless the selector is 3.
    ''' </summary>
    Private Sub FixSql(ByRef Sql As String, ByRef Arg As String)
        ' Cleared first so that a Delete leaves Arg empty rather than holding the caller's old
        ' value.
        Arg = ""
        Dim Mdrom As String = ""

        Dim Mapok As String
        Dim Mesw As String
        Dim Aloga As String
        Dim Street As String = ""
        Dim Mipok As String
        ' The packed strings are needed only by the Insert and Update branches, so the Delete case
        ' skips building them and Mapok and the others stay unassigned.
        If Lbprog.Ergasia(0) <> 3 Then
            ' Ten check states joined into ten digits, where unchecked is 0, checked is 1 and
            ' indeterminate is 2. For example, only the first box checked gives "1000000000",
            ' stored unchanged in CsynErg.
            Mapok = CStr(CsynErg(0).CheckState) &
                    CStr(CsynErg(1).CheckState) &
                    CStr(CsynErg(2).CheckState) &
                    CStr(CsynErg(3).CheckState) &
                    CStr(CsynErg(4).CheckState) &
                    CStr(CsynErg(5).CheckState) &
                    CStr(CsynErg(6).CheckState) &
                    CStr(CsynErg(7).CheckState) &
                    CStr(CsynErg(8).CheckState) &
                    CStr(CsynErg(9).CheckState)
            ' Thirty slots of eight characters each, 240 in all, so a slot's position in Arg comes
            ' from its index. An empty or blank box still takes eight spaces.
            For i As Byte = 0 To 29
                If Trim(Argies(i).Text) <> "" Then
                    ' Takes characters 1-2, 4-5 and 7-10 and drops the separators. A text shaped
                    ' "aa.bb.cccc" becomes "aabbcccc". Shorter text yields fewer than eight
                    ' characters and shifts the slots after it.
                    Arg = Arg & Mid(Argies(i).Text, 1, 2) & Mid(Argies(i).Text, 4, 2) & Mid(Argies(i).Text, 7, 4)
                Else
                    Arg = Arg & Space(8)
                End If
            Next
            ' Ten records of 24 characters, 240 in all, stored in Camt: TamCod padded to 4 and
            ' Mhtroo padded to 20. Code "AB" with text "XYZ" gives "AB", two spaces, "XYZ" and
            ' seventeen spaces.
            For i As Byte = 0 To 9
                If Trim(TamCod(i).Text) <> "" Then
                    ' Space raises an error on a negative count, so a trimmed TamCod longer than 4
                    ' or Mhtroo longer than 20 stops the method. The same width limit holds for
                    ' every padded field below.
                    Mdrom = Mdrom & Trim(TamCod(i).Text) & Space(4 - Len(Trim(TamCod(i).Text))) & Trim(Mhtroo(i).Text) & Space(20 - Len(Trim(Mhtroo(i).Text)))
                Else
                    Mdrom = Mdrom & Space(24)
                End If
            Next
            ' Two fields padded to 4 characters each, 8 characters for Ckad. Unlike the arrays
            ' above, these texts are not trimmed before padding.
            Mipok = Ckad(0).Text & Space(4 - Len(Ckad(0).Text)) & Ckad(1).Text & Space(4 - Len(Ckad(1).Text))
            ' Three fields of 11 characters each, 33 in all, stored in CxOraria.
            Aloga = Coraria(0).Text & Space(11 - Len(Coraria(0).Text)) &
                                Coraria(1).Text & Space(11 - Len(Coraria(1).Text)) &
                                Coraria(2).Text & Space(11 - Len(Coraria(2).Text))
            ' Three fields of 12 characters each, 36 in all, stored in CkadEfor.
            Mesw = CkadEfor(0).Text & Space(12 - Len(CkadEfor(0).Text)) &
                                CkadEfor(1).Text & Space(12 - Len(CkadEfor(1).Text)) &
                                CkadEfor(2).Text & Space(12 - Len(CkadEfor(2).Text))
            ' Five pairs of a 4-character code and a 16-character key, 20 characters per pair and
            ' 100 in all, stored in Ckrypt.
            Street = Tcode(0).Text & Space(4 - Len(Tcode(0).Text)) & TkryptKey(0).Text & Space(16 - Len(TkryptKey(0).Text)) &
                     Tcode(1).Text & Space(4 - Len(Tcode(1).Text)) & TkryptKey(1).Text & Space(16 - Len(TkryptKey(1).Text)) &
                     Tcode(2).Text & Space(4 - Len(Tcode(2).Text)) & TkryptKey(2).Text & Space(16 - Len(TkryptKey(2).Text)) &
                     Tcode(3).Text & Space(4 - Len(Tcode(3).Text)) & TkryptKey(3).Text & Space(16 - Len(TkryptKey(3).Text)) &
                     Tcode(4).Text & Space(4 - Len(Tcode(4).Text)) & TkryptKey(4).Text & Space(16 - Len(TkryptKey(4).Text))
            ' Removes only the trailing padding. When every pair is empty the result is an empty
            ' string, and interior blank pairs keep their positions.
            Street = RTrim(Street)
        End If

        ' Insert and Update write the same columns but differ in small ways. The Insert trims
        ' Ccode and Cemail, while the Update matches Ccode untrimmed. The Insert writes Cfile only
        ' for selector 1 and an empty string for 4. Only the Update replaces empty TsayCode or
        ' TsayPass with a space.
        Select Case Lbprog.Ergasia(0)
            Case 1, 4
                ' Values follow the column list by position, so adding a column means adding its
                ' value at the same place. IIf turns an empty text into a single space, so those
                ' columns never receive an empty string. Val gives 0 for non-numeric text. The
                ' YesNo indexes and check states go in unquoted as integers.
                Sql = "Insert Into Company (Ccode,Cepon,LastUpd,CnomMorf,CeidComp,Codos,Cpolh,Ctk,Cedra,Cthlef,CafmTayf,Cdoy,Cxaroga," &
                      "Cstrogg,Coikodom,CaytoDays,CypolYper,CypokIka,Carfak,Cpateras,CikaCode,CikaPass,Camt,Yepon,Yonoma,Ypateras," &
                      "Yodos,Ypolh,Ytk,Ythlef,Yafm,Ytayf,Ydoy,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,Lepon,Lodos," &
                      "Lthlef,Lafm,Lmemo,Ldoy,Lmhtroo,Ladeias,CtaxisCode,CtaxisPass," &
                      "ClockEtos,ClockMon,Cactive,CuseKlash,CxOraria,CapoKeim,Clogo,ClogoWid,ClogoHei,ClogTrap,Cmon,Cmemo," &
                      "Tkepek,CtsayCode,CtsayPass,CorMhn,CorEtos,Ctrap,Ckad,CkadEfor,CergOrg,Ikepek,Cfile,Ckrypt,Thour,Ihour,Cemail,Ctpte,Cadia20,CsynErg) Values ('" &
                      SqlText(Trim(Ccode.Text)) & "','" & SqlText(Cepon.Text) & "','" & Now & "','" &
                      SqlText(IIf(CnomMorf.Text <> "", CnomMorf.Text, " ")) & "','" & SqlText(IIf(CeidComp.Text <> "", CeidComp.Text, " ")) & "','" & SqlText(Codos.Text) & "','" &
                      SqlText(Cpolh.Text) & "','" & SqlText(Ctk.Text) & "','" & SqlText(IIf(Cedra.Text <> "", Cedra.Text, " ")) & "','" &
                      SqlText(IIf(Cthlef.Text <> "", Cthlef.Text, " ")) & "','" & SqlText(CafmTayf.Text) & "','" & SqlText(IIf(Cdoy.Text <> "", Cdoy.Text, " ")) & "'," & YesNo(0).SelectedIndex & "," & YesNo(1).SelectedIndex & "," & YesNo(2).SelectedIndex & "," & YesNo(3).SelectedIndex & "," & YesNo(4).SelectedIndex & ",'" &
                      SqlText(CypokIka.Text) & "','" & SqlText(IIf(Carfak.Text <> "", Carfak.Text, " ")) & "','" & SqlText(IIf(Cpateras.Text <> "", Cpateras.Text, " ")) & "','" &
                      SqlText(IIf(IkaCode.Text <> "", IkaCode.Text, " ")) & "','" & SqlText(IIf(IkaPass.Text <> "", IkaPass.Text, " ")) & "','" &
                      SqlText(Mdrom) & "','" & SqlText(IIf(Yepon.Text <> "", Yepon.Text, " ")) & "','" & SqlText(IIf(Yonoma.Text <> "", Yonoma.Text, " ")) & "','" &
                      SqlText(IIf(Ypateras.Text <> "", Ypateras.Text, " ")) & "','" & SqlText(IIf(Yodos.Text <> "", Yodos.Text, " ")) & "','" &
                      SqlText(IIf(Ypolh.Text <> "", Ypolh.Text, " ")) & "','" & SqlText(IIf(Ytk.Text <> "", Ytk.Text, " ")) & "','" &
                      SqlText(IIf(Ythlef.Text <> "", Ythlef.Text, " ")) & "','" & SqlText(IIf(Yafm.Text <> "", Yafm.Text, " ")) & "','" &
                      SqlText(IIf(Ytayf.Text <> "", Ytayf.Text, " ")) & "','" & SqlText(IIf(Ydoy.Text <> "", Ydoy.Text, " ")) & "','" &
                      SqlText(IIf(TeponOno.Text <> "", TeponOno.Text, " ")) & "','" & SqlText(IIf(Taddress.Text <> "", Taddress.Text, " ")) & "','" &
                      SqlText(IIf(Tthlef.Text <> "", Tthlef.Text, " ")) & "','" &
                      SqlText(IIf(Tafm.Text <> "", Tafm.Text, " ")) & "','" & SqlText(IIf(Tmemo.Text <> "", Tmemo.Text, " ")) & "','" &
                      SqlText(IIf(IeponOno.Text <> "", IeponOno.Text, " ")) & "','" & SqlText(IIf(Iaddress.Text <> "", Iaddress.Text, " ")) & "','" &
                      SqlText(IIf(Ithlef.Text <> "", Ithlef.Text, " ")) & "','" & SqlText(IIf(Iafm.Text <> "", Iafm.Text, " ")) & "','" &
                      SqlText(IIf(Imemo.Text <> "", Imemo.Text, " ")) & "','" & SqlText(IIf(Leponono.Text <> "", Leponono.Text, " ")) & "','" &
                      SqlText(IIf(Laddress.Text <> "", Laddress.Text, " ")) & "','" & SqlText(IIf(Lthlef.Text <> "", Lthlef.Text, " ")) & "','" &
                      SqlText(IIf(Lafm.Text <> "", Lafm.Text, " ")) & "','" & YesNo(7).SelectedIndex & CodYeka.CheckState & SqlText(Lmemo.Text) & "','" &
                      SqlText(IIf(Ldoy.Text <> "", Ldoy.Text, " ")) & "','" & SqlText(IIf(Lmhtroo.Text <> "", Lmhtroo.Text, " ")) & "','" &
                      SqlText(IIf(Ladeias.Text <> "", Ladeias.Text, " ")) & "','" & SqlText(IIf(LtaxisCode.Text <> "", LtaxisCode.Text, " ")) & "','" & SqlText(IIf(LtaxisPass.Text <> "", LtaxisPass.Text, " ")) & "'," &
                      Val(ClockEtos.Text) & "," & Val(ClockMon.Text) & "," &
                       YesNo(5).SelectedIndex & "," & YesNo(6).SelectedIndex & ",'" & SqlText(Aloga) & "','" & SqlText(CapoKeim.Text) & "','" & SqlText(Clogo.Text) & "'," &
                      Val(ClogoWid.Text) & "," & Val(ClogoHei.Text) & ",'" & SqlText(ClogTrap(0).Text) & "'," & Cmon.CheckState & ",'" & SqlText(Cmemo.Text) &
                       "','" & SqlText(Tkepek.Text) & "','" & SqlText(TsayCode.Text) & "','" & SqlText(TsayPass.Text) & "'," & Val(CorMhn.Text) & "," & Val(CorEtos.Text) & ",'" & SqlText(Ctrap.Text) & "','" & SqlText(Mipok) & "','" & SqlText(Mesw) & "','" & SqlText(Trim(CergOrg.Text)) & "','" & SqlText(Trim(Ikepek.Text)) & "','" & SqlText(IIf(Lbprog.Ergasia(0) = 1, Trim(Cfile.Text), "")) & "','" & SqlText(Street) & "'," & CLng(Thour.Text * 10) & "," & CLng(Ihour.Text * 10) & ",'" & SqlText(Trim(Cemail.Text)) & "','" & SqlText(Trim(Ctpte.Text)) & "'," & Cadia20.CheckState & ",'" & Mapok & "')"

            ' Sets every column except Ccode, and the Where clause limits the change to the row
            ' whose Ccode equals the box text. Thour and Ihour are multiplied by 10 and rounded,
            ' so 7.5 is stored as 75. Lmemo starts with the YesNo(7) index and CodYeka state, for
            ' example "11" before the memo text.
            Case 2
                Sql = "Update Company Set " &
                "Cepon='" & SqlText(Cepon.Text) & "'" &
                ",LastUpd='" & Now & "'" &
                ",CnomMorf='" & SqlText(IIf(CnomMorf.Text <> "", CnomMorf.Text, " ")) & "'" &
                ",CeidComp='" & SqlText(IIf(CeidComp.Text <> "", CeidComp.Text, " ")) & "'" &
                ",Codos='" & SqlText(Codos.Text) & "'" &
                ",Cpolh='" & SqlText(Cpolh.Text) & "'" &
                ",Ctk='" & SqlText(Ctk.Text) & "'" &
                ",Cedra='" & SqlText(IIf(Cedra.Text <> "", Cedra.Text, " ")) & "'" &
                ",Cthlef='" & SqlText(IIf(Cthlef.Text <> "", Cthlef.Text, " ")) & "'" &
                ",CafmTayf='" & SqlText(CafmTayf.Text) & "'" &
                ",Cdoy='" & SqlText(IIf(Cdoy.Text <> "", Cdoy.Text, " ")) & "'" &
                ",Cxaroga=" & YesNo(0).SelectedIndex &
                ",Cstrogg=" & YesNo(1).SelectedIndex &
                ",CaytoDays=" & YesNo(3).SelectedIndex &
                ",CypolYper=" & YesNo(4).SelectedIndex &
                ",Coikodom=" & YesNo(2).SelectedIndex &
                ",CypokIka='" & SqlText(CypokIka.Text) & "'" &
                ",Carfak='" & SqlText(IIf(Carfak.Text <> "", Carfak.Text, " ")) & "'" &
                ",Cpateras='" & SqlText(IIf(Cpateras.Text <> "", Cpateras.Text, " ")) & "'" &
                ",CikaCode='" & SqlText(IIf(IkaCode.Text <> "", IkaCode.Text, " ")) & "'" &
                ",CikaPass='" & SqlText(IIf(IkaPass.Text <> "", IkaPass.Text, " ")) & "'" &
                ",CtaxisCode='" & SqlText(IIf(LtaxisCode.Text <> "", LtaxisCode.Text, " ")) & "'" &
                ",CtaxisPass='" & SqlText(IIf(LtaxisPass.Text <> "", LtaxisPass.Text, " ")) & "'" &
                ",Camt='" & SqlText(Mdrom) & "'" &
                ",Yepon='" & SqlText(IIf(Yepon.Text <> "", Yepon.Text, " ")) & "'" &
                ",Yonoma='" & SqlText(IIf(Yonoma.Text <> "", Yonoma.Text, " ")) & "'" &
                ",Ypateras='" & SqlText(IIf(Ypateras.Text <> "", Ypateras.Text, " ")) & "'" &
                ",Yodos='" & SqlText(IIf(Yodos.Text <> "", Yodos.Text, " ")) & "'" &
                ",Ypolh='" & SqlText(IIf(Ypolh.Text <> "", Ypolh.Text, " ")) & "'" &
                ",Ytk='" & SqlText(IIf(Ytk.Text <> "", Ytk.Text, " ")) & "'" &
                ",Ythlef='" & SqlText(IIf(Ythlef.Text <> "", Ythlef.Text, " ")) & "'" &
                ",Yafm='" & SqlText(IIf(Yafm.Text <> "", Yafm.Text, " ")) & "'" &
                ",Ytayf='" & SqlText(IIf(Ytayf.Text <> "", Ytayf.Text, " ")) & "'" &
                ",Ydoy='" & SqlText(IIf(Ydoy.Text <> "", Ydoy.Text, " ")) & "'" &
                ",Tepon='" & SqlText(IIf(TeponOno.Text <> "", TeponOno.Text, " ")) & "'" &
                ",Todos='" & SqlText(IIf(Taddress.Text <> "", Taddress.Text, " ")) & "'" &
                ",Tthlef='" & SqlText(IIf(Tthlef.Text <> "", Tthlef.Text, " ")) & "'" &
                ",Tafm='" & SqlText(IIf(Tafm.Text <> "", Tafm.Text, " ")) & "'" &
                ",Tmemo='" & SqlText(IIf(Tmemo.Text <> "", Tmemo.Text, " ")) & "'" &
                ",Iepon='" & SqlText(IIf(IeponOno.Text <> "", IeponOno.Text, " ")) & "'" &
                ",Iodos='" & SqlText(IIf(Iaddress.Text <> "", Iaddress.Text, " ")) & "'" &
                ",Ithlef='" & SqlText(IIf(Ithlef.Text <> "", Ithlef.Text, " ")) & "'" &
                ",Iafm='" & SqlText(IIf(Iafm.Text <> "", Iafm.Text, " ")) & "'" &
                ",Imemo='" & SqlText(IIf(Imemo.Text <> "", Imemo.Text, " ")) & "'" &
                ",Lepon='" & SqlText(IIf(Leponono.Text <> "", Leponono.Text, " ")) & "'" &
                ",Lodos='" & SqlText(IIf(Laddress.Text <> "", Laddress.Text, " ")) & "'" &
                ",Lthlef='" & SqlText(IIf(Lthlef.Text <> "", Lthlef.Text, " ")) & "'" &
                ",Lafm='" & SqlText(IIf(Lafm.Text <> "", Lafm.Text, " ")) & "'" &
                ",Lmemo='" & YesNo(7).SelectedIndex & CodYeka.CheckState & SqlText(Lmemo.Text) & "'" &
                ",Ldoy='" & SqlText(IIf(Ldoy.Text <> "", Ldoy.Text, " ")) & "'" &
                ",Lmhtroo='" & SqlText(IIf(Lmhtroo.Text <> "", Lmhtroo.Text, " ")) & "'" &
                ",Ladeias='" & SqlText(IIf(Ladeias.Text <> "", Ladeias.Text, " ")) & "'" &
                ",ClockEtos=" & Val(ClockEtos.Text) &
                ",ClockMon=" & Val(ClockMon.Text) &
                ",Cactive=" & YesNo(5).SelectedIndex &
                ",CuseKlash=" & YesNo(6).SelectedIndex &
                ",CxOraria='" & SqlText(Aloga) & "'" &
                ",CapoKeim='" & SqlText(CapoKeim.Text) & "'" &
                ",Clogo='" & SqlText(Clogo.Text) & "'" &
                ",ClogoWid=" & Val(ClogoWid.Text) &
                ",ClogoHei=" & Val(ClogoHei.Text) &
                ",ClogTrap='" & SqlText(ClogTrap(0).Text) & "'" &
                ",Cmon=" & Cmon.CheckState &
                ",Cmemo='" & SqlText(Cmemo.Text) & "'" &
                ",Tkepek='" & SqlText(Tkepek.Text) & "'" &
                ",CtsayCode='" & SqlText(IIf(TsayCode.Text <> "", TsayCode.Text, " ")) & "'" &
                ",CTsayPass='" & SqlText(IIf(TsayPass.Text <> "", TsayPass.Text, " ")) & "'" &
                ",CorEtos=" & Val(CorEtos.Text) &
                ",CorMhn=" & Val(CorMhn.Text) &
                ",Ctrap='" & SqlText(Ctrap.Text) & "'" &
                ",Ckad='" & SqlText(Mipok) & "'" &
                ",CkadEfor='" & SqlText(Mesw) & "'" &
                ",CergOrg='" & SqlText(Trim(CergOrg.Text)) & "'" &
                ",Ikepek='" & SqlText(Ikepek.Text) & "'" &
                ",Cfile='" & SqlText(Cfile.Text) & "'" &
                ",Ckrypt='" & SqlText(Street) & "'" &
                ",Thour=" & CLng(Thour.Text * 10) &
                ",Ihour=" & CLng(Ihour.Text * 10) &
                ",Cemail='" & SqlText(Cemail.Text) & "'" &
                ",Ctpte='" & SqlText(Ctpte.Text) & "'" &
                ",Cadia20=" & Cadia20.CheckState &
                ",CsynErg='" & Mapok &
                "' Where Ccode='" & SqlText(Ccode.Text) & "'"

            ' Only the Ccode box is read, and the row with that code is removed.
            Case 3
                Sql = "Delete From Company Where Ccode='" & SqlText(Ccode.Text) & "'"

        End Select
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays one SQL string literal, for example O'Neil
    ''' becomes O''Neil. The argument is an Object because IIf returns Object.
    ''' </summary>
    Private Shared Function SqlText(ByVal Value As Object) As String
        Return Replace(CStr(Value), "'", "''")
    End Function

End Class
