' The code in this partial form moves a shared recordset, AdoRslt, through employee rows and edits
' one payroll record held in Kin, keeping that record and the form controls in step. GetErgaz
' steps the cursor forward or back until it reaches a row that the Kapod selection and the row's
' hiring and leaving dates accept, then raises any warnings for that row. Reposition and ClrAll
' put the cursor or the record back into a known state. CloseDieyth and CalcAdia20 work out hours
' and days from other records and the previous year. Edits made on the form usually go through
' LoadFrmToKin and RecChanged, and results are shown again through LoadKinToFrm.
Option Strict Off
Option Explicit On

Partial Public Class KinDt
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Control moves between three labels: GetAErgaz filters on the flag string in Fields(2),
    ''' NoErgaz checks the dates, and Swsto accepts the row. A rejected row moves the cursor one
    ''' step and loops back, and reaching BOF or EOF leaves without reaching Swsto.
    ''' </summary>
    Private Sub GetErgaz(ByRef CheckApol As Boolean, ByRef GetNext As Boolean)
        Dim ErgU(9) As String, DtErgU(9) As String, ThErgU(9) As String
        Dim J As Byte, PosThA As Short

GetAErgaz:
        With AdoRslt
            If Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 8 Then
                ' Each Kapod index reads a single flag character. Index 0 uses the character at
                ' the month position, indexes 1 to 3 use positions 13 to 15, and indexes 4, 6 and
                ' 7 use position 16. Example: with Kmonth 3 and index 0, Fields(2) "001…" passes
                ' on its third character.
                If (Mid$(.Fields(2).Value, Val(Kmonth.Text), 1) = "1" And Kapod.SelectedIndex = 0) Or (Mid$(.Fields(2).Value, 13, 1) = "1" And Kapod.SelectedIndex = 1) Or (Mid$(.Fields(2).Value, 14, 1) = "1" And Kapod.SelectedIndex = 2) Or (Mid$(.Fields(2).Value, 15, 1) = "1" And Kapod.SelectedIndex = 3) Or (Mid$(.Fields(2).Value, 16, 1) = "1" And (Kapod.SelectedIndex = 4 Or Kapod.SelectedIndex = 6 Or Kapod.SelectedIndex = 7)) Or (Kapod.SelectedIndex >= 9 And .Fields(6).Value <= 2) Then
                    ' A matching flag is accepted at once for the other indexes, but for indexes 0
                    ' and 6 it still needs CheckErgEnerg or the 5511/5512 test to pass. Otherwise
                    ' the row is skipped.
                    If Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6 Then
                        If CheckErgEnerg(.Fields(0).Value, CStr(.Fields(1).Value), Kin.Ketos, Kin.Kmonth) Then GoTo NoErgaz
                        If (.Fields(7).Value = "5511" Or .Fields(7).Value = "5512") And Kin.Kapod = 6 Then GoTo NoErgaz
                        If GetNext Then
                            .MoveNext()
                        Else
                            .MovePrevious()
                        End If
                        If .BOF Or .EOF Then Exit Sub
                    Else
                        GoTo NoErgaz
                    End If
                Else
                    If GetNext Then
                        .MoveNext()
                    Else
                        .MovePrevious()
                    End If
                    If .BOF Or .EOF Then Exit Sub
                End If
            Else
                GoTo NoErgaz
            End If
        End With
        GoTo GetAErgaz

NoErgaz:
        ' Date checks apply only when CheckApol is set and Fields(3) is null. Otherwise the row
        ' goes straight to Swsto.
        If CheckApol And IsDBNull(AdoRslt.Fields(3).Value) Then
            If AdoRslt.Fields(4).Value = 0 Then
                LoadMoreDates(AdoRslt.Fields(0).Value, CStr(AdoRslt.Fields(1).Value), CShort(Val(Ketos.Text)), CByte(Val(Kmonth.Text)), ErgU, DtErgU, ThErgU, Kin.ImorePros)
                J = 0
                ' J is the highest slot holding a hiring date, and stays 0 when none does. Dates are
                ' read as yyyymm from the left.
                For PosThA = 9 To 0 Step -1
                    If ErgU(PosThA) <> "" Then
                        J = CByte(PosThA)
                        Exit For
                    End If
                Next PosThA
                ' The ErgU(0) <> "" test is needed because Val("") is 0, which would pass the year
                ' test. Example: ErgU(0) "202103…" with Ketos 2021 and Kmonth 5 passes, because
                ' 2021 = 2021 and 3 <= 5.
                If ((Val(Microsoft.VisualBasic.Left(ErgU(0), 4)) < Val(Ketos.Text) Or (Val(Microsoft.VisualBasic.Left(ErgU(0), 4)) = Val(Ketos.Text) And Val(Mid$(ErgU(0), 5, 2)) <= Val(Kmonth.Text))) And ErgU(0) <> "") Then
                    ' Under index 8, the row is accepted when the first hiring year is the current
                    ' year or the year before.
                    If Val(Microsoft.VisualBasic.Left(ErgU(0), 4)) >= Val(Ketos.Text) - 1 And Kapod.SelectedIndex = 8 Then GoTo Swsto
                    ' The leaving date of the last hiring slot J is used here. Example: DtErgU(J)
                    ' "202106…", Ketos 2021, Kmonth 5 is accepted because 6 >= 5, but only when
                    ' the index is not 1, 2, 5 or 7.
                    If (DtErgU(J) = "" Or (DtErgU(J) <> "" And (Val(Microsoft.VisualBasic.Left(DtErgU(J), 4)) > Val(Ketos.Text) Or (Val(Microsoft.VisualBasic.Left(DtErgU(J), 4)) = Val(Ketos.Text) And Val(Mid$(DtErgU(J), 5, 2)) >= Val(Kmonth.Text)))) And (Kapod.SelectedIndex <> 1 And Kapod.SelectedIndex <> 2 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7)) Then
                        'Έχει προσληφθεί το “πριν την 1η της επόμενης του υπό διαχείριση έτους”
                        GoTo Swsto
                    ElseIf DtErgU(J) <> "" And Val(Microsoft.VisualBasic.Left(DtErgU(J), 4)) = Val(Ketos.Text) And Val(Mid$(DtErgU(J), 5, 2)) = Val(Kmonth.Text) And (Kapod.SelectedIndex = 5 Or Kapod.SelectedIndex = 7) Then
                        'Έχει προσληφθεί το “πριν την 1η ημέρα τ.μ.”
                        GoTo Swsto
                    ElseIf Not DoraApol And ((Val(Kmonth.Text) <= 4 And (Kapod.SelectedIndex = 1 Or Kapod.SelectedIndex = 10) And (Val(Mid$(DtErgU(J), 1, 4)) >= Val(Ketos.Text) Or DtErgU(J) = "")) Or (Val(Kmonth.Text) >= 5 And (Kapod.SelectedIndex = 2 Or Kapod.SelectedIndex = 11) And ((Val(Mid$(DtErgU(J), 5, 2)) >= 5 And Val(Mid$(DtErgU(J), 1, 4)) = Val(Ketos.Text)) Or Val(Mid$(DtErgU(J), 1, 4)) > Val(Ketos.Text) Or DtErgU(J) = ""))) Then
                        'Έχει απολυθεί το πριν την 1η του δικού μας μήνα - Όχι αν το έχει ήδη καταχωρηθεί στις κινήσεις
                        GoTo Swsto
                    ElseIf DtErgU(J) <> "" And Val(Microsoft.VisualBasic.Left(DtErgU(J), 4)) = Val(Ketos.Text) And Val(Mid$(DtErgU(J), 5, 2)) = Val(Kmonth.Text) And DoraApol And (((Kapod.SelectedIndex = 1) And Val(Kmonth.Text) <= 4) Or ((Kapod.SelectedIndex = 2) And Val(Kmonth.Text) >= 5)) Then
                        'Έχει απολυθεί το πριν την 1η του δικού μας μήνα
                        GoTo Swsto
                    End If
                End If
            End If
            ' This is reached when no date branch accepted the row, including when Fields(4) is
            ' not 0.
            If GetNext Then
                AdoRslt.MoveNext()
            Else
                AdoRslt.MovePrevious()
            End If
            If AdoRslt.BOF Or AdoRslt.EOF Then Exit Sub
        Else
            GoTo Swsto
        End If
        GoTo GetAErgaz

Swsto:
        ' Fields(5) is read with characters 5 to 8 as the year and characters 3 to 4 as the month.
        ' Example: "15042021" gives 2021 and 04. A date before the current month raises message
        ' 58, and a date in the next month of the same year raises message 60.
        If Not (AdoRslt.EOF Or AdoRslt.BOF) Then
            If Trim$(CStr(AdoRslt.Fields(5).Value)) <> "" And Kapod.SelectedIndex = 0 And (Val(Mid$(CStr(AdoRslt.Fields(5).Value), 5, 4)) < Val(Ketos.Text) Or (Val(Mid$(CStr(AdoRslt.Fields(5).Value), 5, 4)) = Val(Ketos.Text) And Val(Mid$(CStr(AdoRslt.Fields(5).Value), 3, 2)) < Val(Kmonth.Text))) Then ErrMess(58, CStr(AdoRslt.Fields(0).Value), CStr(AdoRslt.Fields(1).Value), 0)
            If Trim$(CStr(AdoRslt.Fields(5).Value)) <> "" And Kapod.SelectedIndex = 0 And Val(Mid$(CStr(AdoRslt.Fields(5).Value), 5, 4)) = Val(Ketos.Text) And Val(Mid$(CStr(AdoRslt.Fields(5).Value), 3, 2)) = (Val(Kmonth.Text) + 1) Then ErrMess(60, CStr(AdoRslt.Fields(0).Value), CStr(AdoRslt.Fields(1).Value), 0)
        End If
        ' AnadrXeir is cleared only on this accepting path, not when the loop ends at BOF or EOF.
        AnadrXeir = False
    End Sub


    ''' <summary>
    ''' The recordset is read again and searched from the first row for the row matching both
    ''' Kin.Ccode and Kin.Ecode. If no row matches, the cursor is left at EOF.
    ''' </summary>
    Private Sub Reposition()
        AdoRslt.Requery()
        AdoRslt.MoveFirst()
        Do
            If Kin.Ccode = AdoRslt.Fields(0).Value And Kin.Ecode = AdoRslt.Fields(1).Value Then Exit Sub
            AdoRslt.MoveNext()
        Loop While Not AdoRslt.EOF
    End Sub

    Private Sub ClrAll()
        Ccode.Text = ""
        Cepon.Text = ""
        Kin.Ccode = ""
        Ecode.Text = ""
        Eepon.Text = ""
        Eonoma.Text = ""
        EonomPat.Text = ""
        Kin.Ecode = ""
        ' The record is zeroed before LoadKinToFrm, so the form then shows the empty record rather
        ' than stale values.
        ZeroKinRec(Kin, True)
        LoadKinToFrm()
    End Sub

    Private Sub CloseDieyth()
        Dim AdoRsEErg As New ADODB.Recordset, WrH1 As Integer
        Dim StartD As Date, EndD As Date, DH09 As Integer, CalcDH09 As Integer
        Dim WrH2 As Integer, J As Short, MinSpl As Byte
        Dim KCnt As Single

        ' Kin is refreshed from the form first, because the guard and the query below read Kapod,
        ' Kmonth, KdieHours and the codes from it.
        LoadFrmToKin()

        If Kin.Kapod = 0 And Kin.Kmonth > 1 And Kin.KdieHours = 0 Then
            If MsgBox("Θα εκετελεστεί το κλείσιμο διευθέτησης." & vbCrLf & _
                      "To πρόγραμμα θα αθροίσει το υπόλοιπο των ωρών διευθέτησης από" & _
                      " την αρχή του χρόνου και θα υπολογίσει τις υπερωρίες που πρέπει" & _
                      " να πληρωθεί ο εργαζόμενος.", vbYesNo + vbInformation + vbDefaultButton2, "ΠΡΟΣΟΧΗ") = vbNo Then Exit Sub
            With AdoRsEErg
                ' Single quotes in the codes are doubled before being put into the SQL text. The
                ' third sum adds Khours09 only from rows whose KhoursSyn1 is 140.
                .Open("Select Sum(Kdiehours),Sum(Khours04),Sum(Iif(KhoursSyn1=140,Khours09,0)) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & _
                    "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                ' DH09 is the yearly total, in the same units as the hours, so it can be compared
                ' against the 15000 ceiling below.
                WrH1 = .Fields(0).Value : DH09 = .Fields(1).Value : CalcDH09 = .Fields(2).Value * 10 : .Close()
            End With
            If WrH1 > 0 Then
                ' The whole positive balance is stored as a negative KdieHours for this month.
                Kin.KdieHours = -1 * WrH1
                ' The counting period starts on 1 January if the first hiring year is earlier than
                ' Ketos. Otherwise it starts on the hiring date, read from yyyymmdd.
                If Mid$(Kin.Iproslipsi(0), 1, 4) < CStr(Kin.Ketos) Then
                    StartD = CDate("01/01/" & CStr(Kin.Ketos))
                Else
                    StartD = CDate(Mid$(Kin.Iproslipsi(0), 7, 2) & "/" & Mid$(Kin.Iproslipsi(0), 5, 2) & "/" & Mid$(Kin.Iproslipsi(0), 1, 4))
                End If
                ' The end date comes from the last filled hiring slot: its leaving date if it has
                ' one, or else the last day of the current month.
                For J = 9 To 0 Step -1
                    If Kin.Iproslipsi(J) <> "" Then
                        If Kin.Iapoxorisi(J) = "" Then
                            EndD = CDate(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & "/" & CStr(Kin.Ketos))
                        Else
                            EndD = CDate(Mid$(Kin.Iapoxorisi(J), 7, 2) & "/" & Mid$(Kin.Iapoxorisi(J), 5, 2) & "/" & Mid$(Kin.Iapoxorisi(J), 1, 4))
                        End If
                        Exit For
                    End If
                Next J
                If Not (IsDate(StartD) And IsDate(EndD)) Then Exit Sub
                CntDH(Kin.Iorario, MinSpl, KCnt, Kin.I45)
                ' Example: 181 days with MinSpl 2 gives 181*3*2/7*100 ≈ 15514.3. Assigning this to
                ' an Integer rounds it to 15514.
                WrH2 = EndD.Subtract(StartD).Days * 3 * MinSpl / 7 * 100
                ' The smaller of the balance and WrH2 goes to Khours(8), and any excess stays in
                ' WrH1. Example: WrH1 20000 and WrH2 15514 leave 4486.
                If WrH2 > WrH1 Then
                    Kin.KhoursSyn(0) = 140 : Kin.Khours(8) = WrH1 : WrH1 = 0
                Else
                    Kin.KhoursSyn(0) = 140 : Kin.Khours(8) = WrH2 : WrH1 = WrH1 - WrH2
                End If
                ' The excess fills Khours(3) up to 15000 minus DH09, and anything beyond that goes
                ' to Khours(4). Example: with DH09 12000 and 4486 left over, Khours(3) = 3000 and
                ' Khours(4) = 1486.
                If DH09 < 15000 And WrH1 > 0 Then
                    If 15000 - DH09 < WrH1 Then
                        Kin.Khours(3) = 15000 - DH09
                        Kin.Khours(4) = WrH1 - Kin.Khours(3)
                    Else
                        Kin.Khours(3) = WrH1
                    End If
                Else
                    Kin.Khours(4) = WrH1
                End If
            End If
            ' The results are recalculated, shown on the form and marked as changed, so the new
            ' values can be saved.
            CalcMis(Kin, 1, False, True, False)
            LoadKinToFrm()
            RecChanged(True)
        End If
        AdoRsEErg = Nothing
    End Sub

    Private Sub LoadHelp()

        ' The help key is built from the current tab. Example: tab 2 gives "KinDt2".
        HlpFlName = "KinDt" & CStr(KinTab.SelectedIndex)
        HlpScrName = "Διαχείριση Κινήσεων Μισθοδοσίας"
        ' MasterCode decides whether the editor or the viewer opens. Either one opens as an MDI
        ' child of Main.
        If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If

    End Sub

    Private Sub FixYperLbls()

        ' Labels 5 to 9 and labels 47 down to 43 carry the same captions. Example: Ketos 2021 with
        ' Kmonth 9 gets the 1,20–1,80 set but not 2,20, which starts from month 10 of 2021.
        If Val(Ketos.Text) > 2010 Or (Val(Ketos.Text) = 2010 And Val(Kmonth.Text) >= 8) Then
            Lbl(5).Text = "Υπερεργασία 1,20:"
            Lbl(6).Text = "Υπερωρία 1,20:"
            Lbl(7).Text = "Υπερωρία 1,40:"
            Lbl(8).Text = "Υπερωρία 1,60:"
            Lbl(9).Text = "Υπερωρία 1,80:"
            Lbl(47).Text = "Υπερεργασία 1,20:"
            Lbl(46).Text = "Υπερωρία 1,20:"
            Lbl(45).Text = "Υπερωρία 1,40:"
            Lbl(44).Text = "Υπερωρία 1,60:"
            Lbl(43).Text = "Υπερωρία 1,80:"
            If Val(Ketos.Text) > 2021 Or (Val(Ketos.Text) = 2021 And Val(Kmonth.Text) >= 10) Then
                Lbl(9).Text = "Υπερωρία 2,20"
                Lbl(43).Text = "Υπερωρία 2,20:"
            End If
        Else
            Lbl(5).Text = "Υπερεργασία 1,25:"
            Lbl(6).Text = "Υπερωρία 1,25:"
            Lbl(7).Text = "Υπερωρία 1,50:"
            Lbl(8).Text = "Υπερωρία 1,75:"
            Lbl(9).Text = "Υπερωρία 2,00:"
            Lbl(47).Text = "Υπερεργασία 1,25:"
            Lbl(46).Text = "Υπερωρία 1,25:"
            Lbl(45).Text = "Υπερωρία 1,50:"
            Lbl(44).Text = "Υπερωρία 1,75:"
            Lbl(43).Text = "Υπερωρία 2,00:"
        End If
        ' This runs after the block above, so from 2015 onward it overrides labels 6 and 46 and
        ' makes Khours(1) editable.
        If Val(Ketos.Text) >= 2015 Then
            Lbl(6).Text = "Επιπλέον Ωρες:"
            Khours(1).ReadOnly = False
            Lbl(46).Text = "Επιπλέον Ωρες:"
        End If
    End Sub

    Private Sub Kposaxia1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KposAxia1.Enter
        Dim Index As Short = KposAxia1.GetIndex(eventSender)

        ' Selecting up to MaxLength characters selects all of the text, so typing replaces the old
        ' value.
        KposAxia1(Index).SelectionStart = 0
        KposAxia1(Index).SelectionLength = KposAxia1(Index).MaxLength

    End Sub


    Private Sub Kposaxia1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KposAxia1.Leave
        Dim Index As Short = KposAxia1.GetIndex(eventSender)

        FixNumTxt(KposAxia1(Index), 2, True)
        ' The value is compared in hundredths against column 0. Example: "12.35" becomes 1235. The
        ' lock setting, the record and the changed flag are touched only when the value differs.
        If RoundNum(KposAxia1(Index).Text * 100, 0) <> Kin.KposAxia(Index, 0) Then
            Klockrec.SelectedIndex = 1
            LoadFrmToKin()
            RecChanged(True)
        End If

    End Sub


    Private Sub Kposaxia2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KposAxia2.Enter
        Dim Index As Short = KposAxia2.GetIndex(eventSender)

        KposAxia2(Index).SelectionStart = 0
        KposAxia2(Index).SelectionLength = KposAxia2(Index).MaxLength

    End Sub


    Private Sub Kposaxia2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KposAxia2.Leave
        Dim Index As Short = KposAxia2.GetIndex(eventSender)

        FixNumTxt(KposAxia2(Index), 2, True)
        ' This works the same way as the KposAxia1 handler, but compares against column 1 of
        ' KposAxia.
        If RoundNum(KposAxia2(Index).Text * 100, 0) <> Kin.KposAxia(Index, 1) Then
            Klockrec.SelectedIndex = 1
            LoadFrmToKin()
            RecChanged(True)
        End If

    End Sub


    Private Sub ExodaBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ExodaBut.Click

        ' Copies are made into the shared Wexodo array before the modal dialog opens. Because
        ' ShowDialog blocks, the copy back reads whatever Wexodo holds after KinExoda closes.
        Wexodo(0) = Kin.Kexodo(0)
        Wexodo(1) = Kin.Kexodo(1)
        Wexodo(2) = Kin.Kexodo(2)
        Wexodo(3) = Kin.Kexodo(3)
        Wexodo(4) = Kin.Kexodo(4)
        KinExoda.ShowDialog()
        Kin.Kexodo(0) = CInt(Wexodo(0))
        Kin.Kexodo(1) = CInt(Wexodo(1))
        Kin.Kexodo(2) = CInt(Wexodo(2))
        Kin.Kexodo(3) = CInt(Wexodo(3))
        Kin.Kexodo(4) = CInt(Wexodo(4))
        ' Totals are recalculated before reloading, so the form shows sums that match the returned
        ' amounts.
        CalcKinSums(Kin)
        LoadKinToFrm()
    End Sub

    Private Sub CalcAdia20()
        Dim WrH1 As Long, WrH2 As Long, KinR20 As Kinrec
        ' Both values are reset on every call, so they stay 0 unless the conditions below hold.
        AdHmer = 0 : AdHour = 0

        If Val(Ketos.Text) = 2021 And (Kapod.SelectedIndex = 3 Or Kapod.SelectedIndex = 4 Or Kapod.SelectedIndex = 6 Or Kapod.SelectedIndex = 7) And GlComp.Cadia20 = 1 Then

            ' The previous year's company data is loaded for the calculation. LoadFrmComp at the
            ' end loads the company data again for the form's own codes.
            Lbprog.LoadDtComp(Kin.Ccode, CShort(Kin.Ketos - 1))
            KinR20 = Kin
            ' KinR20 is set to December of the previous year before CalcDays runs.
            KinR20.Ketos = CShort(KinR20.Ketos - 1) : KinR20.Kmonth = 12
            CalcDays(KinR20, WrH1, WrH2, False, True, False, True, True, True, True, False)
            If Kin.Kapod <> 3 Then
                ' Days are rounded to whole thousands. Example: 25400 becomes 25000, and with
                ' Ipenth set it becomes 30000. When Kin.Kapod is 3, the unrounded value goes to
                ' EaHmer instead.
                AdHmer = RoundNum(KinR20.Khmeres / 1000, 0) * 1000
                If KinR20.Ipenth Then AdHmer = AdHmer * 1.2
            Else
                EaHmer = KinR20.Khmeres
            End If
            If KinR20.IypalOrom = 2 Then AdHour = KinR20.Khour

            Lbprog.LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        End If

    End Sub


End Class
