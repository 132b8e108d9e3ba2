Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the company held in AdoRslt. Fields 0 to 82 are Company.* in the table's column
    ''' order; then come CompRest's Ctpte1, CsynApo, CsynEos, Camka, ClogTrap, Cid, TrapPelCod,
    ''' TrapKxp, TrapAa1-4, CdoroCalc, SepeUser, SepePass, PtaxisCode and PtaxisPass (83 to 99)
    ''' and the year's Argies.Cargies (100), as Load selects them. Packed columns are split at the
    ''' widths FixSql packs them with. In copy mode (Ergasia(0) = 4) the code is left for the
    ''' user to type. The ProsFor rows of the year fill Dats and Darth.
    ''' </summary>
    Private Sub LoadData()
        Dim K As Short
        Dim Wstr As String

        If Ergasia(0) <> 4 Then Ccode.Text = Trim(AdoRslt.Fields(0).Value)
        ' Kept for SaveBut_Click, which refuses to save over a record changed since it was read.
        LastUpd = AdoRslt.Fields(2).Value
        Cepon.Text = Trim(AdoRslt.Fields(1).Value)
        CnomMorf.Text = Trim(AdoRslt.Fields(3).Value)
        CeidComp.Text = Trim(AdoRslt.Fields(4).Value)
        Codos.Text = Trim(AdoRslt.Fields(5).Value)
        Cpolh.Text = Trim(AdoRslt.Fields(6).Value)
        Ctk.Text = Trim(AdoRslt.Fields(7).Value)
        Cedra.Text = Trim(AdoRslt.Fields(8).Value)
        Cthlef.Text = Trim(AdoRslt.Fields(9).Value)
        CafmTayf.Text = Trim(AdoRslt.Fields(10).Value)
        Cdoy.Text = Trim(AdoRslt.Fields(11).Value)
        ' The YesNo boxes hold the stored index, in the order FixSql writes them.
        YesNo(0).SelectedIndex = AdoRslt.Fields(12).Value
        YesNo(1).SelectedIndex = AdoRslt.Fields(13).Value
        YesNo(3).SelectedIndex = AdoRslt.Fields(14).Value
        YesNo(4).SelectedIndex = AdoRslt.Fields(15).Value
        YesNo(2).SelectedIndex = AdoRslt.Fields(16).Value
        CypokIka.Text = Trim(AdoRslt.Fields(17).Value)
        Carfak.Text = Trim(AdoRslt.Fields(18).Value)
        Cpateras.Text = Trim(AdoRslt.Fields(19).Value)
        IkaCode.Text = Trim(AdoRslt.Fields(20).Value)
        IkaPass.Text = Trim(AdoRslt.Fields(21).Value)
        ' Camt packs ten 24-character slots: fund code (4) and member number (20).
        For K = 0 To 9
            TamCod(K).Text = Trim(Mid(AdoRslt.Fields(22).Value, K * 24 + 1, 4))
            Mhtroo(K).Text = Trim(Mid(AdoRslt.Fields(22).Value, K * 24 + 5, 20))
        Next K
        Yepon.Text = Trim(AdoRslt.Fields(23).Value)
        Yonoma.Text = Trim(AdoRslt.Fields(24).Value)
        Ypateras.Text = Trim(AdoRslt.Fields(25).Value)
        Yodos.Text = Trim(AdoRslt.Fields(26).Value)
        Ypolh.Text = Trim(AdoRslt.Fields(27).Value)
        Ytk.Text = Trim(AdoRslt.Fields(28).Value)
        Ythlef.Text = Trim(AdoRslt.Fields(29).Value)
        Yafm.Text = Trim(AdoRslt.Fields(30).Value)
        Ytayf.Text = Trim(AdoRslt.Fields(31).Value)
        Ydoy.Text = Trim(AdoRslt.Fields(32).Value)
        TeponOno.Text = Trim(AdoRslt.Fields(33).Value)
        Taddress.Text = Trim(AdoRslt.Fields(34).Value)
        Tthlef.Text = Trim(AdoRslt.Fields(35).Value)
        Tafm.Text = Trim(AdoRslt.Fields(36).Value)
        Tmemo.Text = Trim(AdoRslt.Fields(37).Value)
        IeponOno.Text = Trim(AdoRslt.Fields(38).Value)
        Iaddress.Text = Trim(AdoRslt.Fields(39).Value)
        Ithlef.Text = Trim(AdoRslt.Fields(40).Value)
        Iafm.Text = Trim(AdoRslt.Fields(41).Value)
        Imemo.Text = Trim(AdoRslt.Fields(42).Value)
        Leponono.Text = Trim(AdoRslt.Fields(43).Value)
        Laddress.Text = Trim(AdoRslt.Fields(44).Value)
        Lthlef.Text = Trim(AdoRslt.Fields(45).Value)
        Lafm.Text = Trim(AdoRslt.Fields(46).Value)
        ' Lmemo starts with the YesNo(7) index and the CodYeka state, then the text.
        Wstr = AdoRslt.Fields(47).Value & ""
        YesNo(7).SelectedIndex = Val(Mid(Wstr, 1, 1))
        CodYeka.CheckState = Val(Mid(Wstr, 2, 1))
        Lmemo.Text = Trim(Mid(Wstr, 3))
        Ldoy.Text = Trim(AdoRslt.Fields(48).Value)
        Lmhtroo.Text = Trim(AdoRslt.Fields(49).Value)
        Ladeias.Text = Trim(AdoRslt.Fields(50).Value)
        LtaxisCode.Text = Trim(AdoRslt.Fields(51).Value)
        LtaxisPass.Text = Trim(AdoRslt.Fields(52).Value)
        ClockEtos.Text = CStr(AdoRslt.Fields(53).Value)
        ClockMon.Text = CStr(AdoRslt.Fields(54).Value)
        YesNo(5).SelectedIndex = AdoRslt.Fields(55).Value
        YesNo(6).SelectedIndex = AdoRslt.Fields(56).Value
        ' CxOraria packs the three hour ranges in 11-character slots.
        For K = 0 To 2
            Coraria(K).Text = Trim(Mid(AdoRslt.Fields(57).Value & "", K * 11 + 1, 11))
        Next K
        CapoKeim.Text = Trim(AdoRslt.Fields(58).Value & "")
        Clogo.Text = Trim(AdoRslt.Fields(59).Value & "")
        ClogoWid.Text = CStr(Val(AdoRslt.Fields(60).Value & ""))
        ClogoHei.Text = CStr(Val(AdoRslt.Fields(61).Value & ""))
        ClogTrap(0).Text = Trim(AdoRslt.Fields(62).Value)
        Cmon.CheckState = AdoRslt.Fields(63).Value
        Cmemo.Text = Trim(AdoRslt.Fields(64).Value)
        Tkepek.Text = Trim(AdoRslt.Fields(65).Value)
        TsayCode.Text = Trim(AdoRslt.Fields(66).Value)
        TsayPass.Text = Trim(AdoRslt.Fields(67).Value)
        CorMhn.Text = CStr(Val(AdoRslt.Fields(68).Value & ""))
        CorEtos.Text = CStr(Val(AdoRslt.Fields(69).Value & ""))
        Ctrap.Text = Trim(AdoRslt.Fields(70).Value)
        ' Ckad packs two 4-character codes and CkadEfor three of 12.
        Ckad(0).Text = Trim(Mid(AdoRslt.Fields(71).Value, 1, 4))
        Ckad(1).Text = Trim(Mid(AdoRslt.Fields(71).Value, 5, 4))
        For K = 0 To 2
            CkadEfor(K).Text = Trim(Mid(AdoRslt.Fields(72).Value, K * 12 + 1, 12))
        Next K
        CergOrg.Text = Trim(AdoRslt.Fields(73).Value)
        Ikepek.Text = Trim(AdoRslt.Fields(74).Value)
        Cfile.Text = Trim(AdoRslt.Fields(75).Value)
        ' Ckrypt packs five pairs of bank code (4) and key (16).
        For K = 0 To 4
            Tcode(K).Text = Trim(Mid(AdoRslt.Fields(76).Value & "", K * 20 + 1, 4))
            TkryptKey(K).Text = Trim(Mid(AdoRslt.Fields(76).Value & "", K * 20 + 5, 16))
        Next K
        ' Hours are stored times ten.
        Thour.Text = Format(Val(AdoRslt.Fields(77).Value & "") / 10, "###0.0")
        Ihour.Text = Format(Val(AdoRslt.Fields(78).Value & "") / 10, "###0.0")
        Cemail.Text = Trim(AdoRslt.Fields(79).Value & "")
        Ctpte.Text = Trim(AdoRslt.Fields(80).Value & "")
        Cadia20.CheckState = Val(AdoRslt.Fields(81).Value & "")
        ' CsynErg holds one check state digit per box.
        For K = 0 To 9
            CsynErg(K).CheckState = Val(Mid(AdoRslt.Fields(82).Value & "", K + 1, 1))
        Next K

        ' CompRest is left-joined, so its fields are Null for a company without that row.
        Ctpte1.Text = Trim(AdoRslt.Fields(83).Value & "")
        CsynApo.Text = FixDat(AdoRslt.Fields(84).Value & "")
        CsynEos.Text = FixDat(AdoRslt.Fields(85).Value & "")
        Camka.Text = Trim(AdoRslt.Fields(86).Value & "")
        ' CompRest.ClogTrap packs the accounts of banks 1 to 4, 28 characters each.
        For K = 1 To 4
            ClogTrap(K).Text = Trim(Mid(AdoRslt.Fields(87).Value & "", (K - 1) * 28 + 1, 28))
        Next K
        Cid.Text = Trim(AdoRslt.Fields(88).Value & "")
        For K = 0 To 3
            TrapPelCod(K).Text = Trim(Mid(AdoRslt.Fields(89).Value & "", K * 30 + 1, 30))
            TrapKxp(K).Text = Trim(Mid(AdoRslt.Fields(90).Value & "", K * 5 + 1, 5))
            TrapAa(K).Text = CStr(Val(AdoRslt.Fields(91 + K).Value & ""))
        Next K
        ' Odoro holds the state the box starts with, so setting it raises no message 122.
        Odoro = Val(AdoRslt.Fields(95).Value & "")
        CdoroCalc.CheckState = Odoro
        SepeUser.Text = Trim(AdoRslt.Fields(96).Value & "")
        SepePass.Text = Trim(AdoRslt.Fields(97).Value & "")
        PtaxisCode.Text = Trim(AdoRslt.Fields(98).Value & "")
        PtaxisPass.Text = Trim(AdoRslt.Fields(99).Value & "")
        ' Cargies packs thirty ddMMyyyy dates of 8 characters.
        For K = 0 To 29
            Argies(K).Text = FixDat(Mid(AdoRslt.Fields(100).Value & "", K * 8 + 1, 8))
        Next K

        ' The descriptions are looked up as the Leave handlers do.
        LoadIka()
        For K = 0 To 9
            LoadTamCod(K)
        Next K
        LoadTrap()
        For K = 0 To 4
            LoadTrapKey(K)
        Next K
        Cfile_Leave(Cfile, New System.EventArgs())

        ' The year's ProsFor rows, one per type (Ctype 0-3): twelve ddMMyyyy dates of 8
        ' characters and twelve numbers of 12, as SavePros keeps them.
        RstRslt.Open(CompCmd("Select Ctype,Ddats,Darth From ProsFor Where Ccode=? And Cetos=?", CStr(AdoRslt.Fields(0).Value), CInt(Year(Sdate))), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                If RstRslt.Fields(0).Value <= 3 Then
                    For K = 0 To 11
                        Dats(RstRslt.Fields(0).Value, K) = Mid(RstRslt.Fields(1).Value & "" & Space(96), K * 8 + 1, 8)
                        Darth(RstRslt.Fields(0).Value, K) = Mid(RstRslt.Fields(2).Value & "" & Space(144), K * 12 + 1, 12)
                    Next K
                End If
                RstRslt.MoveNext()
            Loop Until RstRslt.EOF
        End If
        RstRslt.Close()
        LoadPros(PosLst)
    End Sub

    ''' <summary>
    ''' Saves the company in the mode of Ergasia(0): 1 insert, 2 change, 3 delete, 4 copy. The
    ''' Company statement is the one FixSql builds. The other tables of the form are written next:
    ''' CompRest, the year's holidays in Argies (the dates FixSql returns in Arg) and the year's
    ''' ProsFor rows. A delete also removes every record linked to the company, as Load warns.
    ''' </summary>
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim Sql As String = ""
        Dim Arg As String = ""
        Dim Wstr As String
        Dim K, P As Short
        Dim CallBack As Boolean = False
        Dim RunErr As Boolean = False
        Dim Rst As New ADODB.Recordset

        ' F10 calls this handler directly, so a disabled button is checked here as well.
        If Not SaveBut.Enabled Then Exit Sub
        ' Insert, change and copy need the code and the name. A delete skips the check.
        If Ergasia(0) <> 3 Then
            If Trim(Ccode.Text) = "" Or Trim(Cepon.Text) = "" Then
                ErrMess(11, "", "", 0)
                Exit Sub
            End If
            ' The entry on screen is kept before the rows are packed.
            SavePros(PosLst)
        End If

        ' LastUpd read at load must still match the stored value; otherwise another user saved in
        ' between, message 12 is shown and nothing is written.
        If Ergasia(0) = 2 Or Ergasia(0) = 3 Then
            Rst.Open(CompCmd("Select LastUpd From Company Where Ccode=?", Ccode.Text), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rst.RecordCount <= 0 Then
                ErrMess(8, "", "", 0) : RunErr = True
            ElseIf LastUpd <> Rst.Fields(0).Value Then
                ErrMess(12, "", "", 0) : RunErr = True
            End If
            Rst.Close()
        End If

        On Error GoTo SaveErr
        If Not RunErr Then
            FixSql(Sql, Arg)
            MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)
            If Not CallBack Then
                If Ergasia(0) = 3 Then
                    ' Every table keyed by the company code.
                    For Each Tbl As String In New String() {"CompRest", "ProsFor", "Argies", "Logs", "Logs1", "Ypo", "Ergaz", "ErgRest", "ErgDan", "ErgDates", "ErgEnerg", "ErgPlhr", "ErgIst", "ErgAuto", "ErgAdia", "ErgRstAd", "Kins", "KinsIst", "KinsHmer", "KinsAna", "KinsApd", "KinsYper", "Oik", "OikApd", "Project", "Tmima", "TmimaDet", "Kyliom1", "Kyliom2", "Quanetia", "Hmerol", "Ypoxr"}
                        CompCmd("Delete From " & Tbl & " Where Ccode=?", Ccode.Text).Execute()
                    Next
                Else
                    ' CompRest: bank slots 1-4 of ClogTrap, 30-character payer codes, 5-character
                    ' numbers and ddMMyyyy dates, packed the way the readers of CompRest split them.
                    Dim ClogStr As String = ""
                    Dim PelStr As String = ""
                    Dim KxpStr As String = ""
                    For K = 1 To 4
                        ClogStr &= ClogTrap(K).Text & Space(28 - Len(ClogTrap(K).Text))
                    Next K
                    For K = 0 To 3
                        PelStr &= TrapPelCod(K).Text & Space(30 - Len(TrapPelCod(K).Text))
                        KxpStr &= TrapKxp(K).Text & Space(5 - Len(TrapKxp(K).Text))
                    Next K
                    If Exist("Select Ccode From CompRest Where Ccode=?", Ccode.Text) Then
                        CompCmd("Update CompRest Set SepeUser=?,SepePass=?,PtaxisCode=?,PtaxisPass=?,CdoroCalc=?,TrapPelCod=?,TrapKxp=?,TrapAa1=?,TrapAa2=?,TrapAa3=?,TrapAa4=?,Cid=?,ClogTrap=?,Camka=?,CsynApo=?,CsynEos=?,Ctpte1=? Where Ccode=?",
                                SepeUser.Text, SepePass.Text, PtaxisCode.Text, PtaxisPass.Text, CInt(CdoroCalc.CheckState), RTrim(PelStr), RTrim(KxpStr), CInt(Val(TrapAa(0).Text)), CInt(Val(TrapAa(1).Text)), CInt(Val(TrapAa(2).Text)), CInt(Val(TrapAa(3).Text)),
                                Cid.Text, RTrim(ClogStr), Camka.Text, PackDat(CsynApo.Text), PackDat(CsynEos.Text), Ctpte1.Text, Ccode.Text).Execute()
                    Else
                        CompCmd("Insert Into CompRest (Ccode,SepeUser,SepePass,PtaxisCode,PtaxisPass,CdoroCalc,TrapPelCod,TrapKxp,TrapAa1,TrapAa2,TrapAa3,TrapAa4,Cid,ClogTrap,Camka,CsynApo,CsynEos,Ctpte1) Values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)",
                                Trim(Ccode.Text), SepeUser.Text, SepePass.Text, PtaxisCode.Text, PtaxisPass.Text, CInt(CdoroCalc.CheckState), RTrim(PelStr), RTrim(KxpStr), CInt(Val(TrapAa(0).Text)), CInt(Val(TrapAa(1).Text)), CInt(Val(TrapAa(2).Text)), CInt(Val(TrapAa(3).Text)),
                                Cid.Text, RTrim(ClogStr), Camka.Text, PackDat(CsynApo.Text), PackDat(CsynEos.Text), Ctpte1.Text).Execute()
                    End If

                    ' The year's holidays. A new Argies row starts with every amount at zero, as
                    ' ProsDt inserts it.
                    If Exist("Select Ccode From Argies Where Ccode=? And Cetos=?", Ccode.Text, CInt(Year(Sdate))) Then
                        CompCmd("Update Argies Set Cargies=? Where Ccode=? And Cetos=?", Arg, Ccode.Text, CInt(Year(Sdate))).Execute()
                    Else
                        CompCmd("Insert Into Argies (Ccode,Cetos,Cargies,PelAm1,PelFo1,PelXa1,PelOg1,PelAm2,PelFo2,PelXa2,PelOg2,PelAm3,PelFo3,PelXa3,PelOg3,PelAm4,PelFo4,PelXa4,PelOg4,PelAm5,PelFo5,PelXa5,PelOg5,PelAm6,PelFo6,PelXa6,PelOg6," &
                                "PtrAm1,PtrFo1,PtrXa1,PtrOg1,PtrAm2,PtrFo2,PtrXa2,PtrOg2,PtrAm3,PtrFo3,PtrXa3,PtrOg3,PtrAm4,PtrFo4,PtrXa4,PtrOg4,PtrAm5,PtrFo5,PtrXa5,PtrOg5,PtrAm6,PtrFo6,PtrXa6,PtrOg6," &
                                "PemAm1,PemFo1,PemXa1,PemOg1,PemAm2,PemFo2,PemXa2,PemOg2,PemAm3,PemFo3,PemXa3,PemOg3,PemAm4,PemFo4,PemXa4,PemOg4,PemAm5,PemFo5,PemXa5,PemOg5,PemAm6,PemFo6,PemXa6,PemOg6," &
                                "PypAm1,PypFo1,PypXa1,PypOg1,PypOgF1,PypAm2,PypFo2,PypXa2,PypOg2,PypOgF2,PypAm3,PypFo3,PypXa3,PypOg3,PypOgF3,PypAm4,PypFo4,PypXa4,PypOg4,PypOgF4,PypAm5,PypFo5,PypXa5,PypOg5,PypOgF5,PypAm6,PypFo6,PypXa6,PypOg6,PypOgF6," &
                                "PypEisfAll1,PypEisfAll2,PypEisfAll3,PypEisfAll4,PypEisfAll5,PypEisfAll6) Values (?,?,?" & Replace(Space(108), " ", ",0") & ")", Trim(Ccode.Text), CInt(Year(Sdate)), Arg).Execute()
                    End If

                    ' The year's ProsFor rows, one per type of the Pros list.
                    For P = 0 To 3
                        Wstr = ""
                        Dim ArStr As String = ""
                        For K = 0 To 11
                            Wstr &= Dats(P, K)
                            ArStr &= Darth(P, K)
                        Next K
                        If Exist("Select Ccode From ProsFor Where Ccode=? And Cetos=? And Ctype=?", Ccode.Text, CInt(Year(Sdate)), CInt(P)) Then
                            CompCmd("Update ProsFor Set Ddats=?,Darth=? Where Ccode=? And Cetos=? And Ctype=?", Wstr, ArStr, Ccode.Text, CInt(Year(Sdate)), CInt(P)).Execute()
                        Else
                            CompCmd("Insert Into ProsFor (Ccode,Cetos,Ctype,Ddats,Darth) Values (?,?,?,?,?)", Trim(Ccode.Text), CInt(Year(Sdate)), CInt(P), Wstr, ArStr).Execute()
                        End If
                    Next P
                End If
            End If
        End If
        On Error GoTo 0

        ' Cleared so that closing does not ask about unsaved changes.
        If Not CallBack Then
            DatChng = False
            Me.Close()
        End If
        Exit Sub
SaveErr:
        ' A rejected statement (for example a code that already exists) shows message 7 and keeps
        ' the form open for correction; any other error is shown and the save goes on.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
            CallBack = True
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub

    ''' <summary>
    ''' A command on MisCon with the values bound to the "?" marks in order: text as text, other
    ''' values as integers.
    ''' </summary>
    Private Function CompCmd(ByVal Sql As String, ByVal ParamArray Prms() As Object) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each Prm As Object In Prms
            If TypeOf Prm Is String Then
                ' ADO rejects a zero size, so an empty value is still declared with size 1.
                Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(Prm), 1), Prm))
            Else
                Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , Prm))
            End If
        Next
        Return Cmd
    End Function

    ''' <summary>
    ''' True when the query returns a row.
    ''' </summary>
    Private Function Exist(ByVal Sql As String, ByVal ParamArray Prms() As Object) As Boolean
        Dim Rst As New ADODB.Recordset
        Rst.Open(CompCmd(Sql, Prms), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Exist = Rst.RecordCount > 0
        Rst.Close()
    End Function

    ''' <summary>
    ''' A stored ddMMyyyy date shown as dd/MM/yyyy; a blank one stays blank.
    ''' </summary>
    Private Function FixDat(ByVal Dat As String) As String
        If Trim(Dat) = "" Then Return ""
        Return Mid(Dat, 1, 2) & "/" & Mid(Dat, 3, 2) & "/" & Mid(Dat, 5, 4)
    End Function

    ''' <summary>
    ''' A dd/MM/yyyy date stored as ddMMyyyy, the way FixSql packs the holidays; a blank one stays
    ''' blank.
    ''' </summary>
    Private Function PackDat(ByVal Dat As String) As String
        If Trim(Dat) = "" Then Return ""
        Return Mid(Dat, 1, 2) & Mid(Dat, 4, 2) & Mid(Dat, 7, 4)
    End Function

End Class
