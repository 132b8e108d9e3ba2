' Looks up specialty and branch descriptions and coverage packages through the shared recordset
' RstRslt, picks attachment files, loads a collective agreement with its allowances into the form,
' and computes gross pay from the checked allowances. Each lookup opens RstRslt and closes it
' before the next Open, so a lookup that leaves it open would break the ones after it. LoadSymb
' fills Lbprog.ErgKin, and ChkEpid and CalcApod then read it together with the allowance check
' boxes, so LoadSymb must run before them. The help handler routes a popup menu choice to help
' screens or link windows.
#Region "Imports"
Imports stdole
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ADODB
Imports System.Drawing.Brush
#End Region
Partial Class ErgDt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

#Region "Locals"

#End Region

#Region "Members"

    ''' <summary>
    ''' Shows the description for the branch plus specialty pair in the control chosen by Index.
    ''' Only for Index 0 does it go on to derive the coverage package and compare it with the
    ''' package of the current IKA fund.
    ''' </summary>
    Private Sub LoadKadEid(ByVal Index As Short)
        ' Returns silently when the shared recordset was never created, because every query below
        ' reuses it.
        If (IsNothing(RstRslt)) Then Return
        'Index=1 για έτερη κλάδο. Index=0 για βασική κλάδο
        Dim KadEidPKT(1) As String
        KadEidPKT(0) = "" : KadEidPKT(1) = "" 'Δημιουργία μεταβ.για τον Κωδ. Πακέτου Κάλυψης Εργαζ. & Ταμείου ΙΚΑ

        If Trim(Ekad.Text) = "" Or Trim(EkadEid(Index).Text) = "" Then EkadEidLekt(Index).Text = "" : Exit Sub
        ' Sorting Paketo descending makes the first row the one with the highest package.
        ' Fields(3) and Fields(2) are positional, so this depends on the column layout of
        ' KadEidRel, whose columns come before EidPer.
        RstRslt.Open("Select KadEidRel.*,KadEid.EidPer From KadEidRel Inner Join KadEid On KadEidRel.EidCode=KadEid.EidCode Where KadEidRel.Kadcode='" & Replace(Ekad.Text, "'", "''") & "' And KadEidRel.EidCode='" & Replace(EkadEid(Index).Text, "'", "''") & "' Order By KadEidRel.Paketo Desc", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            EkadEidLekt(Index).Text = RstRslt.Fields(3).Value
            KadEidPKT(0) = Trim(RstRslt.Fields(2).Value) 'Κωδ. Πακ.Κάλυψης Εργ. από ιστορικό Ειδκ.-Κλάδου
        Else
            EkadEidLekt(Index).Text = ""
        End If
        RstRslt.Close()
        If Index = 1 Then Exit Sub
        'Αν η ειδικότητα είναι μεταλλωρύχοι πρέπει να προσδιορισθεί το πακέτο κάλυψης από την ειδικότητα
        If KadEidPKT(0) <> "" Then
            If Trim(EeidAsf.Text) <> "" Then
                ' IkaSpec maps the branch package (Opaket) to another package (Npaket) for the
                ' insurance specialty. With no matching row the package from KadEidRel is kept.
                RstRslt.Open("Select Npaket From IkaSpec Where Eidasf='" & Replace(EeidAsf.Text, "'", "''") & "' And Opaket='" & Replace(KadEidPKT(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then KadEidPKT(0) = Trim(RstRslt.Fields(0).Value)
                RstRslt.Close()
            End If
            'Έλεγχος αν ταιριάζει με αυτό του ταμείου
            If Trim(TamCods(0)) <> "" Then
                RstRslt.Open("Select Tpaket From Tam Where Tcode='" & Replace(TamCods(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then KadEidPKT(1) = Trim(RstRslt.Fields(0).Value)
                RstRslt.Close()
            End If
            ' This also runs when the fund has no package, because KadEidPKT(1) is then still "".
            If KadEidPKT(0) <> KadEidPKT(1) Then
                RstRslt.Open("Select Tcode,Tper From Tam Where Tpaket='" & Replace(KadEidPKT(0), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    Dim KadEidTam As Boolean = False
                    ' The question is asked only when the fund already has a package, so a fund
                    ' with no package is never replaced. DefaultButton2 makes "No" the default.
                    If KadEidPKT(1) <> "" Then KadEidTam = MsgBox("Το υπάρχον ταμείο ΙΚΑ έχει άλλο ΠΑΚΕΤΟ κάλυψης." & vbCrLf & "Να αλλάξει το ταμείο;", MsgBoxStyle.Information Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes
                    If KadEidTam Then
                        'Αλλαγή Ταμείου χωρίς να γίνει έλεγχος επικάλυψης αν δεν επαρκούν ημέρες.(Σε αντίθετη περίπτωση υπάρχει αδυναμία κλεισίματος της σελίδας με το πλήκτρο ΕΞΟΔΟΣ)
                        TamCods(0) = RstRslt.Fields(0).Value
                        ' TamCods(0) always changes, but the visible fund fields are only
                        ' refreshed when IndexNo is 0.
                        If IndexNo = 0 Then EtamCod(0).Text = RstRslt.Fields(0).Value : EtamLekt(0).Text = RstRslt.Fields(1).Value
                    End If
                Else
                    ' The missing package warning is skipped when KeyPr is F3.
                    If KeyPr <> System.Windows.Forms.Keys.F3 Then MsgBox("Το πακέτο κάλύψης δεν υπάρχει. (" & KadEidPKT(0) & ")", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
                End If
                RstRslt.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same description lookup as LoadKadEid for the TeKad fields, without any package or fund
    ''' handling.
    ''' </summary>
    Private Sub LoadTekaKadEid()
        If (IsNothing(RstRslt)) Then Return
        If Trim(TeKad.Text) = "" Or Trim(TeKadEid.Text) = "" Then TeKadEidLekt.Text = "" : Exit Sub
        RstRslt.Open("Select KadEidRel.*,KadEid.EidPer From KadEidRel Inner Join KadEid On KadEidRel.EidCode=KadEid.EidCode Where KadEidRel.Kadcode='" & Replace(TeKad.Text, "'", "''") & "' And KadEidRel.EidCode='" & Replace(TeKadEid.Text, "'", "''") & "' Order By KadEidRel.Paketo Desc", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then TeKadEidLekt.Text = RstRslt.Fields(3).Value Else TeKadEidLekt.Text = ""
        RstRslt.Close()
    End Sub
    ''' <summary>
    ''' Index selects the target text box. Index 29 gets the image filter and every other index gets
    ''' the document filter.
    ''' </summary>
    Private Sub LoadFile(ByRef Index As Short)
        On Error GoTo DiaErr1
        ComDlgOpen.FileName = ""
        If Index = 29 Then ComDlgOpen.Filter = "Εικόνες (Bmp, Jpg, Ico)|*.bmp;*.jpg;*.ico" Else ComDlgOpen.Filter = "Κείμενα (Txt, Rtf, Pdf, Doc, Xls)|*.txt;*.rtf;*.pdf;*.doc;*.xls;*.docx;*.xlsx"
        ComDlgOpen.FilterIndex = 1
        If ComDlgOpen.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' The check uses the full path the dialog returns: a 26 character path is rejected with
        ' message 15 and stored nowhere, while "C:\cv.pdf" (9 characters) passes.
        If Len(ComDlgOpen.FileName) > 25 Then ErrMess(15, "", "", 0) : Exit Sub
        ' Indexes other than 16, 17, 29 and 31 open the dialog but store nothing.
        Select Case Index
            Case 16 : Efile1.Text = ComDlgOpen.FileName
            Case 17 : Efile2.Text = ComDlgOpen.FileName
            Case 29 : Efoto.Text = ComDlgOpen.FileName
            Case 31 : Evitae.Text = ComDlgOpen.FileName
        End Select
        Exit Sub
DiaErr1:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Resets ErgKin, fills its inputs from the form and the period date Sdate, runs the loaders,
    ''' and copies the agreement and its allowances back into the controls.
    ''' </summary>
    Private Sub LoadSymb()
        Dim I As Short
        Lbprog.ErgKin.Initialize()
        ' Clears only when both fields are empty; with just one filled, nothing is loaded or
        ' cleared.
        If Trim(Escode.Text) = "" And Trim(Espin.Text) = "" Then ClrSymb() : Exit Sub
        If Trim(Escode.Text) <> "" And Trim(Espin.Text) <> "" Then
            ' Oscode remembers the code already warned about, so message 74 appears once per
            ' change to 0186, 0187 or 0190 and not on every reload.
            If Oscode <> Escode.Text And (Escode.Text = "0186" Or Escode.Text = "0187" Or Escode.Text = "0190") Then
                ErrMess(74, "", "", 0) : Oscode = Escode.Text : EsumDays.Enabled = True
            End If
            Lbprog.ErgKin.IypalOrom = EypalOrom.SelectedIndex
            Lbprog.ErgKin.Ccode = Ccode.Text : Lbprog.ErgKin.Ecode = Ecode.Text
            Lbprog.ErgKin.Ketos = Year(Sdate) : Lbprog.ErgKin.Kmonth = Month(Sdate)
            Lbprog.ErgKin.Kscode = Escode.Text : Lbprog.ErgKin.Kspin = Espin.Text
            Lbprog.ErgKin.Ksetos = Year(Sdate) : Lbprog.ErgKin.Ksmon = Month(Sdate)
            ' Turns "dd/mm/yyyy" into "ddmmyyyy" by taking characters 1-2, 4-5 and 7-10, e.g.
            ' "05/03/2015" becomes "05032015".
            Lbprog.ErgKin.IsymbStart = Mid(EsymbStart.Text, 1, 2) & Mid(EsymbStart.Text, 4, 2) & Mid(EsymbStart.Text, 7, 4)
            Lbprog.ErgKin.IgenProyp = Val(EgenProyp.Text) : Lbprog.ErgKin.IapolProyp = Val(EapolProyp.Text)
            Lbprog.ErgKin.IkladProyp = Val(EkladProyp.Text)
            LoadOneDates(Lbprog.ErgKin.Ccode, Lbprog.ErgKin.Ecode, Lbprog.ErgKin.Ketos, Lbprog.ErgKin.Kmonth, Pros, Apol, Proidop)
            ' The manually entered days are added to the days SumDays counts. The total is shown
            ' in Lbl(103) and is what ChkEpid divides by 300.
            Lbprog.ErgKin.IsumDays = Val(EsumDays.Text) + SumDays(Lbprog.ErgKin.Ccode, Lbprog.ErgKin.Ecode, Pros, Lbprog.ErgKin.IsymbStart, Lbprog.ErgKin.Ketos, Lbprog.ErgKin.Kmonth, True, False, False, Val(EorMhn.Text), Val(EorEtos.Text), True)
            Lbl(103).Text = Lbprog.ErgKin.IsumDays
            Lbprog.ErgKin.Imk(0) = Val(Emk.Text)
            LoadKinErgApod(Lbprog.ErgKin)
            LoadKinSymb(Lbprog.ErgKin, False, False, True, False)
            ' The loaders may rewrite or blank the code and spin; a blank result clears the page.
            Escode.Text = Lbprog.ErgKin.Kscode
            Espin.Text = Lbprog.ErgKin.Kspin
            If Trim(Escode.Text) = "" And Trim(Espin.Text) = "" Then ClrSymb() : Exit Sub
            EsymbLekt.Text = Lbprog.ErgKin.KsymbLekt
            ' Allowance 0 is always checked, and the loop keeps its boxes disabled (I <> 0) so it
            ' cannot be unchecked.
            EsEpid(0).CheckState = System.Windows.Forms.CheckState.Checked
            EsYpol(0).CheckState = System.Windows.Forms.CheckState.Checked
            For I = 0 To 28
                EsymbEpiLekt(I).Text = Lbprog.ErgKin.KsymbEpiLekt(I)
                ' Kstype is offset by one: character I+1 holds the type of allowance I. Type "Μ"
                ' boxes can be changed only when MasterCode is set.
                EsEpid(I).Enabled = Trim(EsymbEpiLekt(I).Text) <> "" And I <> 0 And (Mid(Lbprog.ErgKin.Kstype, I + 1, 1) <> "Μ" Or MasterCode)
                EsYpol(I).Enabled = Trim(EsymbEpiLekt(I).Text) <> "" And I <> 0
            Next I
            ChkEpid()
            'Απενεργοποίηση επιλογών για μηνιαίους Ελεπ-Ελλεπ έως το 2011
            If (Escode.Text = "0168" Or Escode.Text = "0170") And Lbprog.ErgKin.Ksetos < 2012 And Not MasterCode Then
                For I = 0 To 28
                    EsEpid(I).Enabled = False : EsYpol(I).Enabled = False
                Next I
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clearing Oscode means the next entry of 0186, 0187 or 0190 warns again.
    ''' </summary>
    Private Sub ClrSymb()
        Escode.Text = "" : Espin.Text = "" : Oscode = ""    'Προσωρινός Κωδικός Ειδικότητας
        EsymbLekt.Text = ""
        For I = 0 To 29
            EsymbEpiLekt(I).Text = "" : EsEpid(I).CheckState = System.Windows.Forms.CheckState.Unchecked : EsYpol(I).CheckState = System.Windows.Forms.CheckState.Unchecked
            EsEpid(I).Enabled = False : EsYpol(I).Enabled = False
        Next I
    End Sub
    ''' <summary>
    ''' For type "Μ" allowances whose Epids digit is 1 or less, it first unchecks them all. It then
    ''' scans from the highest index down and checks only the first one whose required count fits
    ''' the accumulated days and whose marker fits EoikoKat. Exit For stops the scan there.
    ''' </summary>
    Private Sub ChkEpid()
        Dim I, J, K As Short, Officer As String
        For I = 1 To 28
            If Mid(Lbprog.ErgKin.Kstype, I, 1) = "Μ" And Mid(Epids, I, 1) <= 1 Then EsEpid(I - 1).CheckState = System.Windows.Forms.CheckState.Unchecked
        Next I
        For I = 28 To 1 Step -1
            If Mid(Lbprog.ErgKin.Kstype, I, 1) = "Μ" Then
                If Mid(Epids, I, 1) <= 1 Then
                    K = 0 : Officer = ""
                    For J = 1 To 13
                        ' K joins every digit in the first 13 characters of the description, e.g.
                        ' "Τριετία 3" gives 3, but "1 και 2" gives 12.
                        If Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1) >= "0" And Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1) <= "9" Then K = K * 10 + Val(Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1))
                        If Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1) = "@" Or Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1) = "*" Then Officer = Mid(Lbprog.ErgKin.KsymbEpiLekt(I - 1), J, 1)
                    Next J
                    ' With IsumDays 950, 950/300 is about 3.17, so K = 3 passes and K = 4 does
                    ' not.
                    If K <= Lbprog.ErgKin.IsumDays / 300 Then
                        ' With no marker any status qualifies; "@" needs EoikoKat index 1 and "*"
                        ' needs index 0.
                        If Officer = "" Or (Officer = "@" And EoikoKat.SelectedIndex = 1) Or (Officer = "*" And EoikoKat.SelectedIndex = 0) Then EsEpid(I - 1).CheckState = System.Windows.Forms.CheckState.Checked : Exit For
                    End If
                End If
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Amounts are in hundredths, as the final division by 100 shows. The base is IergApod, raised
    ''' to allowance 0 when that box is checked and its amount is larger. RoundDifAss keeps that
    ''' base for the proportional allowances.
    ''' </summary>
    Private Sub CalcApod(ByVal CheckOr As Boolean)
        Dim I As Byte, ApodSum, ApodY, RoundDifAss As Integer
        Lbl(101).Text = ""
        If Trim(Escode.Text) = "" Or Trim(Espin.Text) = "" Then Exit Sub
        ApodSum = Lbprog.ErgKin.IergApod
        If EsEpid(0).CheckState = System.Windows.Forms.CheckState.Checked Then
            If Lbprog.ErgKin.Ksepidomata(0) > ApodSum Then ApodSum = Lbprog.ErgKin.Ksepidomata(0)
        End If
        RoundDifAss = ApodSum
        '-----Υπολογισμός Μικτών Αποδοχών(εξόδου)-----
        For I = 1 To 28
            If EsEpid(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                Select Case Mid(Lbprog.ErgKin.Kstype, I + 1, 1)
                    Case "Α", "Δ", "Σ", "Τ" : ApodSum = ApodSum + Lbprog.ErgKin.Ksepidomata(I)
                    Case "Μ", "Π", "Ρ"
                        If EsYpol(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                            ApodSum = ApodSum + Lbprog.ErgKin.Ksepidomata(I)
                        Else
                            ' Scales the allowance by the base ratio: an allowance of 5000 on an
                            ' agreement base of 100000, with RoundDifAss 120000, adds 6000.
                            ApodSum = ApodSum + RoundNum(Lbprog.ErgKin.Ksepidomata(I) / Lbprog.ErgKin.Ksepidomata(0) * RoundDifAss, 0)
                        End If
                    Case "Ξ"
                        If EsYpol(I).CheckState = System.Windows.Forms.CheckState.Checked Then
                            ApodSum = ApodSum - Lbprog.ErgKin.Ksepidomata(I)
                        Else
                            ' Type "Ξ" is subtracted, fixed or scaled the same way as the
                            ' additions.
                            ApodSum = ApodSum - RoundNum(Lbprog.ErgKin.Ksepidomata(I) / Lbprog.ErgKin.Ksepidomata(0) * RoundDifAss, 0)
                        End If
                End Select
            End If
        Next I
        ' ApodY freezes the total before the percentage allowances, so they do not compound on
        ' each other.
        ApodY = ApodSum
        If Trim(Lbprog.ErgKin.Kscode) <> "" And Trim(Lbprog.ErgKin.Kspin) <> "" Then
            For I = 1 To 28
                If EsEpid(I).CheckState = System.Windows.Forms.CheckState.Checked And Mid(Lbprog.ErgKin.Kstype, I + 1, 1) = "Υ" Then
                    ' Type "Υ" values are in hundredths of a percent: 1000 means 10%, so ApodY
                    ' 100000 adds 10000.
                    ApodSum = ApodSum + RoundNum(ApodY * (Lbprog.ErgKin.Ksepidomata(I) / 10000), 0)
                End If
            Next I
        End If
        If Efull.SelectedIndex = 0 And EypalOrom.SelectedIndex = 1 And Eweek.SelectedIndex <> 0 Then
            ' Scales by working days over 5, e.g. Eweek index 3 gives 3/5 of the sum.
            ApodSum = RoundNum(ApodSum * Eweek.SelectedIndex / 5, 0)
        End If
        If EypalOrom.SelectedIndex = 2 And Lbprog.ErgKin.IergHours <> 0 Then
            ' Rescales by 1000/IergHours; with CheckOr, a result below 428 raises message 146.
            ApodSum = RoundNum(ApodSum * (1000 / Lbprog.ErgKin.IergHours), 0)
            If CheckOr Then If ApodSum < 428 Then ErrMess(146, "", "", 0)
        End If
        ' The label shows the amount before the CheckOr rescaling below, so that rescaling only
        ' feeds the warning.
        Lbl(101).Text = Format(ApodSum / 100, "###,##0.00")
        If CheckOr Then
            If EypalOrom.SelectedIndex <= 1 And Lbprog.ErgKin.IergHours <> 0 Then
                If Efull.SelectedIndex = 0 Then
                    If Eweek.SelectedIndex <> 0 Then ApodSum = RoundNum(ApodSum * (1000 / (Lbprog.ErgKin.IergHours * Eweek.SelectedIndex / 5)), 0)
                Else
                    ApodSum = RoundNum(ApodSum * (1000 / Lbprog.ErgKin.IergHours), 0)
                End If
                ' And binds tighter than Or, so this warns below 428 for EypalOrom 1 and below 478
                ' for EypalOrom 0.
                If ApodSum < 428 And EypalOrom.SelectedIndex = 1 Or ApodSum < 478 And EypalOrom.SelectedIndex = 0 Then ErrMess(146, "", "", 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Choice 6 exits. Choices 2 to 4 open an InterLinks window with link codes 6 to 8, and choice
    ''' 5 sets InterVideo and shows help. InterReport runs for every choice above 1.
    ''' </summary>
    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        Dim VehLink As New InterLinks
        PopStr = "OnLine Βοήθεια|Εργατικά (Internet)|Ασφαλιστικά (Internet)|Συχνές Ερωτήσεις (Internet)|Εκπαιδευτικά Βίντεο (Internet)|Εξοδος|" : LbPopUp.ShowDialog()
        If PopSelected = 6 Then Exit Sub
        Select Case PopSelected
            Case 1 : LoadHelp()
            Case 2 : InterLink = 6 : VehLink.MdiParent = Main : VehLink.Show()
            Case 3 : InterLink = 7 : VehLink.MdiParent = Main : VehLink.Show()
            Case 4 : InterLink = 8 : VehLink.MdiParent = Main : VehLink.Show()
            Case 5 : InterLink = 9 : InterVideo = True : LoadHelp()
        End Select
        If PopSelected > 1 Then InterReport()
    End Sub
    Private Sub LoadHelp()
        ' The help file depends on the current tab, e.g. tab 2 gives "ErgDt2". MasterCode opens
        ' the editor instead of the viewer.
        HlpFlName = "ErgDt" & ErgTab.SelectedIndex : HlpScrName = "Διαχείριση Εργαζομένων"
        If MasterCode Then HelpEdit.MdiParent = Main : HelpEdit.Show() Else HelpShow.MdiParent = Main : HelpShow.Show()
    End Sub

#End Region

End Class
