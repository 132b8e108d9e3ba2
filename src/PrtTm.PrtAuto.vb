Partial Class PrtTm

    ''' <summary>
    ''' Prints the roster of a department with automatic groups (TmAuto = 1), the counterpart of
    ''' PrtXeir. Each employee of TmimaDet belongs to a group (TmBardNo 0-4), and Kyliom1 holds one
    ''' row per date whose Kprg gives one character for each group, as EnhmAuto reads it. The
    ''' groups' days are laid out in Bprg exactly as FixTop lays out the dates, two 98-day bands,
    ''' and each employee's line shows the days of the group.
    ''' </summary>
    Private Sub PrtAuto(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Titles() As String, ByRef More As Boolean, ByRef ErgNo As Short, ByRef ChrNo As Short, ByRef KylRslt As ADODB.Recordset, ByRef Dats() As Date)
        Dim RstEtr As New ADODB.Recordset
        Dim Cmd As ADODB.Command
        Dim I, K, Cnt As Short
        Dim Kdate As Date
        '
        For I = 0 To 499
            Kyl1(I).Ergaz = "" : Kyl1(I).EbardNo = 0
            If I <= 4 Then Bprg(0, I) = New String(" ", 196) : Bprg(1, I) = New String(" ", 196)
        Next
        'Find Ergazomenoy
        Cmd = New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = "Select TmimaDet.Ecode,Ergaz.Eepon,Ergaz.Eonoma,TmimaDet.TmBardNo From TmimaDet Inner Join Ergaz On TmimaDet.Ccode=Ergaz.Ccode And TmimaDet.Ecode=Ergaz.Ecode Where TmimaDet.Ccode=? And TmimaDet.TmCod=? Order By TmimaDet.TmBardNo"
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
        Cmd.Parameters.Append(Cmd.CreateParameter("TmCod", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(0).Value & ""))
        RstEtr.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstEtr.RecordCount > 0 Then
            Cnt = 0
            RstEtr.MoveFirst()
            Do
                ' The name is cut to 38 characters here and to 35 when printed, as in PrtXeir.
                Kyl1(Cnt).Ergaz = Mid(Trim(RstEtr.Fields(1).Value) & " " & Trim(RstEtr.Fields(2).Value), 1, 38) & " "
                Kyl1(Cnt).EbardNo = CByte(RstEtr.Fields(3).Value)
                Cnt = Cnt + 1
                RstEtr.MoveNext()
            Loop Until RstEtr.EOF Or Cnt > 499
            '
            Cmd = New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select * From Kyliom1 Where Ccode=? And TmCod=? And Kdate>=? And Kdate<=? Order By Ccode,TmCod,Kdate"
            Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
            Cmd.Parameters.Append(Cmd.CreateParameter("TmCod", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(0).Value & ""))
            Cmd.Parameters.Append(Cmd.CreateParameter("Apo", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Format(Dats(0), "yyyyMMdd")))
            Cmd.Parameters.Append(Cmd.CreateParameter("Eos", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Format(Dats(1), "yyyyMMdd")))
            KylRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If KylRslt.RecordCount > 0 Then
                KylRslt.MoveFirst()
                Do
                    ' A day's column counts from the weekday of the first day, as in FixTop, so it
                    ' sits under its date. Kdate is stored as yyyyMMdd.
                    Kdate = DateSerial(Val(Mid(KylRslt.Fields(2).Value, 1, 4)), Val(Mid(KylRslt.Fields(2).Value, 5, 2)), Val(Mid(KylRslt.Fields(2).Value, 7, 2)))
                    ChrNo = (Weekday(Dats(0), FirstDayOfWeek.Monday) - 1) + (Kdate.ToOADate - Dats(0).ToOADate)
                    LinNo = 0
                    If ChrNo >= 98 Then ChrNo = ChrNo - 98 : LinNo = 1
                    For K = 0 To 4
                        Mid(Bprg(LinNo, K), ChrNo * 2 + 1, 1) = IIf(Mid(KylRslt.Fields(3).Value & "", K + 1, 1) = "", " ", Mid(KylRslt.Fields(3).Value & "", K + 1, 1))
                    Next K
                    KylRslt.MoveNext()
                Loop Until KylRslt.EOF
            End If
            KylRslt.Close()
            ' ErgNo is reused as the page size. With two bands each employee takes two rows, so a
            ' page holds 20 instead of 40.
            ErgNo = 40 : If More Then ErgNo = 20
            I = 0
            Do
                LinNo = 0 : Call PrtTop(LinNo, Prt, Titles)
                For K = I To I + ErgNo - 1
                    If K > 499 Then Exit For
                    If Trim(Kyl1(K).Ergaz) = "" Then Exit For
                    Call Prt.PutLine(Microsoft.VisualBasic.Left(Kyl1(K).Ergaz, 35) & New String(" ", 35 - Len(Microsoft.VisualBasic.Left(Kyl1(K).Ergaz, 35))) & Bprg(0, Kyl1(K).EbardNo) & "6    ", "")
                Next K
                Call Prt.PutLine(New String(" ", 231) & "6^   ", "")
                If More Then
                    LinNo = 4 : Call PrtTop(LinNo, Prt, Titles)
                    For K = I To I + ErgNo - 1
                        If K > 499 Then Exit For
                        If Trim(Kyl1(K).Ergaz) = "" Then Exit For
                        Call Prt.PutLine(Microsoft.VisualBasic.Left(Kyl1(K).Ergaz, 35) & New String(" ", 35 - Len(Microsoft.VisualBasic.Left(Kyl1(K).Ergaz, 35))) & Bprg(1, Kyl1(K).EbardNo) & "6    ", "")
                    Next K
                End If
                Call PrtBotton(More, Prt)
                I = I + ErgNo
            Loop Until I > Cnt - 1
        End If
        RstEtr.Close()
        RstEtr = Nothing
    End Sub

End Class
