' Drives the lookup round trip of a payroll record form whose comments describe employees,
' contracts, schedules and insurance classes. A Find button focuses its target field and passes F3
' to KinDt_KeyDown. When the form is reactivated with KeyPr at F3, the Activated handler reads the
' chosen value from a fixed slot of the shared Gcode array for the focused field. It then moves
' form data into Kin, reloads or recalculates, and shows Kin again. Load hooks every control's
' Click so clicks reactivate the form, and Exit clears the shared period state.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Compatibility = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class KinDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Working record handed to the Load* and CalcMis routines; lookup cases copy form values into
    ''' it with LoadFrmToKin before those calls and redisplay it with LoadKinToFrm afterwards.
    ''' </summary>
    Dim Kin As Kinrec

    ''' <summary>
    ''' Activated dispatches lookups only when this equals Keys.F3; at zero it resets to the first
    ''' tab and focuses Ecode.
    ''' </summary>
    Dim KeyPr As Short
    Dim FldCnt As Short
    Dim KeysEnable, ShowMess, ErgView, DatChng As Boolean
    Dim DoraApol, AnadrXeir, ErgKlash As Boolean
    ''' <summary>
    ''' Set by the YpoEpil lookup from characters 11-14 of Gcode(5), or emptied when that slot is
    ''' blank, just before LoadResSet.
    ''' </summary>
    Dim YpoSel As String
    Dim Kcovid As ComboBox()

    Public WithEvents Ikad As System.Windows.Forms.TextBox
    Public WithEvents IkadEid As System.Windows.Forms.TextBox
    Public WithEvents ReLoadBut As System.Windows.Forms.Button
    Public WithEvents KinTabTabPage7 As System.Windows.Forms.TabPage
    Public WithEvents KinTab As System.Windows.Forms.TabControl

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click

        ' Characters 5-6 of the sender's name give the case, so "Find12" yields 12 and "Find3"
        ' yields 3.
        Dim index As Short = CShort(Mid(eventSender.name, 5, 2))
        Select Case index
            Case 0 ' έτος-μήνας
                ' A disabled target returns before the F3 call below, so no lookup starts for it.
                If Ketos.Enabled Then Ketos.Focus() Else Return
            Case 1 'κωδικός εταιρείας 
                If Ccode.Enabled Then Ccode.Focus() Else Return
            Case 2 ' κωδικός προσωπικού 
                If Ecode.Enabled Then Ecode.Focus() Else Return
            Case 3 To 7 ' κωδικοί επιπλέον εργαζομένων για υπολογισμό μισθοδοσίας
                ' Indexes 3 to 7 map onto KepidCod(0) to KepidCod(4).
                If KepidCod(index - 3).Enabled Then KepidCod(index - 3).Focus() Else Return
            Case 8 ' συμβάσεις -δικαιώματα
                If Kscode.Enabled Then Kscode.Focus() Else Return
            Case 9 ' ωράριο
                If Kypo.Enabled Then Kypo.Focus() Else Return
            Case 10 ' ωράριο
                If Iorario.Enabled Then Iorario.Focus() Else Return
            Case 11 ' καθεστώς δημόσιου ή ιδιωτικού 
                If Ikad.Enabled Then Ikad.Focus() Else Return
            Case 12 ' ειδικό καθεστώς 
                If IkadEid.Enabled Then IkadEid.Focus() Else Return
            Case 13 ' ειδικό καθεστώς 
                If IasfKlash.Enabled Then IasfKlash.Focus() Else Return
            Case Else
                Return
        End Select
        ' Sends F3 for whichever control now has focus; Activated later chooses its case from that
        ' control's name.
        KinDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub KinDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Return

        If ErgView Then
            ' Rebuilds the layout once when Ergasia(16) is 1; clearing ErgView stops it repeating
            ' on later activations.
            If Ergasia(16) = 1 Then ReLoadBut_Click(ReLoadBut, New System.EventArgs()) 'διαστασεισ απλωτηρα
            ErgView = False
        End If

        ' This block runs only when KeyPr is Keys.F3, the key
        ' Find_Click sends after focusing its target box.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' Only the first eight characters are compared, so "KepidCod3" matches "KepidCod" and
            ' "IasfKlash" matches "IasfKlas".
            Select Case VB.Left(Me.ActiveControl.Name, 8)
                Case "Ketos", "Kmonth" ' έτος-μήνας
                    If Gcode(16) <> "" Then
                        ' Gcode(16) is read by position: characters 21-24 are the year, 25-26 the
                        ' month and 27 the Kapod index; parameters for that year load before
                        ' LoadResSet.
                        Ketos.Text = Mid(Gcode(16), 21, 4) : Kmonth.Text = Mid(Gcode(16), 25, 2) : Kapod.SelectedIndex = Val(Mid(Gcode(16), 27, 1))
                        Lbprog.LoadParam(Val(Ketos.Text))
                        LoadResSet()
                    End If
                Case "Ccode"   'κωδικός εταιρείας 
                    If Trim(Gcode(0)) <> "" Then Ccode.Text = Trim(Gcode(0)) : Ccode_Leave(Ccode, New System.EventArgs())
                    Ecode.Focus()
                Case "Ecode"   'κωδικός προσωπικού 
                    If Trim(Gcode(11)) <> "" Then
                        ' Gcode(11) holds the company in characters 1-10 and the employee in
                        ' 11-20; a different company is switched and loaded before the employee
                        ' code is set.
                        If Trim(Mid(Gcode(11), 1, 10)) <> Trim(Ccode.Text) Then Ccode.Text = Trim(Mid(Gcode(11), 1, 10)) : LoadFrmComp(Me, Ccode.Text, Cepon.Text)
                        Ecode.Text = Trim(Mid(Gcode(11), 11, 10))
                    End If
                    ' Runs even when Gcode(11) is blank, so the current Ecode is still validated.
                    Ecode_Leave(Ecode, New System.EventArgs())
                    If Khmeres.Enabled Then Khmeres.Focus()
                Case "KepidCod"    ' κωδικοί επιπλέον εργαζομένων για υπολογισμό μισθοδοσίας
                    ' The digit after the eight-character prefix is the slot, so "KepidCod2" gives
                    ' 2.
                    Dim Indx As Byte = VB.Mid(Me.ActiveControl.Name, 9, 1)
                    If Trim(Gcode(3)) <> "" Then
                        KepidCod(Indx).Text = Trim(Gcode(3)) : LoadFrmToKin()
                        LoadKinEpi(Kin, Indx)
                        CalcMis(Kin, 1)
                        LoadKinToFrm()
                        ' Focus walks to the next code box and, after slot 4, to Kprokat(0).
                        If Indx < 4 Then KepidCod(Indx + 1).Focus() Else Kprokat(0).Focus()
                    End If
                Case "Kscode" 'συμβάσεις -δικαιώματα
                    If Trim(Gcode(8)) <> "" Then
                        ' Gcode(8) holds a four-character code followed by a two-character part.
                        Kscode.Text = Mid(Gcode(8), 1, 4) : Kspin.Text = Mid(Gcode(8), 5, 2)
                        LoadFrmToKin() : LoadKinSymb(Kin, True)
                    End If
                    Ksetos.Focus()
                Case "Kypo" ' ωράριο
                    ' A schedule from another company leaves the Sub at once, skipping the
                    ' LoadKinToFrm refresh and the KeyPr check below.
                    If Trim(Mid(Gcode(5), 1, 10)) <> Trim(Ccode.Text) Then Exit Sub
                    If Trim(Gcode(5)) <> "" Then Kypo.Text = Trim(Mid(Gcode(5), 11, 4)) : LoadFrmToKin() : LoadKinYpo(Kin)
                    If IasfKlash.Enabled Then IasfKlash.Focus() Else Itekna.Focus()
                Case "YpoEpil"
                    If Trim(Gcode(5)) <> "" Then YpoSel = Trim(Mid(Gcode(5), 11, 4)) Else YpoSel = ""
                    LoadResSet()
                Case "Iorario" ' ωράριο
                    If Trim(Gcode(4)) <> "" Then
                        Iorario.Text = Trim(Gcode(4))
                        LoadFrmToKin()
                        Dim i As Byte
                        ' All 31 day entries are zeroed before the new schedule is applied, so
                        ' days it does not set keep nothing from the old one.
                        For i = 0 To 30
                            Kin.Khmerol(i) = 0
                        Next i
                        LoadKinOrario(Kin)
                        InitMisth(Kin, RstRslt, True)
                        CalcMis(Kin, 1)
                    End If
                    If KdtAsth(0).Enabled Then KdtAsth(0).Focus()
                Case "Ikad" ' καθεστώς δημόσιου ή ιδιωτικού τομέα
                    If Trim(Gcode(6)) <> "" Then Ikad.Text = Trim(Gcode(6)) : LoadFrmToKin()
                    IkadEid.Focus()
                Case "IkadEid" ' ειδικό καθεστώς 
                    If Trim(Gcode(7)) <> "" Then IkadEid.Text = Trim(Gcode(7)) : LoadFrmToKin() : LoadKinKadEid(Kin)
                    IypalOrom.Focus()
                Case "IasfKlas" ' ειδικό καθεστώς
                    ' With ScrSel at 0 the class fields stay as typed; values not listed below
                    ' also keep the current IasfKlash but still reload Iklash.
                    If ScrSel <> 0 Then
                        Select Case ScrSel
                            Case 1, 2 ' πιλότοι
                                IasfKlash.Text = "14"
                            Case 3, 4, 14, 15 ' ανώτερο προσωπικό
                                IasfKlash.Text = "12"
                            Case 23, 29, 38
                                IasfKlash.Text = "8"
                            Case 22 ' ρυθμιστική αρχή αποδεσμευμένος
                                IasfKlash.Text = "9"
                            Case 8, 9 ' πυ μόνιμο-μετάταξη μόνιμο
                                IasfKlash.Text = "15"
                            Case 10, 11 ' πυ δόκιμο-αποσπ-ο μετατ-ος
                                IasfKlash.Text = "13"
                            Case 7, 12, 13, 16, 26 ' πυ υπόλ-κοινωνικό λειτ-μετατ-αποσπ.
                                IasfKlash.Text = "11"
                            Case 5, 6, 19, 20, 21, 27 ' πυ αόρ-ενισχ-ισοβιτές-αποσπ-μετατ-δημοτικοί
                                IasfKlash.Text = "10"
                            Case 17, 18 ' νομικά
                                IasfKlash.Text = "19"
                            Case 24, 25, 28, 30, 31, 32, 33, 34, 35, 36, 37, 39, 40, 41, 42, 43, 44 ' ευέλικτες μορφές απασχ. -ημερήσιο 8ώρο
                                IasfKlash.Text = "7"
                        End Select
                        ' The rate row is 0 before month Klashmon, or always when Klashmon is 0,
                        ' and row 1 otherwise; with Klashmon 7, month 3 uses row 0 and month 9 row
                        ' 1, each divided by 100.
                        If Val(Kmonth.Text) < GlParam.Klashmon Or GlParam.Klashmon = 0 Then Iklash.Text = GlParam.Klash(0, Val(IasfKlash.Text)) / 100 Else Iklash.Text = GlParam.Klash(1, Val(IasfKlash.Text)) / 100
                    End If
                    LoadFrmToKin() : CalcMis(Kin, 1)
                    Ichild.Focus()

            End Select
            ' Shows the recalculated Kin after every case except the early exit in the Kypo case.
            LoadKinToFrm()
        End If

        ' Both the tab reset and the Ecode focus fall under the KeyPr test because they share one
        ' line.
        If KeyPr = 0 Then KinTab.SelectedIndex = 0 : If Ecode.Enabled Then Ecode.Focus()

    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on Find-named controls and on buttons do not reactivate the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub KinDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Gathers every control in tab order, nested ones included, by chaining GetNextControl
        ' from the form.
        Dim total As New List(Of Control)
        Dim ctl As Control = Me.GetNextControl(Me, True)

        total.Add(ctl)

        While Not ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then total.Add(ctl)
        End While

        For Each c As Control In total
            AddHandler c.Click, AddressOf ForAll_Click
        Next

        Dim k As Byte

        Kin.Initialize()
        Kcovid = New ComboBox() {Kcovid0, Kcovid1, Kcovid2}
        ' KeyPr starts at 0 so the first activation selects tab 0 and focuses Ecode.
        KeyPr = 0 : KeysEnable = True : CompSel = False : ErgView = False : DatChng = False : AnadrXeir = False : YpoSel = ""
        Me.Left = 0 : Me.Top = 0
        ShowMess = True : DoraApol = False

        FixColors(Me)

        ' Without MasterCode, tab page 7 is removed and the 12 pairs of KposAxia boxes are
        ' disabled.
        If Not MasterCode Then KinTab.TabPages(7).Visible = False : KinTab.TabPages.Remove(KinTabTabPage7) : For k = 0 To 11 : KposAxia1(k).Enabled = False : KposAxia2(k).Enabled = False : Next

        Kapodoxes.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        Kforol.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        Kkrathseis.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
        Kplhroteo.BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)

        CountCtrls(Me, FldCnt)
        ' The company boxes stay editable only while Scomp is empty.
        Ccode.Enabled = (Scomp = "")
        Cepon.Enabled = Ccode.Enabled

        ' The period defaults to Sdate and is replaced below when Gcode(16) holds a stored period.
        Kin.Ketos = CStr(VB.Year(Sdate))                          ' έτος - μήνας
        Ketos.Text = Kin.Ketos
        Kin.Kmonth = CStr(VB.Month(Sdate))
        Kmonth.Text = Kin.Kmonth
        FixYperLbls()
        Kin.Kapod = 0 : Kapod.SelectedIndex = 0
        ClrAll()
        If Gcode(16) <> "" Then Ketos.Text = Mid(Gcode(16), 21, 4) : Kmonth.Text = Mid(Gcode(16), 25, 2) : Kapod.SelectedIndex = Val(Mid(Gcode(16), 27, 1)) : Lbprog.LoadParam(Val(Ketos.Text))
        LoadResSet()

    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' Clearing Gcode(16) and Ergasia(16) makes the next opening start from Sdate without the
        ' layout reload.
        Gcode(16) = "" : Ergasia(16) = 0 : Me.Close()
    End Sub

End Class
