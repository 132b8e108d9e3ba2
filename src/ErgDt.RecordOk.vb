' Checks the employee entry form before it is saved and returns True only when every check passes.
' Some early conditions only call ErrMess. After that, the checks form one chain where the first
' failure shows a message, selects and focuses the control where FindTab is used, and leaves the
' result False. Only after all field checks pass does the code query ErgIst and Ergaz through
' AdoRslt on MisCon. For the EypalOrom indexes 0 to 2 and 6, it then compares the contract start
' date with the Pros value from LoadOneDates.
Imports ADODB
Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    Private Function RecordOk() As Boolean
        ' Ris is set to True only in the final success branch, so every message branch and every
        ' Exit Function returns False.
        Dim Ris As Boolean = False
        Call CheckTameia()
        Call CalcApod(True)
        ' ErrMess's return value, if any, is not used, so the validation chain below runs after
        ' this call either way; the same holds for the other ErrMess calls.
        If Eplhres.SelectedIndex = 0 And Trim(Eepid.Text) <> "" Then
            Call ErrMess(64, "", "", 0)
        End If
        If Efull.SelectedIndex = 0 And Eweek.SelectedIndex = 0 And (EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 6) Then
            Call ErrMess(89, "", "", 0)
        End If
        If Trim(Ccode.Text) = "" Then
            MsgBox("H εταιρεία είναι ασυμπλήρωτη.", vbInformation, "ΠΡΟΣΟΧΗ")
            Ccode.Select() : FindTab() : Ccode.Focus()
        ElseIf Trim(Ecode.Text) = "" Then
            MsgBox("Ο κωδικός είναι ασυμπλήρωτος.", vbInformation, "ΠΡΟΣΟΧΗ")
            Ecode.Select() : FindTab() : Ecode.Focus()
        ElseIf Trim(Eepon.Text) = "" Then
            MsgBox("To επώνυμο είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
            Eepon.Select() : FindTab() : Eepon.Focus()
        ElseIf Trim(Eonoma.Text) = "" Then
            MsgBox("To όνομα είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
            Eonoma.Select() : FindTab() : Eonoma.Focus()
        ElseIf Trim(EonomPat.Text) = "" Then
            MsgBox("To όνομα πατέρα είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
            EonomPat.Select() : FindTab() : EonomPat.Focus()
        ElseIf Trim(EonomMht.Text) = "" Then
            MsgBox("To όνομα μητέρας είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
            EonomMht.Select() : FindTab() : EonomMht.Focus()
        ElseIf Trim(EhmGenDt.Text) = "" Then
            MsgBox("Η ημερομηνία γέννησης είναι ασυμπλήρωτη.", vbInformation, "ΠΡΟΣΟΧΗ")
            EhmGenDt.Select() : FindTab() : EhmGenDt.Focus()
        ElseIf Trim(Eafm.Text) = "" Then
            MsgBox("Ο Α.Φ.Μ. είναι ασυμπλήρωτος.", vbInformation, "ΠΡΟΣΟΧΗ")
            Eafm.Select() : FindTab() : Eafm.Focus()
        ElseIf (Trim(Escode.Text) <> "" And Trim(Espin.Text) = "") Or
               (Trim(Escode.Text) = "" And Trim(Espin.Text) <> "") Then
            MsgBox("H σύμβαση είναι ασυμπλήρωτη.", vbInformation, "ΠΡΟΣΟΧΗ")
            Escode.Select() : FindTab() : Escode.Focus()
        ElseIf EcalcType.SelectedIndex = 1 And (Val(Phmeres.Text) = 0 Or Val(Pdays.Text) = 0) Then
            MsgBox("Ελλειπή στοιχεία πρότυπης κίνησης", vbInformation, "ΠΡΟΣΟΧΗ")
            Phmeres.Select() : FindTab() : Phmeres.Focus()
        ElseIf (PosExist Or Etsmede.SelectedIndex = 1) And
               (EstProg.Text = "" Or EendProg.Text = "") Then
            MsgBox("Οι ημερομηνίες εναρξης,λήξης επιδότησης δεν είναι συμπληρωμένες.", vbInformation, "ΠΡΟΣΟΧΗ")
        Else
            ' The order check runs only when both dates are present; a start later than the end
            ' exits at once with False.
            If (Trim(EstProg.Text) <> "" And Trim(EendProg.Text) <> "") Then
                If CDate(EstProg.Text) > CDate(EendProg.Text) Then
                    MsgBox("Λανθασμένες ημερομηνίες προγράμματος επιδότησης.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ") : Exit Function
                End If
            End If
            If (EapodType(0).SelectedIndex = 0) Then
                MsgBox("Ο τύπος αποδοχών για το αρχείο βεβαίωσεων αποδοχών είναι κενός.", vbInformation, "ΠΡΟΣΟΧΗ")
                EapodType(0).Select() : FindTab() : EapodType(0).Focus()
            ElseIf (EapodType(1).SelectedIndex = 0) Then
                MsgBox("Ο τύπος αποδοχών για το αρχείο βεβαίωσεων αποδοχών είναι κενός.", vbInformation, "ΠΡΟΣΟΧΗ")
                EapodType(1).Select() : FindTab() : EapodType(1).Focus()
            Else
                Dim TamIspair As Boolean = False
                Dim count As Byte = 0
                ' Each of the 12 fund slots is checked; a code without its matching number stops
                ' validation at the first such slot, and TamIspair ends up True if any slot has a
                ' code.
                For count = 0 To 11
                    If (Trim(TamCods(count)) <> "" And Trim(TamAriMhtr(count)) = "") Then
                        MsgBox("Ελλειπή στοιχεία ταμείων.", vbInformation, "ΠΡΟΣΟΧΗ")
                        Exit Function
                    End If
                    TamIspair = TamIspair Or Trim(TamCods(count)) <> ""
                Next
                If TamIspair And Trim(Eamk.Text) = "" And EypalOrom.SelectedIndex <= 2 Then
                    MsgBox("Ο Α.Μ.Κ.Α. είναι ασυμπλήρωτος.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Eamk.Select() : FindTab() : Eamk.Focus()
                ElseIf Not TamIspair And (EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 6) Then
                    MsgBox("Τα ταμεία είναι ΟΛΑ κενά.", vbInformation, "ΠΡΟΣΟΧΗ")
                    EtamCod0.Select() : FindTab() : EtamCod0.Focus()
                ElseIf EypalOrom.SelectedIndex <= 2 And (Trim(Ekad.Text) = "" Or
                                                         Trim(EkadEid0.Text) = "") Then
                    MsgBox("Ο Κ.Α.Δ. ή η ειδικότητα ειναι κενά.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Ekad.Select() : FindTab() : Ekad.Focus()
                ElseIf Trim(Eeidik.Text) = "" Then
                    MsgBox("H ειδικότητα είναι ασυμπλήρωτη.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Eeidik.Select() : FindTab() : Eeidik.Focus()
                ElseIf Trim(Eypo.Text) = "" Then
                    MsgBox("Το υποκατάστημα είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Eypo.Select() : FindTab() : Eypo.Focus()
                ElseIf Trim(Eorario.Text) = "" And
                    (EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 6) Then
                    MsgBox("Το ωράριο είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Eorario.Select() : FindTab() : Eorario.Focus()
                ElseIf Trim(EcostCod(0).Text + EcostCod(1).Text +
                            EcostCod(2).Text + EcostCod(3).Text) = "" Then
                    MsgBox("Τα κέντρα κόστους είναι ασυμπλήρωτα.", vbInformation, "ΠΡΟΣΟΧΗ")
                    EcostCod(0).Select() : FindTab() : EcostCod(0).Focus()
                ElseIf Math.Round(PosVal(EcostPos(0).Text) + PosVal(EcostPos(1).Text) + PosVal(EcostPos(2).Text) _
                                  + PosVal(EcostPos(3).Text), 2) <> 100 Then
                    MsgBox("Το σύνολο των ποσοστών των κέντρων κόστους <> 100%.", vbInformation, "ΠΡΟΣΟΧΗ")
                    EcostPos(0).Select() : FindTab() : EcostPos(0).Focus()
                ElseIf Trim(Escode.Text) <> "" And Trim(Espin.Text) <> "" And
                    Trim(EsymbStart.Text) = "" Then
                    MsgBox("Η ημερομηνία έναρξης σύμβασης είναι ασυμπλήρωτη.", vbInformation, "ΠΡΟΣΟΧΗ")
                    EsymbStart.Select() : FindTab() : EsymbStart.Focus()
                ElseIf CDbl(EgenProyp.Text) < CDbl(EkladProyp.Text) And
                    Escode.Text <> "0180" Then
                    MsgBox("Λάθος προυπηρεσίες (γενικής,κλάδου).", vbInformation, "ΠΡΟΣΟΧΗ")
                    EgenProyp.Select() : FindTab() : EgenProyp.Focus()
                ElseIf EypalOrom.SelectedIndex = 3 And Trim(Eepag.Text) = "" Then
                    MsgBox("Το επάγγελμα είναι ασυμπλήρωτο.", vbInformation, "ΠΡΟΣΟΧΗ")
                    Eepag.Select() : FindTab() : Eepag.Focus()
                Else
                    Dim TempPer, Emches As Byte
                    TempPer = 0 : Emches = 0
                    ' CheckState sums count checked boxes across all 17 Eperiod boxes and the
                    ' first 12 Pperiod boxes; a zero sum means none is checked.
                    For count = 0 To 16
                        Emches += Eperiod(count).CheckState
                        If count <= 11 Then TempPer += Pperiod(count).CheckState
                    Next
                    If Emches = 0 Then
                        MsgBox("Αόριστες μισθολογικές περίοδοι.", vbInformation, "ΠΡΟΣΟΧΗ")
                        Eperiod(0).Select() : FindTab() : Eperiod(0).Focus()
                        Exit Function
                    End If
                    ' Types 0 and 2 need at least one Pperiod box checked, while types 1 and 3
                    ' need all of them unchecked.
                    Select Case EcalcType.SelectedIndex
                        Case 0, 2
                            If TempPer = 0 Then
                                MsgBox("Αόριστες περίοδοι χρήσης ημερολογίου.", vbInformation, "ΠΡΟΣΟΧΗ")
                                Pperiod(0).Select() : FindTab() : Pperiod(0).Focus() : Exit Function
                            End If
                        Case 1, 3
                            If TempPer <> 0 Then
                                MsgBox("Λάθος περίοδοι χρήσης ημερολογίου.", vbInformation, "ΠΡΟΣΟΧΗ")
                                Pperiod(0).Select() : FindTab() : Pperiod(0).Focus() : Exit Function
                            End If
                    End Select
                    ' Single quotes are doubled so the typed codes stay inside the SQL string
                    ' literals; a zero count for this company and employee only triggers
                    ' ErrMess(70).
                    AdoRslt.Open("Select Count(*) From ErgIst Where Ccode='" & Replace(Ccode.Text, "'", "''") & _
                                 "' And Ecode='" & Replace(Ecode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                    If AdoRslt.Fields(0).Value = 0 Then
                        Call ErrMess(70, "", "", 0)
                    End If
                    AdoRslt.Close()
                    count = 0
                    ' Ecode<> excludes the record being edited, so only another employee of the
                    ' same company with the same Eafm blocks the save.
                    AdoRslt.Open("Select Count(*) From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & _
                                 "' And Eafm='" & Replace(Eafm.Text, "'", "''") & "' And Ecode<>'" & Replace(Ecode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                    count = AdoRslt.Fields(0).Value : AdoRslt.Close()
                    If count > 0 Then
                        MsgBox("Ο Α.Φ.Μ. υπάρχει ήδη στην εταιρεία.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                        Eafm.Select() : FindTab() : Eafm.Focus()
                    Else
                        If EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 6 Then
                            LoadOneDates(Ccode.Text, Ecode.Text, Year(Sdate), Month(Sdate), Pros, Apol, Proidop)
                            If Trim(Pros) = "" Then
                                Call ErrMess(69, "", "", 0)
                            End If
                            ' Rebuilds the dd/mm/yyyy contract start as yyyymmdd so it compares as
                            ' a string with Pros; an empty start gives an empty string.
                            Dim Tempstr As String = Mid(EsymbStart.Text, 7, 4) & Mid(EsymbStart.Text, 4, 2) & Mid(EsymbStart.Text, 1, 2)
                            If CStr(Today) <> "" And Pros <> "" Then
                                ' An empty Tempstr sorts before any non-empty Pros, so a missing
                                ' start date skips ErrMess(47) but still falls back to Pros.
                                If Tempstr < Pros Then
                                    If Tempstr <> "" Then
                                        Call ErrMess(47, "", "", 0)
                                    End If
                                    Tempstr = Pros
                                End If
                                Dim SdateTd As Double = Sdate.ToOADate
                                ' Tempstr is read back as yyyymmdd, taking the day from position
                                ' 7, the month from position 5 and the year from position 1.
                                Dim BakSdate As DateTime = CDate(Mid(Tempstr, 7, 2) & "/" & Mid(Tempstr, 5, 2) & "/" & Mid(Tempstr, 1, 4))
                                ' Subtracting OA dates leaves the day count between the start date
                                ' and Sdate, stored as a DateTime whose ToOADate returns that
                                ' count.
                                BakSdate = DateTime.FromOADate(SdateTd - BakSdate.ToOADate)
                                ' For a 95-day span, Int(95 / 30) + 1 = 4 periods, and 4 × 25 =
                                ' 100 when EypalOrom index is 1, or 4 × 26 = 104 otherwise; a
                                ' Lbl(103) value above that limit triggers ErrMess(48).
                                If (Int(BakSdate.ToOADate / 30) + 1) * _
                                IIf(EypalOrom.SelectedIndex = 1, 25, 26) < Val(Lbl(103).Text) _
                                Then Call ErrMess(48, "", "", 0)
                            End If
                        End If
                        ' Reached only after the duplicate check passes, whatever the ErrMess
                        ' calls above did.
                        Ris = True
                    End If
                End If
            End If
        End If
        Return Ris
    End Function

    ' An empty percentage box counts as zero.
    Private Function PosVal(ByVal Txt As String) As Double
        If Trim(Txt) = "" Then Return 0
        ' CDbl reads the text with the current culture settings and raises an error on non-numeric
        ' input.
        Return CDbl(Txt)
    End Function

End Class
