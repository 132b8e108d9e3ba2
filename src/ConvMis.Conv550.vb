' Upgrades the database from program version 5.50 to 5.51. Conv550 first sets fixed values in the
' 2019 Params row. If no 2020 row exists, it builds one from the 2019 row by column position,
' passing each copied value as a ? parameter collected through ConvPrm and run by ConvExec. It
' then stamps GenParam with the new database version and serial suffix and sets Appl.PrgVer, all
' on the shared MisCon connection. A single error handler lets the remaining steps continue after
' a failure.
Imports ADODB

Partial Module ConvMis

#Region "Conversions"

#Region "Convers5.50 to 5.51"

    ''' <summary>
    ''' Adds Value to Prms and returns the ? mark that stands for it in the SQL.
    ''' </summary>
    Private Function ConvPrm(ByVal Prms As List(Of Object), ByVal Value As Object) As String
        ' Placeholders are positional, so the order of ConvPrm calls while the SQL string is built
        ' must equal the order of the ? marks; VB evaluates the concatenation left to right, which
        ' keeps them aligned.
        Prms.Add(Value)
        Return "?"
    End Function

    Private Sub Conv550()
        Dim Rs As New Recordset, Command As String, i As Byte, Prms As New List(Of Object)
        ' Every error jumps to MyErr, which resumes at the next statement, so a failing step is
        ' skipped rather than stopping the upgrade.
        On Error GoTo MyErr
        MisCon.Execute("Update Params Set EEE4=4336,EEE5=194,EEE6=29,EEE10=4336,EEE11=194,EEE12=29,EeeMon=2 Where Etos=2019", , CommandTypeEnum.adCmdText)
        ' A keyset cursor gives a real RecordCount; a forward-only cursor would report -1, which
        ' the <= 0 test would also treat as no rows.
        Rs.Open("Select * From Params Where Etos=2020", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' The copy happens only when 2020 has no row yet, so running this twice does not insert a
        ' second 2020 row.
        If Rs.RecordCount <= 0 Then
            Rs.Close()
            Rs.Open("Select * From Params Where Etos=2019", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                ' Values are read by column position, not name, so this relies on the Params
                ' column order. PosEkp, EEE4-EEE6, EEEmon and EEE10-EEE12 get 0 rather than the
                ' 2019 values, so the update above does not carry over. Each value goes in as a
                ' parameter, so a quote or a Null in the 2019 row does not break the statement.
                Command = "Insert Into Params (Etos,ExodLekt,Smtp,Uemail,Usr,Pws,Port,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,EEEmon,Klashmon,Yper0,Yper1,Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2,ApalPos3,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12)" & " Values (" & 2020 & "," & ConvPrm(Prms, Rs(123).Value & "") & "," & ConvPrm(Prms, Rs(124).Value & "") & "," & ConvPrm(Prms, Rs(125).Value & "") & "," & ConvPrm(Prms, Rs(126).Value & "") & "," & ConvPrm(Prms, Rs(127).Value & "") & "," & ConvPrm(Prms, Rs(128).Value) & "," & ConvPrm(Prms, Rs(1).Value) & "," & ConvPrm(Prms, Rs(2).Value) & "," & ConvPrm(Prms, Rs(3).Value) & "," & ConvPrm(Prms, Rs(4).Value) & "," & ConvPrm(Prms, Rs(5).Value) & "," & ConvPrm(Prms, Rs(100).Value) & "," & ConvPrm(Prms, Rs(101).Value) & "," & ConvPrm(Prms, Rs(102).Value) & "," & ConvPrm(Prms, Rs(106).Value) & "," & ConvPrm(Prms, Rs(107).Value) & "," & ConvPrm(Prms, Rs(6).Value) & "," & ConvPrm(Prms, Rs(7).Value) & "," & ConvPrm(Prms, Rs(8).Value) & "," & ConvPrm(Prms, Rs(9).Value) & "," & ConvPrm(Prms, Rs(10).Value) & "," & ConvPrm(Prms, Rs(103).Value) & "," & ConvPrm(Prms, Rs(104).Value) & "," & ConvPrm(Prms, Rs(105).Value) & "," & ConvPrm(Prms, Rs(108).Value) & "," & ConvPrm(Prms, Rs(109).Value) & "," & ConvPrm(Prms, Rs(11).Value) & ",0," & ConvPrm(Prms, Rs(13).Value) & "," & ConvPrm(Prms, Rs(14).Value) & "," & ConvPrm(Prms, Rs(91).Value) & "," & ConvPrm(Prms, Rs(92).Value) & "," & ConvPrm(Prms, Rs(93).Value) & ",0,0,0," & ConvPrm(Prms, Rs(18).Value) & "," & ConvPrm(Prms, Rs(19).Value) & "," & ConvPrm(Prms, Trim(Rs(20).Value)) & "," & ConvPrm(Prms, Rs(21).Value) & "," & ConvPrm(Prms, Rs(22).Value) & "," & ConvPrm(Prms, Rs(23).Value) & "," & ConvPrm(Prms, Rs(24).Value) & "," & ConvPrm(Prms, Rs(25).Value) & "," & ConvPrm(Prms, Rs(26).Value) & "," & ConvPrm(Prms, Rs(27).Value) & "," & ConvPrm(Prms, Trim(Rs(28).Value)) & "," & ConvPrm(Prms, Rs(29).Value) & "," & ConvPrm(Prms, Rs(60).Value) & ",0," & ConvPrm(Prms, Rs(95).Value) & "," & ConvPrm(Prms, Rs(96).Value) & "," & ConvPrm(Prms, Rs(97).Value) & "," & ConvPrm(Prms, Rs(98).Value) & "," & ConvPrm(Prms, Rs(99).Value)
                ' First thirty Klash columns: i=0 reads column 30 into Klash01, and i=29 reads
                ' column 59 into Klash30; column 60 was already used for ApalFor.
                For i = 0 To 29
                    Command = Command & "," & ConvPrm(Prms, Rs(30 + i).Value)
                Next i
                ' Next thirty: i=0 reads column 61 into Klash31, and i=29 reads column 90 into
                ' Klash60.
                For i = 0 To 29
                    Command = Command & "," & ConvPrm(Prms, Rs(61 + i).Value)
                Next i
                ' Columns 110 to 116 fill ApalFor1 through ApalPos3, and 120 to 122 fill EEE7 to
                ' EEE9; the three trailing zeros go to EEE10 to EEE12 and close the Values list.
                Command = Command & "," & ConvPrm(Prms, Rs(110).Value) & "," & ConvPrm(Prms, Rs(111).Value) & "," & ConvPrm(Prms, Rs(112).Value) & "," & ConvPrm(Prms, Rs(113).Value) & "," & ConvPrm(Prms, Rs(114).Value) & "," & ConvPrm(Prms, Rs(115).Value) & "," & ConvPrm(Prms, Rs(116).Value) & "," & ConvPrm(Prms, Rs(120).Value) & "," & ConvPrm(Prms, Rs(121).Value) & "," & ConvPrm(Prms, Rs(122).Value) & ",0,0,0)"
                ' Prms.ToArray gives the values in the order they were added, matching the ?
                ' marks.
                ConvExec(Command, Prms.ToArray())
            End If
        End If
        ' Closes whichever recordset is open: the 2020 one if it had rows, otherwise the 2019 one.
        Rs.Close()
        ' Right keeps the last five characters of the serial number, or all of it when shorter.
        ' This runs whether or not a 2020 row was inserted.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.51"
        Rs = Nothing
        ' Jumps over the handler so the normal path does not fall into MyErr.
        GoTo Fin
MyErr:
        ' Error -2147217900 resumes silently; any other number shows its number and description
        ' first, and both paths then resume at the next statement.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
Fin:
        ' Switches the error handler off before leaving.
        On Error GoTo 0
    End Sub

#End Region

#End Region

End Module
