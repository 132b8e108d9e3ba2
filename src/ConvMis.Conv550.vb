Imports ADODB

Partial Module ConvMis

#Region "Conversions"

#Region "Convers5.50 to 5.51"

    Private Sub Conv550()
        Dim Rs As New Recordset, Command As String, i As Byte
        On Error GoTo MyErr
        MisCon.Execute("Update Params Set EEE4=4336,EEE5=194,EEE6=29,EEE10=4336,EEE11=194,EEE12=29,EeeMon=2 Where Etos=2019", , CommandTypeEnum.adCmdText)
        Rs.Open("Select * From Params Where Etos=2020", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Inserting only when no 2020 row exists keeps a rerun from adding a duplicate year.
        If Rs.RecordCount <= 0 Then
            Rs.Close()
            Rs.Open("Select * From Params Where Etos=2019", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' Without a 2019 row, no 2020 row is created.
            If Rs.RecordCount > 0 Then
                ' Values are read by column position, not name, so this relies on the Params
                ' column order. PosEkp, EEE4-EEE6, EEEmon and EEE10-EEE12 get 0 rather than the
                ' 2019 values, so the update above does not carry over. Only the first five values
                ' are quoted.
                Command = "Insert Into Params (Etos,ExodLekt,Smtp,Uemail,Usr,Pws,Port,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon,Yper0,Yper1,Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2,ApalPos3,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12)" & " Values (" & 2020 & ",'" & Rs(123).Value & "','" & Rs(124).Value & "','" & Rs(125).Value & "','" & Rs(126).Value & "','" & Rs(127).Value & "'," & Rs(128).Value & "," & Rs(1).Value & "," & Rs(2).Value & "," & Rs(3).Value & "," & Rs(4).Value & "," & Rs(5).Value & "," & Rs(100).Value & "," & Rs(101).Value & "," & Rs(102).Value & "," & Rs(106).Value & "," & Rs(107).Value & "," & Rs(6).Value & "," & Rs(7).Value & "," & Rs(8).Value & "," & Rs(9).Value & "," & Rs(10).Value & "," & Rs(103).Value & "," & Rs(104).Value & "," & Rs(105).Value & "," & Rs(108).Value & "," & Rs(109).Value & "," & Rs(11).Value & ",0," & Rs(13).Value & "," & Rs(14).Value & "," & Rs(91).Value & "," & Rs(92).Value & "," & Rs(93).Value & ",0,0,0," & Rs(18).Value & "," & Rs(19).Value & "," & Trim(Rs(20).Value) & "," & Rs(21).Value & "," & Rs(22).Value & "," & Rs(23).Value & "," & Rs(24).Value & "," & Rs(25).Value & "," & Rs(26).Value & "," & Rs(27).Value & "," & Trim(Rs(28).Value) & "," & Rs(29).Value & "," & Rs(60).Value & ",0," & Rs(95).Value & "," & Rs(96).Value & "," & Rs(97).Value & "," & Rs(98).Value & "," & Rs(99).Value
                ' The two loops fill Klash01-Klash60 from ordinals 30-59 and 61-90, skipping 60,
                ' which feeds ApalFor.
                For i = 0 To 29
                    Command = Command & "," & Rs(30 + i).Value
                Next i
                For i = 0 To 29
                    Command = Command & "," & Rs(61 + i).Value
                Next i
                Command = Command & "," & Rs(110).Value & "," & Rs(111).Value & "," & Rs(112).Value & "," & Rs(113).Value & "," & Rs(114).Value & "," & Rs(115).Value & "," & Rs(116).Value & "," & Rs(120).Value & "," & Rs(121).Value & "," & Rs(122).Value & ",0,0,0)"
                MisCon.Execute(Command, , CommandTypeEnum.adCmdText)
            End If
        End If
        Rs.Close()
        ' Right keeps the last five characters of the serial, or all of it if shorter.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.51"
        Rs = Nothing
        GoTo Fin
MyErr:
        ' Both branches Resume Next, so a failed step never stops the upgrade and the version is
        ' still recorded. Only this code skips the warning.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
Fin:
        On Error GoTo 0
    End Sub

#End Region

#End Region

End Module
