' Prints a yearly earnings analysis grouped by company and employee, with one column per month,
' three extra columns and a total. The user enters a company code range and mask, a Ycode range
' and mask (enabled only when the range is one company), a year and two option lists. F10 or a
' toolbar button runs PrtData, which copies the inputs and calls PrtAnal. PrtAnal walks the
' form-level recordset, accumulates amounts per employee and passes each finished group to PrtErg
' and PrtSums, which build fixed-width lines for the print form. Keypr keeps the last key so
' Activated can take a code picked in a search form opened with F3.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class PrtYearAnal
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Opened by PrtAnal and read by PrtErg too, which moves it back and forth around the current
	''' row.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' Keypr holds the last key code from KeyDown: 0 after a handled key or a print, F3 while a
	''' search form is open, -1 once the pick is taken.
	''' </summary>
	Dim Keypr, FldCnt As Short
	Dim KeysEnable As Boolean
	''' <summary>
	''' Copies of the from, to and mask entries for Ycode (Y) and Ccode (C), filled by PrtData just
	''' before PrtAnal builds its query.
	''' </summary>
	Dim Y(2), C(2) As String

	''' <summary>
	''' Index 2 is the wildcard mask, so entering it selects the whole mask for overtyping.
	''' </summary>
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		If Index = 2 Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub

	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Index As Short = Ycode.GetIndex(eventSender)
		If Index = 2 Then
			Ycode(2).SelectionStart = 0
			Ycode(2).SelectionLength = Ycode(2).MaxLength
		End If
	End Sub

	''' <summary>
	''' Indexes 0 and 1 are the from and to company codes, and are checked against the Company
	''' table. Index 2 is the mask, padded with "*" to 10 characters, so "AB" becomes "AB********".
	''' FixAll runs after every case, including an empty code, because it depends on both range
	''' ends.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Rstr As New ADODB.Recordset
		Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Select
                End If

                Rstr.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If Rstr.RecordCount > 0 Then
                    Cepon(Index).Text = Rstr.Fields(0).Value
                Else
                    ' An unknown code is wiped rather than kept, so the range ends only ever hold
                    ' codes found in Company.
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If
                Rstr.Close()

            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        FixAll()
        Rstr = Nothing
    End Sub

    ''' <summary>
    ''' Same pattern as Ccode_Leave, but the lookup in Ypo is keyed by the company at the same
    ''' index; FixAll only enables these fields when both company ends are equal. Unlike
    ''' Ccode_Leave, an empty code returns before FixAll runs. The mask is padded to 4 characters,
    ''' so "7" becomes "7***".
    ''' </summary>
    Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
        Dim Rstr As New ADODB.Recordset
        Dim Index As Short = Ycode.GetIndex(eventSender)
        Select Case Index
            Case 0, 1
                If Trim(Ycode(Index).Text) = "" Then
                    Yaddr(Index).Text = ""
                    Exit Sub
                End If

                Rstr.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If Rstr.RecordCount > 0 Then
                    Yaddr(Index).Text = Rstr.Fields(0).Value
                Else
                    Ycode(Index).Text = ""
                    Yaddr(Index).Text = ""
                End If
                Rstr.Close()

            Case 2
                Ycode(2).Text = Trim(Ycode(2).Text)
                Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
        End Select
        FixAll()
        Rstr = Nothing
    End Sub

    Private Sub PrtYearAnal_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Sets back the shared flag that Load sets to False.
        CompSel = True
        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The button index is the single character at position 5 of the control name. Buttons 0
        ' and 1 serve the two company codes, and 2 and 3 serve Ycode 0 and 1.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))

        If Index <= 1 Then
            Ccode(Index).Focus()
            ' Focus is moved first because the F3 branch of KeyDown picks the search form from the
            ' name of the active control.
            PrtYearAnal_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If

        If Index = 2 Or Index = 3 Then
            Ycode(Index - 2).Focus()
            PrtYearAnal_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
        End If
    End Sub

    Private Sub PrtYearAnal_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' This runs when the form is reactivated after a search form was
        ' opened.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            ' The active control is still the field that had focus when F3 was pressed, so its
            ' name tells which kind of code was picked.
            Select Case Strings.Left(ActiveControl.Name, 5)
                Case "Ccode"
                    Index = Ccode.GetIndex(ActiveControl)
                    ' Gcode(0) carries the picked company code; a blank value means nothing was
                    ' picked, and focus still moves on.
                    If Trim(Gcode(0)) <> "" Then
                        Ccode(Index).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        Ccode(1).Focus()
                    Else
                        Ccode(2).Focus()
                    End If

                Case "Ycode"
                    Index = Ycode.GetIndex(ActiveControl)
                    ' Gcode(5) holds a company code in its first 10 characters and the Ycode in
                    ' characters 11 to 14; the pick is used only when that company matches the
                    ' range start.
                    If Trim(Strings.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
                        Ycode(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Ycode_Leave(Ycode(Index), New System.EventArgs())
                        If Index = 0 Then
                            Ycode(1).Focus()
                        Else
                            Ycode(2).Focus()
                        End If
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If

        ' Keypr is 0 after Load and after printing, so the cursor returns to the first company
        ' field.
        If Keypr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Ctrl As System.Windows.Forms.Control

        Ctrl = sender

        ' Clicks on any control other than a Find control or a button bring this form to the
        ' front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub PrtYearAnal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ctrlList As List(Of Control)

        ctrlList = New List(Of Control)()
        ' GetNextControl walks the tab order, taking in child controls, so every control gets the
        ' click handler below.
        Dim c As Control = GetNextControl(Me, True)
        ctrlList.Add(c)
        Do While c IsNot Nothing
            c = GetNextControl(c, True)
            If c IsNot Nothing Then ctrlList.Add(c)
        Loop

        For Each a As Control In ctrlList
            AddHandler a.Click, AddressOf ForAll_Click
        Next

        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        ' Cleared here and set back to True when the form closes.
        CompSel = False
        KeysEnable = True
        Tools.Items(1).Visible = False

        LoadPrtImages(Me, 0, ImgLst, Tools)    'Load Tools images

        FixColors(Me)

        CountCtrls(Me, FldCnt)
        ' An all-"*" mask means no mask filter; PrtAnal skips the Like clause for it.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Ycode(2).Text = New String("*", Ycode(2).MaxLength)
        ' The year defaults to the year of Sdate; Etos_Leave falls back to the same value.
        Etos.Text = Year(Sdate)
        Apod.SelectedIndex = 1
        Types.SelectedIndex = 1

        ' A preset company fills both range ends, so the range is one company and FixAll enables
        ' the Ycode fields.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())

        End If

        FixAll()

    End Sub

    Private Sub PrtYearAnal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so Shift is 0 only for a key
        ' pressed alone, and only those keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then

            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return and Down move to the next field in tab order, Up to the previous one,
                    ' with FldCnt as the field count from Load.
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If KeysEnable Then
                        Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()

                ' KeyCode is left as F3 here, so Keypr records F3 and Activated takes the pick
                ' when this form is activated again.
                Case System.Windows.Forms.Keys.F3 'F3
                    eventArgs.Handled = True
                    If Strings.Left(ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                    If Strings.Left(ActiveControl.Name, 5) = "Ycode" Then
                        If Ycode.GetIndex(ActiveControl) <= 1 Then
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        End If
                    End If

                Case System.Windows.Forms.Keys.F10 'F10 Print
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0

            End Select
        End If

        ' Handled keys have been set to 0, so Keypr tells Activated which action, if any, is still
        ' pending.
        Keypr = KeyCode
    End Sub

    Private Sub PrtData()
        Y(0) = Ycode(0).Text
        Y(1) = Ycode(1).Text
        Y(2) = Ycode(2).Text
        ' The same helper is called for both ranges with the code length, 4 for Ycode and 10 for
        ' Ccode, matching the mask widths.
        FixOria(Y(0), Y(1), Y(2), 4)
        C(0) = Ccode(0).Text
        C(1) = Ccode(1).Text
        C(2) = Ccode(2).Text
        FixOria(C(0), C(1), C(2), 10)

        PrtAnal()

        ' Resets the key state so the next activation puts focus back on the first company field.
        Keypr = 0

    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave

        FixNumTxt(Etos, 0, False)
        ' A year shorter than 4 characters after FixNumTxt is replaced by the year of Sdate, so
        ' "21" becomes the full current year.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The toolbar item's position in its owner decides the action: 0 and 1 print, 2 closes.
        ' Item 1 is hidden in Load.
        Dim index As Integer = button.Owner.Items.IndexOf(button)

        Select Case index
            Case 0, 1
                PrtData()

            Case 2
                Exodos()

        End Select
    End Sub

    Private Sub FixAll()

        ' Ycode filtering only makes sense for one company, so it needs equal, non-blank range
        ' ends. With "100" to "200" the Ycode fields and their Find buttons are disabled.
        Ycode(0).Enabled = Ccode(0).Text = Ccode(1).Text And Trim(Ccode(0).Text) <> ""
        Ycode(1).Enabled = Ycode(0).Enabled
        Ycode(2).Enabled = Ycode(0).Enabled
        Find(2).Enabled = Ycode(0).Enabled
        Find(3).Enabled = Ycode(0).Enabled
        ' When the ends differ, the Ycode entries are reset to empty ranges and a full "*" mask,
        ' so no old Ycode filter reaches PrtAnal.
        If Ccode(0).Text <> Ccode(1).Text Then
            Ycode(0).Text = ""
            Ycode(1).Text = ""
            Ycode(2).Text = New String("*", Ycode(2).MaxLength)
            Yaddr(0).Text = ""
            Yaddr(1).Text = ""
        End If

    End Sub

    Private Sub PrtAnal()
        Dim Prt As New Lbprint
        Dim Kin As Lbprog.Kinrec
        ' Indexes 0 to 11 are months, 12 to 14 the three extra columns (11 + Kapod for Kapod 1 to
        ' 3), and 15 the row total. Amounts are in hundredths, formatted by dividing by 100.
        Dim ErgSums(), TotSums() As Integer
        Dim i As Byte
        Dim IsKep As Boolean
        Dim Tit2, Lin, Lkey As String
        Dim Last As String = ""
        Dim Last2 As String = ""

        ReDim ErgSums(15)
        ReDim TotSums(15)

        Kin.Initialize()

        Tit2 = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod," & _
                "Ergaz.Eepon,Ergaz.Eonoma,Cepon,Camt,CsynErg,EsynErg From " & _
               "(Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
               "Inner Join Company On Company.Ccode=Kins.Ccode " & _
               "Where Kapod In (0,1,2,3,4,5,6,7,8) And Kins.Ketos=" & Val(Etos.Text) & _
               " And Kins.Ccode>='" & Replace(Trim(C(0)), "'", "''") & "' And Kins.Ccode<='" & Replace(Trim(C(1)), "'", "''") & _
               "' And Kins.Kypo>='" & Replace(Trim(Y(0)), "'", "''") & "' And Kins.Kypo<='" & Replace(Trim(Y(1)), "'", "''") & "'"

        ' A mask left as all "*" adds no Like clause; any other mask narrows the code range
        ' further.
        If C(2) <> New String("*", 10) Then
            Tit2 = Tit2 & " And Kins.Ccode Like '" & Replace(Trim(C(2)), "'", "''") & "'"
        End If

        If Y(2) <> New String("*", 4) Then
            Tit2 = Tit2 & " And Kins.Kypo Like '" & Replace(Trim(Y(2)), "'", "''") & "'"
        End If

        ' Sorting by company, then surname, then employee code keeps each employee's rows
        ' together, which the group breaks after MoveNext depend on.
        Tit2 = Tit2 & " Order By Kins.Ccode,Ergaz.Eepon,Kins.Ecode"

        ' RecordCount and the MovePrevious/MoveLast calls in PrtErg rely on a static cursor; a
        ' forward-only cursor would not give them.
        RstRslt.Open(Tit2, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If RstRslt.RecordCount > 0 Then

            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")

            Do

                ' A new company resets both sum arrays and prints a heading line with the company
                ' name cut or padded to 29 characters, then padded to the 191-character print
                ' width.
                If Last <> RstRslt.Fields(0).Value Then
                    For i = 0 To 15
                        ErgSums(i) = 0
                        TotSums(i) = 0
                    Next i
                    Lin = Mid(Trim(RstRslt.Fields(7).Value), 1, 29)
                    If Len(Lin) < 29 Then Lin = Lin & New String(" ", 29 - Len(Lin))
                    Lin = Lin & New String(" ", 191 - Len(Lin))
                    Prt.PutLine(Lin & "1^   ", RstRslt.Fields(0).Value)
                End If

                Kin.Ccode = RstRslt.Fields(0).Value
                Kin.Ecode = RstRslt.Fields(1).Value
                Kin.Ketos = RstRslt.Fields(2).Value
                Kin.Kmonth = RstRslt.Fields(3).Value
                Kin.Kapod = RstRslt.Fields(4).Value

                LoadKinKin(Kin, False, False, True, False, False, False, False, False)
                CalcKinSums(Kin)

                PosEisf = 1
                If Kin.KposDec <> 0 And ((Kin.Kapod = 0 Or Kin.Kapod = 6) And _
                                         (Kin.Ketos = 2020 And Kin.Kmonth >= 6 And Kin.Kmonth <= 12 _
                                        Or Kin.Ketos = 2021 And Kin.Kmonth <= 12 Or Kin.Ketos = 2022 And Kin.Kmonth <= 5) _
                                            Or (Kin.Kapod >= 1 And Kin.Kapod <= 3)) Then
                    ' PosEisf starts at 1 and is lowered by the product of the two ten-thousandths
                    ' values. For example, KposDec 2500 and KposMon 10000 give 1 - 0.25 = 0.75, or
                    ' 1 - 0.15 = 0.85 when the IIf month and year match and the 0.6 factor
                    ' applies.
                    PosEisf = 1 - (Kin.KposDec / 10000 * (Kin.KposMon / 10000) * IIf(Kin.Kmonth = 6 And Kin.Ketos = 2020, 0.6, 1))
                End If

                ' When IsKep is set, the cost mode below drops the KergodAx(i, 0) term for every
                ' slot.
                IsKep = False
                ' Year and month are compared as yyyymm against CsynApo and CsynEos.
                If InSynPeriod(Kin.Ketos, Kin.Kmonth) And _
                    Kin.ProgCode <> "0001" And RstRslt.Fields(10).Value = 1 And (Kin.IergMonth > 100 Or Kin.Kapod <> 6) Then
                    IsKep = True
                    If Kin.KposDec = 0 Then
                        PosEisf = SynMonthShare(Kin.Ketos, Kin.Kmonth)
                    End If
                End If

                ' Each of the five entries of kind 1 is taken out of both Sapod and Splhr before
                ' any mode sums them.
                For i = 0 To 4
                    If Kin.KepEidos(i) = 1 Then
                        Kin.Sapod = Kin.Sapod - Kin.KepidAxia(i)
                        Kin.Splhr = Kin.Splhr - Kin.KepidAxia(i)
                    End If
                Next i

                Select Case Types.SelectedIndex
                    Case 0   'Μικτές Αποδοχές
                        ' Kapod 0, 6 and 9 go to the month column, so month 3 lands in index 2.
                        ' Kapod 1 to 3 go to indexes 12 to 14. Any other Kapod is counted in its
                        ' month only when Apod has index 1.
                        Select Case Kin.Kapod
                            Case 0, 6, 9
                                ErgSums(Kin.Kmonth - 1) += Kin.Sapod - Kin.KepidT
                            Case 1, 2, 3
                                ErgSums(11 + Kin.Kapod) += Kin.Sapod - Kin.KepidT
                            Case Else
                                If Apod.SelectedIndex = 1 Then
                                    ErgSums(Kin.Kmonth - 1) += Kin.Sapod - Kin.KepidT
                                End If
                        End Select
                    Case 1 'Πληρωτέες Αποδοχές
                        Select Case Kin.Kapod
                            Case 0, 6, 9
                                ErgSums(Kin.Kmonth - 1) += Kin.Splhr + Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3) - Kin.KepidT
                            Case 1, 2, 3
                                ErgSums(11 + Kin.Kapod) += Kin.Splhr + Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3) - Kin.KepidT
                            Case Else
                                If Apod.SelectedIndex = 1 Then
                                    ErgSums(Kin.Kmonth - 1) += Kin.Splhr + Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3) - Kin.KepidT
                                End If
                        End Select
                    Case 2  'Κόστος Εργαζόμενου
                        Select Case Kin.Kapod
                            Case 0, 6, 9
                                ' Cost adds, for each of 12 slots, the KergodAx(i, 0) part, scaled
                                ' by PosEisf when TamSynErg is true, and the KergodAx(i, 1) part,
                                ' and subtracts both KposAxia parts.
                                ErgSums(Kin.Kmonth - 1) += Kin.Sapod - Kin.KepidT
                                For i = 0 To 11
                                    ErgSums(Kin.Kmonth - 1) += IIf(Not IsKep, Kin.KergodAx(i, 0) * IIf(TamSynErg(Kin.KtamCod(i), Kin.Ktameio(i), RstRslt.Fields(8).Value, RstRslt.Fields(9).Value), PosEisf, 1), 0) + Kin.KergodAx(i, 1) - Kin.KposAxia(i, 0) - Kin.KposAxia(i, 1)
                                Next i
                            Case 1, 2, 3
                                ErgSums(11 + Kin.Kapod) += Kin.Sapod - Kin.KepidT
                                For i = 0 To 11
                                    ErgSums(11 + Kin.Kapod) += (Kin.KergodAx(i, 0) * IIf(Not IsKep, IIf(TamSynErg(Kin.KtamCod(i), Kin.Ktameio(i), RstRslt.Fields(8).Value, RstRslt.Fields(9).Value), PosEisf, 1), 0)) + Kin.KergodAx(i, 1) - Kin.KposAxia(i, 0) - Kin.KposAxia(i, 1)
                                Next i
                            Case Else
                                If Apod.SelectedIndex = 1 Then
                                    ErgSums(Kin.Kmonth - 1) += Kin.Sapod - Kin.KepidT
                                    For i = 0 To 11
                                        ErgSums(Kin.Kmonth - 1) += (Kin.KergodAx(i, 0) * IIf(Not IsKep, IIf(TamSynErg(Kin.KtamCod(i), Kin.Ktameio(i), RstRslt.Fields(8).Value, RstRslt.Fields(9).Value), PosEisf, 1), 0)) + Kin.KergodAx(i, 1) - Kin.KposAxia(i, 0) - Kin.KposAxia(i, 1)
                                    Next i
                                End If
                        End Select

                End Select

                ' The current company and employee are kept before MoveNext, so the next row can
                ' be compared with them to find group breaks.
                Last = RstRslt.Fields(0).Value
                Last2 = RstRslt.Fields(1).Value

                ' The key is the company code padded to 47 characters, then a second 47-character
                ' block made of the company code padded to 10, the employee padded to 10, and
                ' blanks. Company "5" and employee "12" give 94 characters.
                Lkey = RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value))))

                RstRslt.MoveNext()

                If Not RstRslt.EOF Then
                    ' An employee row is printed whenever the employee or the company changes. A
                    ' company change also prints that company's totals line.
                    If Last <> RstRslt.Fields(0).Value Or Last2 <> RstRslt.Fields(1).Value Then
                        PrtErg(ErgSums, TotSums, Lin)
                        If Last <> RstRslt.Fields(0).Value Then
                            Prt.PutLine(Lin & "        2^   ", Lkey)
                            PrtSums(TotSums, Lin)
                            Prt.PutLine(Lin & "        2#   ", "")
                        Else
                            Prt.PutLine(Lin & "        2    ", Lkey)
                        End If

                    End If
                Else
                    ' At the end of the rows, the last employee and the last company totals are
                    ' printed before the loop ends.
                    PrtErg(ErgSums, TotSums, Lin)
                    Prt.PutLine(Lin & "        2^   ", Lkey)
                    PrtSums(TotSums, Lin)
                    Prt.PutLine(Lin & "        2    ", "")
                    Exit Do
                End If

            Loop Until RstRslt.EOF = True

            RstRslt.Close()

            Tit2 = "Κατάσταση Ετήσια Αναλυσης Αποδοχών " & Etos.Text
            Select Case Types.SelectedIndex
                Case 0
                    Tit2 = Tit2 & " (Μικτές Αποδοχές)"
                Case 1
                    Tit2 = Tit2 & " (Πληρωτέες Αποδοχές)"
                Case 2
                    Tit2 = Tit2 & " (Κόστος Εργαζόμενου)"
            End Select

            ' Three title rows: the report title with the chosen mode, then the two column-heading
            ' rows, where the three columns after the months match sum indexes 12 to 14.
            Prt.FixTitles(Tit2, 0)
            Prt.FixTitles("Εταιρεία                     |", 1, True, 1, 1)
            Prt.FixTitles("Επώνυμο/Ονομα               |   Ιαν   |   Φεβ   |   Μαρ   |   Απρ   |   Μαι   |   Ιουν  |   Ιουλ  |   Αυγ   |   Σεπ   |   Οκτ   |   Νοε   |   Δεκ   |   Δ.Π.  |   Δ.Χ.  |   Ε.Α.  |   Σύνολο  |", 2, True, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)

            ' Uses the same 191-character width that every line above is padded to.
            Prt.Initprint(191, 3, 0, 0, True, True, False, "", "Example Software Ltd", "")
            Prt.PictPages()
        Else
            ' No matching rows: an error message is shown and no print form is opened.
            ErrMess(18, "", "", 0)
            RstRslt.Close()
        End If

    End Sub

    ''' <summary>
    ''' Called after the recordset has already moved past the employee's last row. It steps back one
    ''' row to read that employee's code and names, then moves forward again; after MoveLast at EOF,
    ''' MoveNext returns to EOF, so the caller's loop test still sees the end.
    ''' </summary>
    Private Sub PrtErg(ByRef ErgSums() As Integer, ByRef TotSums() As Integer, ByRef Lin As String)
        Dim i As Byte
        Dim S As String

        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' ErgSums(15) is zero on entry because every slot is cleared below after each employee, so
        ' this sets the row total to the sum of the 15 columns.
        ErgSums(15) += ErgSums(0) + ErgSums(1) + ErgSums(2) + ErgSums(3) + ErgSums(4) + ErgSums(5) + ErgSums(6) + ErgSums(7) + ErgSums(8) + ErgSums(9) + ErgSums(10) + ErgSums(11) + ErgSums(12) + ErgSums(13) + ErgSums(14)
        ' Employee code, surname and name, cut to 28 characters and padded to 29, fill the name
        ' column.
        Lin = Mid(Trim(RstRslt.Fields(1).Value) & " " & Trim(RstRslt.Fields(5).Value) & " " & Trim(RstRslt.Fields(6).Value), 1, 28)
        If Len(Lin) < 29 Then Lin = Lin & New String(" ", 29 - Len(Lin))

        For i = 0 To 14
            S = Format(ErgSums(i) / 100, "######0.00")
            ' Each column is 9 characters wide. 12345678 hundredths gives "123456.78" and fits,
            ' but 123456789 gives "1234567.89", which is 10 characters and is printed as nine "*".
            If Len(S) > 9 Then S = New String("*", 9)
            Lin = Lin & New String(" ", 9 - Len(S)) & S & " "
        Next i

        S = Format(ErgSums(15) / 100, "#######0.00")
        If Len(S) > 11 Then S = New String("*", 11)
        Lin = Lin & New String(" ", 11 - Len(S)) & S & " "

        Lin = Lin & New String(" ", 191 - Len(Lin))
        RstRslt.MoveNext()

        For i = 0 To 15

            ' Each employee row is added into the company totals and then cleared, so the next
            ' employee starts from zero.
            TotSums(i) = TotSums(i) + ErgSums(i)
            ErgSums(i) = 0

        Next i

    End Sub

    ''' <summary>
    ''' Builds the company totals line with the same column widths as PrtErg, and blanks in place of
    ''' the name. TotSums is not cleared here; PrtAnal clears it when the company changes.
    ''' </summary>
    Private Sub PrtSums(ByRef TotSums() As Integer, ByRef Lin As String)
        Dim i As Byte
        Dim S As String

        Lin = New String(" ", 29)

        For i = 0 To 14

            S = Format(TotSums(i) / 100, "######0.00")
            If Len(S) > 9 Then S = New String("*", 9)
            Lin = Lin & New String(" ", 9 - Len(S)) & S & " "

        Next i

        S = Format(TotSums(15) / 100, "#######0.00")
        If Len(S) > 11 Then S = New String("*", 11)
        Lin = Lin & New String(" ", 11 - Len(S)) & S & " "
        Lin = Lin & New String(" ", 191 - Len(Lin))

    End Sub


End Class
