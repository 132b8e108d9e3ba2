' Writes the form's record, keyed by the Ccode and Ecode text boxes, to table Ergaz through the
' ADODB connection MisCon, or deletes it, depending on the mode in Lbprog.Ergasia(11). SaveData
' first packs the form's control arrays and check boxes into fixed-width and digit strings. It
' then runs an optional insert and three updates, all built as SQL text. For modes 4 and 5 it also
' copies the ErgRest row of the record named by Ogcode onto the new keys. SqlStr escapes the text
' values that are placed inside quotes in those statements.
Imports ADODB

Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes a value usable inside a single-quoted SQL literal by doubling each apostrophe, so
    ''' O'Neil becomes O''Neil. Nothing and DBNull both give an empty string, which lets ErgRest
    ''' field values that may be Null be passed straight in.
    ''' </summary>
    Private Shared Function SqlStr(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        Return CStr(value).Replace("'", "''")
    End Function

    ''' <summary>
    ''' Mode 3 deletes the record from seven tables. Modes 1, 4 and 5 insert a new Ergaz row first,
    ''' and mode 2 only updates the existing one. Any other mode builds the packed strings but runs
    ''' no statement.
    ''' </summary>
    Private Sub SaveData()
        Dim rsErgRest As New ADODB.Recordset
        Dim ypoloipo As String, ptamcodes As String, arimhtr(1) As String, arimhtr0(1) As String, arYpoloipo(1) As String   'κωδικοί ταμείων
        Dim costcodes As String, Epepid As String, Esxolia1 As String, Apanan As String, tamcode As String
        Dim i As Short

        ' The packed strings are needed only for the updates, so the delete mode skips building
        ' them.
        If Lbprog.Ergasia(11) <> 3 Then
            ' Builds a 10-character key from TeKad padded to 4 and TeKadEid padded to 6, for
            ' example "12" and "345" give "12  345   ". Each text must fit its width, because New
            ' String throws on a negative count.
            tamcode = TeKad.Text & New String(" ", 4 - Len(TeKad.Text)) & TeKadEid.Text & New String(" ", 6 - Len(TeKadEid.Text))
            '''ΑΦΑΙΡΩ ΤΑ ' ΑΠΑΓΟΡΕΥΣΩ ΤΑ '
            Dim pos1 As Short
            ' Replaces every apostrophe in the three note boxes with a space and writes the result
            ' back to the box. Esxolia1 is later placed in the SQL text without SqlStr, so this
            ' step is what keeps the quotes in that statement balanced.
            For i = 0 To 2
                If Len(Esxolia(i).Text) <> 0 Then
                    Esxolia1 = Esxolia(i).Text
                    Do
                        pos1 = InStr(1, Esxolia1, "'")
                        If pos1 <> 0 Then
                            Mid(Esxolia1, pos1, 1) = " "
                        End If
                    Loop While pos1 <> 0
                    Esxolia(i).Text = Esxolia1
                End If
            Next i
            Esxolia1 = ""

            ptamcodes = "" : ypoloipo = "" : arimhtr(0) = "" : arimhtr(1) = "" : arimhtr0(0) = "" : arimhtr0(1) = ""
            Epepid = "" : costcodes = "" : Esxolia1 = "" : arYpoloipo(0) = "" : arYpoloipo(1) = ""
            ' Joins the three note lines, each padded to 85 characters, into one 255-character
            ' value, so each line can be read back at a fixed offset. A line longer than 85
            ' characters makes New String throw.
            Esxolia1 = Esxolia(0).Text & New String(" ", 85 - Len(Esxolia(0).Text)) & Esxolia(1).Text & New String(" ", 85 - Len(Esxolia(1).Text)) & Esxolia(2).Text & New String(" ", 85 - Len(Esxolia(2).Text))

            ' One pass fills every packed string, and each array uses only its own range of i.
            ' There are 4 cost codes, 12 fund codes and meter numbers, 10 meter suffixes, 17
            ' Eperiod flags, 12 Pperiod and Ptakt flags, and 5 EepidCod codes. The EsEpid and
            ' EsYpol arrays are read for all 30 indexes.
            For i = 0 To 29
                If i <= 3 Then
                    costcodes = costcodes & Trim(EcostCod.Item(i).Text) & New String(" ", 4 - Len(Trim(EcostCod.Item(i).Text)))
                End If
                If i <= 11 Then  ' ERG AUTO - 12 FORES
                    ' Twelve fund codes of 4 characters each give a 48-character string.
                    ptamcodes = ptamcodes & Trim(TamCods(i)) & New String(" ", 4 - Len(Trim(TamCods(i))))
                    ' Uses only the first 10 characters of each TamAriMhtr entry, trimmed and
                    ' padded back to 10, for 120 characters in all.
                    arimhtr(0) = arimhtr(0) & Trim(Strings.Left(TamAriMhtr(i), 10)) & New String(" ", 10 - Len(Trim(Strings.Left(TamAriMhtr(i), 10))))
                    If i <= 9 Then
                        ' Characters 11 to 15 of the first ten entries go into a separate
                        ' 50-character string, padded to 5 each. A value of "ABC1234567XY"
                        ' contributes "ABC1234567" here and "XY   " to this string.
                        arimhtr(1) = arimhtr(1) & Trim(Mid(TamAriMhtr(i), 11, 5)) & New String(" ", 5 - Len(Trim(Mid(TamAriMhtr(i), 11, 5))))
                    End If
                End If
                If i <= 16 Then
                    ' Each CheckState adds one digit, 0 for unchecked, 1 for checked and 2 for
                    ' indeterminate, so the 17 boxes give a 17-digit string.
                    arimhtr0(0) = arimhtr0(0) & CInt(Eperiod(i).CheckState)
                End If
                If i <= 11 Then
                    arimhtr0(1) = arimhtr0(1) & CInt(Pperiod(i).CheckState)
                    ' ypoloipo holds the 12 Ptakt check states as digits, not an amount. It is
                    ' saved to column Ptakt.
                    ypoloipo = ypoloipo & CStr(Ptakt(i).CheckState)
                End If
                If i <= 4 Then
                    ' Five codes of 4 characters each give 20 characters.
                    Epepid = Epepid & Trim(EepidCod.Item(i).Text) & New String(" ", 4 - Len(Trim(EepidCod.Item(i).Text)))
                End If
                ' Position i keeps the digit already in Epids when it is 2 or more. Otherwise the
                ' EsEpid check state is used. If Epids is "0210…", position 2 keeps "1" from the
                ' box state, or "0", while position 1 keeps "2". IIf evaluates both branches, so
                ' EsEpid.Item(i) is read for every i.
                arYpoloipo(0) = arYpoloipo(0) & IIf(Val(Mid(Epids, i + 1, 1)) >= 2, Mid(Epids, i + 1, 1), CStr(EsEpid.Item(i).CheckState))
                arYpoloipo(1) = arYpoloipo(1) & EsYpol.Item(i).CheckState
            Next i

        End If


        ' Modes 1, 2, 4 and 5 share the same three updates. The insert and the ErgRest copy depend
        ' on the mode inside the branch.
        Select Case Lbprog.Ergasia(11)
            Case 1, 2, 4, 5
                If Lbprog.Ergasia(11) <> 2 Then
                    ' Creates a row holding only the keys and fixed starting values for the other
                    ' listed columns. The following updates then fill in the rest, so this insert
                    ' must run before them.
                    Apanan = "Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi,ErolCod,Eapok,Ebard,Tsmede01,Tsmede02,Tsmede03,Tsmede04,Tsmede05) Values ('" & SqlStr(Trim(Ccode.Text)) & "','" & SqlStr(Trim(Ecode.Text)) & "','','10000000000000000000','',0,'',0,0,0,0,0)"
                    MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)
                End If
                ' Text boxes left empty are stored as a single space rather than an empty string.
                ' Eonoma is split so that characters 1 to 15 go to Eonoma and 16 to 25 go to
                ' Eonoma1. Dates such as "05/03/2021" are cut to "05032021" by taking characters 1
                ' to 2, 4 to 5 and 7 to 10. Amounts are stored as whole numbers times 100, so
                ' "12.34" becomes 1234. CLng rounds to the nearest integer, with halves going to
                ' the even one.
                Apanan = "Update Ergaz Set Eepon='" & SqlStr(Eepon.Text) & "',Eonoma='" & SqlStr(Strings.Left(Eonoma.Text, 15)) & "',Eonoma1='" & SqlStr(Mid(Eonoma.Text, 16, 10)) & "',EeponPat='" & SqlStr(IIf(EeponPat.Text <> "", EeponPat.Text, " ")) & "',EonomPat='" & SqlStr(EonomPat.Text) & "',EeponMht='" & SqlStr(IIf(EeponMht.Text <> "", EeponMht.Text, " ")) & "',EonomMht='" & SqlStr(EonomMht.Text) & "',Etaft='" & SqlStr(IIf(Etaft.Text <> "", Etaft.Text, " ")) & "',EtoposGen='" & SqlStr(IIf(EtoposGen.Text <> "", EtoposGen.Text, " ")) & "',Eodos='" & SqlStr(IIf(Eodos.Text <> "", Eodos.Text, " ")) & "',Earithm='" & SqlStr(IIf(Earith.Text <> "", Earith.Text, " ")) & "',Epolh='" & SqlStr(IIf(Epolh.Text <> "", Epolh.Text, " ")) & "',Eeidik='" & SqlStr(Eeidik.Text) & "',Etk='" & SqlStr(IIf(Etk.Text <> "", Etk.Text, " ")) & "',Ethl1='" & SqlStr(IIf(Ethl1.Text <> "", Ethl1.Text, " ")) & "',Ethl2='" & SqlStr(IIf(Ethl2.Text <> "", Ethl2.Text, " ")) & "',EgramGnos='" & EuseKlash.SelectedIndex & SqlStr(Strings.Left(EidEdoeap.Text, 3)) & "',Eyphk='" & SqlStr(Strings.Right(EidEdoeap.Text, 3)) & "',EhmGenDt='" & SqlStr(Mid(EhmGenDt.Text, 1, 2) & Mid(EhmGenDt.Text, 4, 2) & Mid(EhmGenDt.Text, 7, 4)) & "',Eoikokat=" & EoikoKat.SelectedIndex & ",Egenos=" & Egenos.SelectedIndex & ",EcostCod='" & SqlStr(costcodes) & "',EcostPos1=" & CLng(EcostPos.Item(0).Text * 100) & ",EcostPos2=" & CLng(EcostPos.Item(1).Text * 100) & ",EcostPos3=" & CLng(EcostPos.Item(2).Text * 100) & ",EcostPos4=" & CLng(EcostPos.Item(3).Text * 100) & ",ElogPlhr='" & SqlStr(IIf(ElogPlhr.Text <> "", ElogPlhr.Text, " ")) & "',ElogProk='" & SqlStr(IIf(ElogProk.Text <> "", ElogProk.Text, " ")) & "',ElogDan='" & SqlStr(IIf(ElogDan.Text <> "", ElogDan.Text, " ")) & "',Esxolia='" & Esxolia1 & "',Ekathg='" & SqlStr(IIf(Ekathg.Text <> "", Ekathg.Text, " ")) & "',Etrap='" & SqlStr(IIf(Etrap.Text <> "", Etrap.Text, " ")) & "',EtrapLog='" & SqlStr(IIf(EtrapLog.Text <> "", EtrapLog.Text, " ")) & "',EtrapYpo='" & SqlStr(IIf(EtrapYpo.Text <> "", EtrapYpo.Text, " ")) & "',Ewarn='" & SqlStr(IIf(Ewarn.Text <> "", Ewarn.Text, " ")) & "',EwarnDt='" & SqlStr(IIf(EwarnDt.Text <> "", (Mid(EwarnDt.Text, 1, 2) & Mid(EwarnDt.Text, 4, 2) & Mid(EwarnDt.Text, 7, 4)), " ")) & "',EwarnMon='" & SqlStr(IIf(EwarnMon.Text <> "", EwarnMon.Text, " ")) & "',Emoto='" & SqlStr(Emoto.Text) & "',Eown=" & CInt(Eown.CheckState) & ",EsynErg=" & CInt(EsynErg.CheckState) & ",EtekaKad='" & SqlStr(tamcode) & "' Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                ' Numeric text boxes go through CByte, so they must hold whole numbers from 0 to
                ' 255, and through CLng with ×100 scaling. Combo boxes store their SelectedIndex.
                ' The packed fund, meter and Eperiod strings built above are written here.
                Apanan = "Update Ergaz Set Eoikodom=" & Eoikodom.SelectedIndex & ",Etriet=" & CByte(Etriet.Text) & ",Ekyliom=" & Ekyliom.SelectedIndex & ",Eypo='" & SqlStr(Eypo.Text) & "',Efoto='" & SqlStr(IIf(Efoto.Text <> "", Efoto.Text, " ")) & "',Evitae='" & SqlStr(IIf(Evitae.Text <> "", Evitae.Text, " ")) & "',Eafm='" & SqlStr(Eafm.Text) & "',Edoy='" & SqlStr(IIf(Edoy.Text <> "", Edoy.Text, " ")) & "',Etekna=" & CByte(Etekna.Text) & ",EsyntFmy=" & CLng(EsyntFmy.Text * 100) & ",Echild=" & Echild.SelectedIndex & ",EaaOaed='" & SqlStr(IIf(EaaOaed.Text <> "", EaaOaed.Text, " ")) & "',EaaAnhl='" & SqlStr(IIf(EaaAnhl.Text <> "", EaaAnhl.Text, " ")) & "',EaaAlod='" & SqlStr(IIf(EaaAlod.Text <> "", EaaAlod.Text, " ")) & "',Eekath=" & Eekath.SelectedIndex & ",EyperTekm=" & CLng(EyperTekm.Text * 100) & ",Eprokat=" & CLng(Eprokat.Text * 100) & ",EyperCalc=" & EyperCalc.SelectedIndex & ",Ekad='" & SqlStr(IIf(Ekad.Text <> "", Ekad.Text, " ")) & "',EkadEid='" & SqlStr(IIf(EkadEid0.Text <> "", EkadEid0.Text, " ")) & "',EasfHm=" & CByte(EasfHm.Text) & ",EypalOrom=" & EypalOrom.SelectedIndex & ",Eepag='" & SqlStr(IIf(Eepag.Text <> "", Eepag.Text, " ")) & "',EtamCod='" & SqlStr(ptamcodes) & "',EariMhtr='" & SqlStr(arimhtr(0)) & "',EariMhtr1='" & SqlStr(arimhtr(1)) & "',Eamk='" & SqlStr(IIf(Eamk.Text <> "", Eamk.Text, " ")) & "',EeidAsf='" & SqlStr(IIf(EeidAsf.Text <> "", EeidAsf.Text, " ")) & "',Eorario='" & SqlStr(Eorario.Text) & "',Eperiod='" & arimhtr0(0) & "',EorioAsf=" & EorioAsf.SelectedIndex & ",EeisfTekm=" & EeisfTekm.SelectedIndex & ",EamoibTekm=" & EamoibTekm.SelectedIndex & ",Eepox=" & Eepox.SelectedIndex & ",Eeee=" & Eeee.SelectedIndex & ",Emee=" & Emee.SelectedIndex & ",Eprosayx=" & Eprosayx.SelectedIndex & ",EactSymb=" & EactSymb.SelectedIndex & ",EasfKlash=" & CByte(EasfKlash.Text) & ",Eentoli='" & SqlStr(Eentoli.Text) & "',Etsmede=" & Etsmede.SelectedIndex & ",EdtAlod='" & SqlStr(Mid(EdtAlod.Text, 1, 2) & Mid(EdtAlod.Text, 4, 2) & Mid(EdtAlod.Text, 7, 4)) & "',EstProg='" & SqlStr(IIf(EstProg.Text <> "", (Mid(EstProg.Text, 1, 2) & Mid(EstProg.Text, 4, 2) & Mid(EstProg.Text, 7, 4)), " ")) & "',EendProg='" & SqlStr(IIf(EendProg.Text <> "", (Mid(EendProg.Text, 1, 2) & Mid(EendProg.Text, 4, 2) & Mid(EendProg.Text, 7, 4)), " ")) & "',Efmy=" & Efmy.SelectedIndex & ",Eapd=" & Eapd.SelectedIndex & ",Efor=" & Efor.SelectedIndex & ",Eorism=" & Eorism.SelectedIndex & ",EeisfAll=" & EeisfAll.SelectedIndex & ",Eormhn=" & Val(EorMhn.Text) & ",EorEtos=" & Val(EorEtos.Text) & ",Efile1='" & SqlStr(Trim(Efile1.Text)) & "',Efile2='" & SqlStr(Trim(Efile2.Text)) & "',Edaskal=" & Val(Edaskal.SelectedIndex) & ",E45=" & Val(E45.SelectedIndex) & ",E4690=" & CInt(E4690.CheckState) & " Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                ' Phours values are scaled by 10, so "7.5" is stored as 75, while PhoursSyn and
                ' the other amounts are scaled by 100. LastUpd takes Now as text in the current
                ' culture's format. Exora stores the first two characters of the selected item, so
                ' an item must be selected.
                Apanan = "Update Ergaz Set Escode='" & SqlStr(IIf(Escode.Text <> "", Escode.Text, " ")) & "',Espin='" & SqlStr(IIf(Espin.Text <> "", Espin.Text, " ")) & "',Esepid='" & arYpoloipo(0) & "',Esypol='" & arYpoloipo(1) & "',Emk=" & CByte(Emk.Text) & ",EsymbStart='" & SqlStr(IIf(EsymbStart.Text <> "", (Mid(EsymbStart.Text, 1, 2) & Mid(EsymbStart.Text, 4, 2) & Mid(EsymbStart.Text, 7, 4)), " ")) & "',EergStart='" & SqlStr(IIf(EergStart.Text <> "", (Mid(EergStart.Text, 1, 2) & Mid(EergStart.Text, 4, 2) & Mid(EergStart.Text, 7, 4)), " ")) & "',EepidCod='" & SqlStr(Epepid) & "',EepidPoso1=" & CLng(EepidPoso.Item(0).Text * 100) & ",EepidPoso2=" & CLng(EepidPoso.Item(1).Text * 100) & ",EepidPoso3=" & CLng(EepidPoso.Item(2).Text * 100) & ",EepidPoso4=" & CLng(EepidPoso.Item(3).Text * 100) & ",EepidPoso5=" & CLng(EepidPoso.Item(4).Text * 100) & ",Eaitia=" & Eaitia.SelectedIndex & ",Eplhres=" & Eplhres.SelectedIndex & ",Efull=" & Efull.SelectedIndex & ",Eweek=" & Eweek.SelectedIndex & ",Ehours=" & Ehours.SelectedIndex & ",EgenProyp=" & Val(EgenProyp.Text) & ",EapolProyp=" & Val(EapolProyp.Text) & ",EkladProyp=" & Val(EkladProyp.Text) & ",EsumDays=" & Val(EsumDays.Text) & ",Eepid='" & SqlStr(IIf(Eepid.Text <> "", Eepid.Text, " ")) & "',EepidAxia=" & CLng(EepidAxia.Text * 100) & ",EstEt=" & Val(EstEt.Text) & ",EendEt=" & Val(EendEt.Text) & ",EstMhn=" & Val(EstMhn.Text) & ",EendMhn=" & Val(EendMhn.Text) & ",Emin=" & Val(Emin.Text) & ",Emax=" & Val(Emax.Text) & ",EcalcType=" & EcalcType.SelectedIndex & ",Pperiod='" & arimhtr0(1) & "',Pdays=" & Val(Pdays.Text) & ",Phmeres=" & CLng(Phmeres.Text * 100) & ",Phour=" & CLng(Phour.Text * 100) & ",Phours01=" & CLng(Phours.Item(0).Text * 10) & ",Phours02=" & CLng(Phours.Item(1).Text * 10) & ",Phours03=" & CLng(Phours.Item(2).Text * 10) & ",Phours04=" & CLng(Phours.Item(3).Text * 10) & ",Phours05=" & CLng(Phours.Item(4).Text * 10) & ",Phours06=" & CLng(Phours.Item(5).Text * 10) & ",Phours07=" & CLng(Phours.Item(6).Text * 10) & ",Phours08=" & CLng(Phours.Item(7).Text * 10) & ",Phours09=" & CLng(Phours.Item(8).Text * 10) & ",Phours10=" & CLng(Phours.Item(9).Text * 10) & ",Phours11=" & CLng(Phours.Item(10).Text * 10) & ",Phours12=" & CLng(Phours.Item(11).Text * 10) & ",PhoursSyn1=" & CLng(PhoursSyn.Item(0).Text * 100) & ",PhoursSyn2=" & CLng(PhoursSyn.Item(1).Text * 100) & ",PhoursSyn3=" & CLng(PhoursSyn.Item(2).Text * 100) & ",PhoursSyn4=" & CLng(PhoursSyn.Item(3).Text * 100) & ",Ptakt='" & ypoloipo & "',EapolTyp=" & EapolTyp.SelectedIndex & ",EwrkArg=" & CInt(EwrkArg.CheckState) & ",LastUpd='" & Now & "',EapodType=" & EapodType(0).SelectedIndex & ",EapodType2=" & EapodType(1).SelectedIndex & ",Egdbr=" & CInt(Egdbr.CheckState) & ",Exart=" & Exart.SelectedIndex & ",EergTyp=" & EergTyp.SelectedIndex & ",Dkadeid='" & SqlStr(EkadEid(1).Text & EkadEid(2).Text) & "',Eship='" & SqlStr(Eship.Text) & "',Exora='" & SqlStr(Strings.Left(Exora.Items(Exora.SelectedIndex), 2)) & "' Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)


                ' Modes 4 and 5 take the ErgRest data from the record named by Ogcode. Its first
                ' 10 characters hold the source Ccode and the next 10 hold the source Ecode, each
                ' trimmed.
                If Lbprog.Ergasia(11) = 4 Or Lbprog.Ergasia(11) = 5 Then
                    rsErgRest.Open("Select * From ErgRest Where Ccode='" & SqlStr(Trim(Mid(Ogcode, 1, 10))) & "' And Ecode='" & SqlStr(Trim(Mid(Ogcode, 11, 10))) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    ' A keyset cursor reports a real RecordCount, so the copy runs only when the
                    ' source row exists. Without one, the new record gets no ErgRest row.
                    If rsErgRest.RecordCount > 0 Then
                        MisCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & SqlStr(Ccode.Text) & "','" & SqlStr(Ecode.Text) & "')", , CommandTypeEnum.adCmdText)
                        ' Copies columns by ordinal position, so this mapping depends on the
                        ' column order of ErgRest. Ordinals 0 and 1 are not copied, because the
                        ' keys come from the insert above. Ordinals 29 to 32 go to the *Alli
                        ' columns and 33 to 36 to OaedCode through ProgCode. Numeric columns are
                        ' written with CStr without quotes.
                        MisCon.Execute("Update ErgRest Set Eflags='" & SqlStr(rsErgRest.Fields(2).Value) & "',EekdArxi='" & SqlStr(rsErgRest.Fields(3).Value) & "',EekdDat='" & SqlStr(rsErgRest.Fields(4).Value) & "',ElhxhDat='" & SqlStr(rsErgRest.Fields(5).Value) & "',EadDiamNumEgr='" & SqlStr(rsErgRest.Fields(6).Value) & "',EadDiamDatEgr='" & SqlStr(rsErgRest.Fields(7).Value) & "',EadVisaNum='" & SqlStr(rsErgRest.Fields(8).Value) & "',EadVisaApo='" & SqlStr(rsErgRest.Fields(9).Value) & "',EadVisaEos='" & SqlStr(rsErgRest.Fields(10).Value) & "',EanergNum='" & SqlStr(rsErgRest.Fields(11).Value) & "',Efax='" & SqlStr(rsErgRest.Fields(12).Value) & "',Eemail='" & SqlStr(rsErgRest.Fields(13).Value) & "',EantKat='" & SqlStr(rsErgRest.Fields(14).Value) & "',EantKatApo='" & SqlStr(rsErgRest.Fields(15).Value) & "',EantKatEos='" & SqlStr(rsErgRest.Fields(16).Value) & "',EantKatHour=" & CStr(rsErgRest.Fields(17).Value) & ",EantKatEtos=" & CStr(rsErgRest.Fields(18).Value) & ",Eallo='" & SqlStr(rsErgRest.Fields(19).Value) & "',EadDiamNum='" & SqlStr(rsErgRest.Fields(20).Value) & "',EadDiamDat='" & SqlStr(rsErgRest.Fields(21).Value) & "',Especial=" & CStr(rsErgRest.Fields(22).Value) & ",PerCode='" & SqlStr(rsErgRest.Fields(23).Value) & "',KalCode='" & SqlStr(rsErgRest.Fields(24).Value) & "',DimCode='" & SqlStr(rsErgRest.Fields(25).Value) & "',KoinCode='" & SqlStr(rsErgRest.Fields(26).Value) & "',Yphk='" & SqlStr(rsErgRest.Fields(27).Value) & "',Nation='" & SqlStr(rsErgRest.Fields(28).Value) & "',OaedCode='" & SqlStr(rsErgRest.Fields(33).Value) & "',Xen1='" & SqlStr(rsErgRest.Fields(34).Value) & "',Xen2='" & SqlStr(rsErgRest.Fields(35).Value) & "',ProgCode='" & SqlStr(rsErgRest.Fields(36).Value) & "',PerCodeAlli='" & SqlStr(rsErgRest.Fields(29).Value) & "',KalCodeAlli='" & SqlStr(rsErgRest.Fields(30).Value) & "',DimCodeAlli='" & SqlStr(rsErgRest.Fields(31).Value) & "',KoinCodeAlli='" & SqlStr(rsErgRest.Fields(32).Value) & "',FlNameAn='" & SqlStr(rsErgRest.Fields(37).Value) & "',FlNameAp='" & SqlStr(rsErgRest.Fields(38).Value) & "',FlNameTr='" & SqlStr(rsErgRest.Fields(39).Value) & "',FlNameNe='" & SqlStr(rsErgRest.Fields(40).Value) & "',EidCode='" & SqlStr(rsErgRest.Fields(41).Value) & "',EantCode='" & SqlStr(rsErgRest.Fields(42).Value) & "' Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'", , CommandTypeEnum.adCmdText)
                        ' Continues the copy with ordinals 43 to 76. The order here is not the
                        ' column order: ThOres takes 59, ThDays takes 60 and ThOres1 takes 61,
                        ' while ThStart, ThEnd and ThIka take 56 to 58.
                        MisCon.Execute("Update ErgRest Set ThCodProg='" & SqlStr(rsErgRest.Fields(43).Value) & "',ThCodForea='" & SqlStr(rsErgRest.Fields(44).Value) & "',Thflags='" & SqlStr(rsErgRest.Fields(45).Value) & "',ThKayas='" & SqlStr(rsErgRest.Fields(46).Value) & "',ThantikEkp='" & SqlStr(rsErgRest.Fields(47).Value) & "',ThHmlIxIEkp='" & SqlStr(rsErgRest.Fields(48).Value) & "',ThMhnAnerg=" & CStr(rsErgRest.Fields(49).Value) & ",Thepon='" & SqlStr(rsErgRest.Fields(50).Value) & "',ThAfm='" & SqlStr(rsErgRest.Fields(51).Value) & "',ThOdos='" & SqlStr(rsErgRest.Fields(52).Value) & "',ThTk='" & SqlStr(rsErgRest.Fields(53).Value) & "',Ththlef='" & SqlStr(rsErgRest.Fields(54).Value) & "',ThEmail='" & SqlStr(rsErgRest.Fields(55).Value) & "',ThOres=" & CStr(rsErgRest.Fields(59).Value) & ",ThOres1=" & CStr(rsErgRest.Fields(61).Value) & ",ThDays=" & CStr(rsErgRest.Fields(60).Value) & ",ThStart='" & SqlStr(rsErgRest.Fields(56).Value) & "',ThEnd='" & SqlStr(rsErgRest.Fields(57).Value) & "',ThIka='" & SqlStr(rsErgRest.Fields(58).Value) & "',AmKae='" & SqlStr(rsErgRest.Fields(62).Value) & "',Ekat='" & SqlStr(rsErgRest.Fields(63).Value) & "',Ebathmos='" & SqlStr(rsErgRest.Fields(64).Value) & "',Ebic='" & SqlStr(rsErgRest.Fields(65).Value) & "',Esymb=" & CStr(rsErgRest.Fields(66).Value) & ",AmCode='" & SqlStr(rsErgRest.Fields(67).Value) & "',EtopErg='" & SqlStr(rsErgRest.Fields(68).Value) & "',PrXora='" & SqlStr(rsErgRest.Fields(69).Value) & "',PrSxOnom='" & SqlStr(rsErgRest.Fields(70).Value) & "',PrSxoli='" & SqlStr(rsErgRest.Fields(71).Value) & "',PrTmhma='" & SqlStr(rsErgRest.Fields(72).Value) & "',PrEggr='" & SqlStr(rsErgRest.Fields(73).Value) & "',Enflags='" & SqlStr(rsErgRest.Fields(74).Value) & "',EprosTm=" & CStr(rsErgRest.Fields(75).Value) & ",EsymbOr=" & CStr(rsErgRest.Fields(76).Value) & " Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'", , CommandTypeEnum.adCmdText)
                    End If
                    ' Closed only in this branch because this is the only place it is opened.
                    rsErgRest.Close()
                End If

            ' Removes the record's rows from Ergaz and six related tables that share the same
            ' Ccode and Ecode. Each statement runs on its own in this order.
            Case 3
                Apanan = "Delete From Ergaz Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)
                Apanan = "Delete From ErgDan Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                Apanan = "Delete From ErgDates Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                Apanan = "Delete From ErgPlhr Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                Apanan = "Delete From ErgIst Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                Apanan = "Delete From ErgAuto Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

                Apanan = "Delete From ErgRest Where Ccode='" & SqlStr(Ccode.Text) & "' And Ecode='" & SqlStr(Ecode.Text) & "'"
                MisCon.Execute(Apanan, , CommandTypeEnum.adCmdText)

        End Select
        ' Drops the recordset reference in every mode. It was opened and closed only in modes 4
        ' and 5.
        rsErgRest = Nothing

    End Sub

End Class
