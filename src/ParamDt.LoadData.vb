Partial Public Class ParamDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the Params row held in AdoRslt. Fields are read by position in the table's column
    ''' order, the order LoadParam reads them in. Amounts are stored in hundredths, as FixSql
    ''' writes them, and each box then goes through its own Leave handler so it is formatted as
    ''' typed input is. In copy mode (Ergasia(12) = 4) the year is left for the user to type.
    ''' </summary>
    Private Sub LoadData()
        If Ergasia(12) <> 4 Then Etos.Text = CStr(AdoRslt.Fields(0).Value)

        For I = 0 To 59
            If I <= 4 Then
                ' Scales 1-5 and 6-10 lie in two blocks of the row.
                Klimaka(I).Text = CStr(AdoRslt.Fields(I + 1).Value / 100) : Klimaka_Leave(Klimaka(I), New System.EventArgs())
                KlimSyn(I).Text = CStr(AdoRslt.Fields(I + 6).Value / 100) : KlimSyn_Leave(KlimSyn(I), New System.EventArgs())
            End If
            If I <= 2 Then
                XarPos(I).Text = CStr(AdoRslt.Fields(I + 21).Value / 100) : XarPos_Leave(XarPos(I), New System.EventArgs())
                Klimaka(I + 5).Text = CStr(AdoRslt.Fields(I + 100).Value / 100) : Klimaka_Leave(Klimaka(I + 5), New System.EventArgs())
                KlimSyn(I + 5).Text = CStr(AdoRslt.Fields(I + 103).Value / 100) : KlimSyn_Leave(KlimSyn(I + 5), New System.EventArgs())
                ' EEE1-3, EEE4-6, EEE7-9 and EEE10-12 are four separate blocks.
                Eee(I).Text = CStr(AdoRslt.Fields(I + 15).Value / 100) : Eee_Leave(Eee(I), New System.EventArgs())
                Eee(I + 3).Text = CStr(AdoRslt.Fields(I + 91).Value / 100) : Eee_Leave(Eee(I + 3), New System.EventArgs())
                Eee(I + 6).Text = CStr(AdoRslt.Fields(I + 117).Value / 100) : Eee_Leave(Eee(I + 6), New System.EventArgs())
                Eee(I + 9).Text = CStr(AdoRslt.Fields(I + 120).Value / 100) : Eee_Leave(Eee(I + 9), New System.EventArgs())
            End If
            If I <= 1 Then
                Klimaka(I + 8).Text = CStr(AdoRslt.Fields(I + 106).Value / 100) : Klimaka_Leave(Klimaka(I + 8), New System.EventArgs())
                KlimSyn(I + 8).Text = CStr(AdoRslt.Fields(I + 108).Value / 100) : KlimSyn_Leave(KlimSyn(I + 8), New System.EventArgs())
            End If
            If I <= 3 Then
                Tekna(I).Text = CStr(AdoRslt.Fields(I + 24).Value / 100) : Tekna_Leave(Tekna(I), New System.EventArgs())
                Yper(I).Text = CStr(AdoRslt.Fields(I + 96).Value) : Yper_Leave(Yper(I), New System.EventArgs())
            End If
            If I >= 1 And I <= 3 Then
                ApalFor(I).Text = CStr(AdoRslt.Fields(I + 109).Value / 100) : ApalFor_Leave(ApalFor(I), New System.EventArgs())
                ApalPos(I).Text = CStr(AdoRslt.Fields(I + 113).Value / 100) : ApalPos_Leave(ApalPos(I), New System.EventArgs())
            End If
            ' Klash01-30 come before ApalFor and Klash31-60 after it.
            If I <= 29 Then
                Klash(I).Text = CStr(AdoRslt.Fields(I + 30).Value / 100)
            Else
                Klash(I).Text = CStr(AdoRslt.Fields(I + 31).Value / 100)
            End If
            Klash_Leave(Klash(I), New System.EventArgs())
        Next I
        ApalFor(0).Text = CStr(AdoRslt.Fields(60).Value / 100) : ApalFor_Leave(ApalFor(0), New System.EventArgs())
        ApalPos(0).Text = CStr(AdoRslt.Fields(113).Value / 100) : ApalPos_Leave(ApalPos(0), New System.EventArgs())

        PosFor.Text = CStr(AdoRslt.Fields(11).Value / 100) : PosFor_Leave(PosFor, New System.EventArgs())
        PosEkp.Text = CStr(AdoRslt.Fields(12).Value / 100) : PosEkp_Leave(PosEkp, New System.EventArgs())
        HmAxia.Text = CStr(AdoRslt.Fields(13).Value / 100) : HmAxia_Leave(HmAxia, New System.EventArgs())
        HmPos.Text = CStr(AdoRslt.Fields(14).Value / 100) : HmPos_Leave(HmPos, New System.EventArgs())
        RedEis.Text = CStr(AdoRslt.Fields(18).Value / 100) : RedEis_Leave(RedEis, New System.EventArgs())
        RedMisth.Text = CStr(AdoRslt.Fields(19).Value / 100) : RedMisth_Leave(RedMisth, New System.EventArgs())
        ' Years and months are stored as they are typed.
        RedEtos.Text = CStr(AdoRslt.Fields(20).Value) : RedEtos_Leave(RedEtos, New System.EventArgs())
        LockEtos.Text = CStr(AdoRslt.Fields(28).Value) : LockEtos_Leave(LockEtos, New System.EventArgs())
        LockMon.Text = CStr(AdoRslt.Fields(29).Value) : LockMon_Leave(LockMon, New System.EventArgs())
        EEEmon.Text = CStr(AdoRslt.Fields(94).Value) : EEEmon_Leave(EEEmon, New System.EventArgs())
        Klashmon.Text = CStr(AdoRslt.Fields(95).Value) : Klashmon_Leave(Klashmon, New System.EventArgs())

        ' ExodLekt packs the five expense titles in 20-character slots.
        For I = 0 To 4
            Exodo(I).Text = Trim(Mid(AdoRslt.Fields(123).Value & "", I * 20 + 1, 20))
        Next I
        Smtp.Text = Trim(AdoRslt.Fields(124).Value & "")
        Uemail.Text = Trim(AdoRslt.Fields(125).Value & "")
        Usr.Text = Trim(AdoRslt.Fields(126).Value & "")
        Pws.Text = Trim(AdoRslt.Fields(127).Value & "")
        Port.Text = CStr(Val(AdoRslt.Fields(128).Value & "")) : Port_Leave(Port, New System.EventArgs())
        Asfal.Text = Trim(AdoRslt.Fields(129).Value & "")
    End Sub
End Class
