''' <summary>
''' A Windows Forms report screen that lists the employees of a range of companies whose movement
''' records for one year are absent or short, one cell per month plus three extra periods. The user
''' sets a company code range, an optional code pattern, a year and a month range, then presses F10
''' or a toolbar button to run PrtData, which queries the database and feeds lines to an Lbprint
''' report window. F3 on a code box opens a company search form; when this form is activated again,
''' the saved KeyPr value tells AkatFrm_Activated to copy the picked code from Gcode(0) into that
''' box. Leave handlers normalise each box before PrtData reads it.
''' </summary>
Public Class AkatFrm
    ''' <summary>
    ''' Last unmodified key handled by AkatFrm_KeyDown; set to 0 after navigation keys and F10, and
    ''' read by AkatFrm_Activated to decide whether focus returns to the first code box or a search
    ''' result is collected.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Control count filled by CountCtrls at load and passed to the Lbmodule navigation calls.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        Select Case Index
            ' Only the pattern box selects its whole text on entry; the two range boxes keep the
            ' caret where it lands.
            Case 2
                Ccode(2).SelectionStart = 0
                Ccode(2).SelectionLength = Ccode(2).MaxLength
        End Select
    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim rsc As New ADODB.Recordset

        Select Case Index
            ' Boxes 0 and 1 are the start and end of the company range: an empty box clears its
            ' name label, a known code shows the company's Cepon, and an unknown code blanks both
            ' so PrtData never runs on a code that does not exist.
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    rsc.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If rsc.RecordCount > 0 Then
                        Cepon(Index).Text = rsc.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    rsc.Close()
                End If
            Case 2
                ' Box 2 is a Like pattern; it is trimmed and right-padded with '*' to 10
                ' characters, so "AB" becomes "AB********".
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select

        rsc = Nothing
    End Sub

    Private Sub AkatFrm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Any year shorter than four characters after FixNumTxt falls back to the year of Sdate,
        ' so PrtData always compares four-character year prefixes.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Short = Mon.GetIndex(eventSender)
        FixNumTxt(Mon(Index), 0, False)
        ' A month above 12 is replaced by the month of Sdate; the value then bounds which of slots
        ' 1 to 12 PrtData reports.
        If Val(Mon(Index).Text) > 12 Then Mon(Index).Text = Month(Sdate)
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The row index is the fifth character of the button name, so a button named "Find1"
        ' targets Ccode(1); focus is moved first because the F3 branch of AkatFrm_KeyDown checks
        ' the active control.
        Dim Index As Short = CShort(Mid(eventSender.Name, 5, 1))
        Ccode(Index).Focus()
        AkatFrm_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub

    Private Sub AkatFrm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' After F3 opened the search form, activation means the user returned from it; KeyPr is
        ' cleared at once so later activations do not repeat this branch.
        If KeyPr = Windows.Forms.Keys.F3 Then
            KeyPr = 0
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                Dim Ind As Short = Ccode.GetIndex(Me.ActiveControl)
                ' A non-blank Gcode(0) is taken as the chosen company and run through Ccode_Leave
                ' to validate it and fill its name, then focus moves on: box 0 to box 1, box 1 to
                ' the pattern box.
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Ind).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Ind), New System.EventArgs())
                End If
                If Ind = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        ElseIf KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks on Find buttons and plain buttons are ignored here; any other control clicked
        ' activates the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Windows.Forms.Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub AkatFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order with GetNextControl from the form itself until it returns Nothing,
        ' collecting each control so ForAll_Click can be attached to every one.
        Dim oControlList = New List(Of Control)()

        Dim oControl = Me.GetNextControl(Me, True)
        oControlList.Add(oControl)

        While (Not oControl Is Nothing)
            oControl = Me.GetNextControl(oControl, True)
            If Not oControl Is Nothing Then oControlList.Add(oControl)
        End While

        For Each c As Control In oControlList
            AddHandler c.Click, AddressOf ForAll_Click
        Next

        Tools.Items(0).Visible = False
        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)

        CountCtrls(Me, FldCnt)

        ' Defaults: the year of Sdate and months 1 to 12, so F10 right away covers a whole year.
        Etos.Text = Year(Sdate)
        Mon(0).Text = "1"
        Mon(1).Text = "12"
        ' Filling the pattern box with MaxLength asterisks makes PrtData skip the Like filter when
        ' MaxLength is 10, since that filter is added only when the text differs from ten '*'.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' When a current company Scomp is set, both range ends default to it and are validated
        ' through Ccode_Leave, giving a single-company report.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub AkatFrm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries modifier flags above bit 16, so the division leaves 0 only when no
        ' Shift, Ctrl or Alt is held; only unmodified keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' The search form opens only from range boxes 0 and 1; KeyPr is then set to F3
                    ' below so the next activation collects the result.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
            KeyPr = KeyCode
        End If
    End Sub

    Private Sub PrtData()
        Dim Lbrep As Lbprint = New Lbprint
        Dim Kp As Kinrec
        Dim rskin As New ADODB.Recordset
        Dim rsergaz As New ADODB.Recordset
        Dim rsergdate As New ADODB.Recordset
        Dim sql, erg20Kin, erg As String
        Dim n As Byte
        Dim cod(2) As String
        Dim m As Byte
        Dim ecrec As String
        Dim K20, K25, K35, Kon As Long
        Dim hm As Integer
        Dim extra As Integer
        Dim first As Boolean

        KeyPr = 0
        ' Month boxes are re-validated because PrtData can be reached by toolbar click or F10
        ' without either box losing focus.
        Mon_Leave(Mon(0), New System.EventArgs()) : Mon_Leave(Mon(1), New System.EventArgs())
        Kp.Initialize()
        cod(0) = Ccode(0).Text : cod(1) = Ccode(1).Text : cod(2) = Ccode(2).Text
        FixOria(cod(0), cod(1), cod(2), 10)

        ' Selects employees of active companies in the code range, joined to Company so the last
        ' column of each row is Cepon; the two Exists clauses keep only employees with a date row
        ' not ended before the chosen year and a row started in or before it, both compared as
        ' four-character strings.
        sql = "Select Ergaz.*,Company.Cepon From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode" &
            " Where Cactive=1 And Eoikodom=0 And EypalOrom In (0,1,2,4) And Ergaz.Ccode>='" & Replace(cod(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(cod(1), "'", "''") & "'"

        ' The Like pattern is added only when box 2 holds something other than ten '*'.
        If Ccode(2).Text <> New String("*", 10) Then sql &= " And Ergaz.Ccode Like '" & Replace(cod(2), "'", "''") & "'"

        sql &= " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" &
            " And (Rtrim(Dapol)='' Or Left(Dapol,4)>='" & Replace(Etos.Text, "'", "''") & "'))"

        sql &= " And Exists (Select Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" &
            " And Left(Dpros,4)<='" & Replace(Etos.Text, "'", "''") & "')"

        sql &= "Order By Ergaz.Ccode,Ergaz.Ecode"

        rsergaz.Open(sql, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If rsergaz.RecordCount > 0 Then
            Lbrep.MdiParent = Main
            Lbrep.Show()

            Lbrep.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")

            rsergaz.MoveFirst()
            Progbar.Maximum = rsergaz.RecordCount

            Do
                ' Rows are ordered by company code, so a change of Ccode starts a new company
                ' group: LoadDtComp loads that company's data for the year, a separator line of
                ' 139 spaces tagged "1#" closes the previous group (skipped for the first, when
                ' ecrec is still empty), and a header with Cepon padded to 41 is tagged "1^".
                If Trim(ecrec) <> Trim(rsergaz.Fields(0).Value) Then
                    LoadDtComp(rsergaz.Fields(0).Value, Val(Etos.Text))
                    If Trim(ecrec) <> "" Then
                        Lbrep.PutLine(New String(" ", 139) & "1#   ", "")
                    End If
                    Lbrep.PutLine(rsergaz.Fields(rsergaz.Fields.Count - 1).Value & New String(" ", 41 - Len(rsergaz.Fields(rsergaz.Fields.Count - 1).Value)) & "1^   ", rsergaz.Fields(0).Value)
                    ecrec = rsergaz.Fields(0).Value
                End If

                ' erg20Kin holds 15 '0'/'1' flags: positions 1 to 12 are months, 13 is set when
                ' any active month is 1 to 4, 14 when any is 5 or later, and 15 when any month is
                ' active; erg holds fifteen 5-character report cells.
                erg20Kin = New String("0", 15)
                erg = New String(" ", 75)

                ' Employment periods are read newest start first; Dpros and Dapol are strings
                ' whose first four characters are a year and characters 5 and 6 a month, and an
                ' empty Dapol means the period is still open.
                rsergdate.Open("Select Dpros,Dapol From ErgDates Where Ccode='" & rsergaz.Fields(0).Value & "' And Ecode='" &
                    rsergaz.Fields(1).Value & "' Order By Dpros Desc", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If rsergdate.RecordCount > 0 Then
                    rsergdate.MoveFirst()
                    Do
                        ' A period that ended before the chosen year ends the scan, since every
                        ' later row starts even earlier.
                        If Strings.Left(rsergdate.Fields(1).Value, 4) < Me.Etos.Text And Trim(rsergdate.Fields(1).Value) <> "" Then Exit Do
                        ' A period started in an earlier year covers all 15 slots if it ends after
                        ' the year or is open; if it ends within the year it covers months 1 to
                        ' its end month. Either way the scan stops, as older periods cannot add
                        ' months.
                        If Strings.Left(rsergdate.Fields(0).Value, 4) < Me.Etos.Text Then
                            If Strings.Left(rsergdate.Fields(1).Value, 4) <> Me.Etos.Text Then
                                erg20Kin = New String("1", 15)
                            Else
                                For m = 1 To Val(Mid(rsergdate.Fields(1).Value, 5, 2))
                                    Mid(erg20Kin, m, 1) = "1"
                                    If m <= 4 Then Mid(erg20Kin, 13, 1) = "1"
                                    If m >= 5 Then Mid(erg20Kin, 14, 1) = "1"
                                Next m
                                Mid(erg20Kin, 15, 1) = "1"
                            End If
                            Exit Do
                        ElseIf Strings.Left(rsergdate.Fields(0).Value, 4) = Me.Etos.Text Then
                            If Strings.Left(rsergdate.Fields(1).Value, 4) <> Me.Etos.Text Then
                                For m = Val(Mid(rsergdate.Fields(0).Value, 5, 2)) To 12
                                    Mid(erg20Kin, m, 1) = "1"
                                    If m <= 4 Then Mid(erg20Kin, 13, 1) = "1"
                                    If m >= 5 Then Mid(erg20Kin, 14, 1) = "1"
                                Next m
                                Mid(erg20Kin, 15, 1) = "1"
                            Else
                                For m = Val(Mid(rsergdate.Fields(0).Value, 5, 2)) To Val(Mid(rsergdate.Fields(1).Value, 5, 2))
                                    Mid(erg20Kin, m, 1) = "1"
                                    If m <= 4 Then Mid(erg20Kin, 13, 1) = "1"
                                    If m >= 5 Then Mid(erg20Kin, 14, 1) = "1"
                                Next m
                                Mid(erg20Kin, 15, 1) = "1"
                            End If
                        End If
                        rsergdate.MoveNext()
                    Loop Until rsergdate.EOF
                End If
                rsergdate.Close()

                ' Column 64 of the employee row is read as a 15-character mask: a '0' at any
                ' position clears that slot even if the dates made it active.
                For m = 1 To 15
                    If Mid(rsergaz.Fields(64).Value, m, 1) = "0" Then Mid(erg20Kin, m, 1) = "0"
                Next m

                If erg20Kin <> New String("0", 15) Then
                    For m = 1 To 15
                        ' A slot is reported if it is active and is a month in the Mon range, slot
                        ' 13 when the range includes month 4, slot 14 when the range ends at 12,
                        ' or slot 15 always.
                        If ((m >= Val(Mon(0).Text) And m <= Val(Mon(1).Text)) Or (m = 13 And Val(Mon(0).Text) <= 4 And Val(Mon(1).Text) >= 4) Or (m = 14 And Val(Mon(1).Text) = 12) Or m = 15) And Mid(erg20Kin, m, 1) = "1" Then
                            Kp.Ccode = rsergaz.Fields(0).Value : Kp.Ecode = rsergaz.Fields(1).Value
                            Kp.Ketos = Val(Etos.Text)
                            ' Slots 13 to 15 map to Kapod 1, 2 and 3, with Kmonth 4 for slot 13
                            ' and 12 for the other two; monthly slots use Kapod 0.
                            If m <= 12 Then
                                Kp.Kmonth = m : Kp.Kapod = 0
                            Else
                                If m = 13 Then Kp.Kmonth = 4 Else Kp.Kmonth = 12
                                Kp.Kapod = m - 12
                            End If
                            LoadKinKin(Kp, False, False, True, True, False, False, False, True)

                            ' After LoadKinKin the expected days Khmeres are recalculated with
                            ' CalcDays for the period slots only.
                            If Kp.Ketos <> 0 And Kp.Kmonth <> 0 And Kp.Kapod <> 0 Then
                                CalcDays(Kp, hm, extra, False, False, True, False, False, False, False, False)
                                Kp.Khmeres = hm
                            End If

                            ' Ketos and Kmonth both zero are treated as no stored record; for a
                            ' monthly slot the lookup is retried with Kapod 6.
                            If Kp.Ketos = 0 And Kp.Kmonth = 0 And m <= 12 Then
                                Kp.Ccode = rsergaz.Fields(0).Value : Kp.Ecode = rsergaz.Fields(1).Value
                                Kp.Ketos = Val(Etos.Text) : Kp.Kmonth = m : Kp.Kapod = 6
                                LoadKinKin(Kp, False, False, True, True, False, False, False, True)
                            End If

                            ' With still no record, Kp is rebuilt from the employee row by
                            ' LoadKinErg; Kon starts at 0 and, from the year in the condition
                            ' onward, GetPrevYpolEaAd supplies carried-over values that are added
                            ' to the CalcDays result for period slots.
                            If Kp.Ketos = 0 And Kp.Kmonth = 0 Then
                                Kon = 0
                                ' In this one year, with Cadia20 set, slot 15 first computes K20
                                ' from the previous year's December Kapod 3 period, then reloads
                                ' the current year's company data so later rows see the right
                                ' year.
                                If m = 15 And Val(Etos.Text) = 2021 And GlComp.Cadia20 = 1 Then
                                    LoadDtComp(rsergaz.Fields(0).Value, Val(Etos.Text) - 1)
                                    Kp.Ccode = rsergaz.Fields(0).Value : Kp.Ecode = rsergaz.Fields(1).Value : Kp.Ketos = Val(Etos.Text) - 1 : Kp.Kmonth = 12 : Kp.Kapod = 3
                                    LoadKinErg(Kp, rsergaz, True, False, False, False, False)
                                    CalcDays(Kp, hm, extra, False, True, False, True, True, True, True, False)
                                    K20 = Kp.Khmeres
                                    LoadDtComp(rsergaz.Fields(0).Value, Val(Etos.Text))
                                End If

                                If Val(Etos.Text) >= 2022 Then GetPrevYpolEaAd(rsergaz.Fields(0).Value, rsergaz.Fields(1).Value, Val(Etos.Text), Kon, K20, K25, K35)

                                Kp.Ccode = rsergaz.Fields(0).Value : Kp.Ecode = rsergaz.Fields(1).Value
                                Kp.Ketos = Val(Etos.Text)
                                If m <= 12 Then
                                    Kp.Kmonth = m : Kp.Kapod = 0
                                Else
                                    If m = 13 Then Kp.Kmonth = 4 Else Kp.Kmonth = 12
                                    Kp.Kapod = m - 12
                                End If
                                LoadKinErg(Kp, rsergaz, True, False, False, False, False)

                                If Kp.Kapod <> 0 Then
                                    CalcDays(Kp, hm, extra, False, False, True, False, False, False, False, False)
                                    Kp.Khmeres = hm + Kon
                                End If
                            End If

                            ' Monthly records (Kapod 0 or 6) get Days reset and their daily data
                            ' rebuilt by CalcHmerol or InitMisth according to IcalcType before
                            ' Khmeres is compared.
                            If Kp.Ketos <> 0 And Kp.Kmonth <> 0 And (Kp.Kapod = 0 Or Kp.Kapod = 6) Then
                                Kp.Days = 0
                                Select Case Kp.IcalcType
                                    Case 0
                                        For n = 0 To 30
                                            Kp.Khmerol(n) = 0
                                        Next n
                                        CalcHmerol(Kp, True, False)
                                    Case 1
                                        first = True
                                        InitMisth(Kp, rsergaz, first, True, False)
                                End Select
                            End If

                            ' Sums the stored days for this employee, year and slot: months filter
                            ' on Kmonth and Kapod 0, period slots only on Kapod m-12; a Null sum
                            ' means no matching rows, and months then retry with Kapod 6.
                            rskin.Open("Select Sum(Khmeres) From Kins Where Ccode='" & rsergaz.Fields(0).Value &
                                       "' And Ecode='" & rsergaz.Fields(1).Value & "' And Ketos=" & Val(Etos.Text) &
                                       IIf(m <= 12, " And Kmonth=" & m, "") & " And " & IIf(m <= 12, "Kapod=0", "Kapod=" & m - 12), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                            If IsDBNull(rskin.Fields(0).Value) And m <= 12 Then
                                rskin.Close()
                                rskin.Open("Select Sum(Khmeres) From Kins Where Ccode='" & rsergaz.Fields(0).Value &
                                           "' And Ecode='" & rsergaz.Fields(1).Value & "' And Ketos=" & Val(Etos.Text) &
                                           " And Kmonth=" & m & " And Kapod=6", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                            End If

                            ' With no stored rows the cell gets a marker; for months CheckErgEnerg
                            ' chooses between two markers, period slots always get the first.
                            If IsDBNull(rskin.Fields(0).Value) Then
                                If m <= 12 Then
                                    If CheckErgEnerg(rsergaz.Fields(0).Value, rsergaz.Fields(1).Value, Val(Etos.Text), m) Then
                                        Mid(erg, (m - 1) * 5 + 1, 5) = "   ΑK"
                                    Else
                                        Mid(erg, (m - 1) * 5 + 1, 5) = "   Αν"
                                    End If
                                Else
                                    Mid(erg, (m - 1) * 5 + 1, 5) = "   ΑK"
                                End If
                            Else
                                ' A monthly shortfall shows the missing amount divided by 1000,
                                ' right-aligned in 5 characters: expected 25000 and stored 20000
                                ' give " 5.00". Period shortfalls show "*".
                                If rskin.Fields(0).Value < Kp.Khmeres Then
                                    If m <= 12 Then
                                        Mid(erg, (m - 1) * 5 + 1, 5) = New String(" ", 5 - Len(Format((Kp.Khmeres - rskin.Fields(0).Value) / 1000, "0.00"))) & Format((Kp.Khmeres - rskin.Fields(0).Value) / 1000, "0.00")
                                    Else
                                        Mid(erg, (m - 1) * 5 + 1, 5) = "    *"
                                    End If
                                Else
                                    ' When the stored sum meets the expected days the cell shows
                                    ' "*", or "?" when column 103 of the employee row equals 3.
                                    If rsergaz.Fields(103).Value <> 3 Then
                                        Mid(erg, (m - 1) * 5 + 1, 5) = "    *"
                                    Else
                                        Mid(erg, (m - 1) * 5 + 1, 5) = "    ?"
                                    End If
                                End If
                            End If
                            rskin.Close()
                        End If
                    Next m

                    'Εμφάνιση
                    Lbrep.PutLine(rsergaz.Fields(1).Value & New String(" ", 11 - Len(rsergaz.Fields(1).Value)) & rsergaz.Fields(2).Value & New String(" ", 31 - Len(rsergaz.Fields(2).Value)) & Strings.Left(rsergaz.Fields(3).Value, 10) & New String(" ", 11 - Len(Strings.Left(rsergaz.Fields(3).Value, 10))) & Strings.Left(rsergaz.Fields(5).Value, 9) & New String(" ", 10 - Len(Strings.Left(rsergaz.Fields(5).Value, 9))) & erg & "2    ", rsergaz.Fields(0).Value & New String(" ", 47 - Len(rsergaz.Fields(0).Value)) & rsergaz.Fields(0).Value & New String(" ", 10 - Len(rsergaz.Fields(0).Value)) & rsergaz.Fields(1).Value & New String(" ", 10 - Len(rsergaz.Fields(1).Value)))
                End If

                Progbar.Value = Progbar.Value + 1
                rsergaz.MoveNext()
                ' The UI is pumped every 25 rows so the progress bar repaints during long runs.
                If Progbar.Value Mod 25 = 0 Then Application.DoEvents()
            Loop Until rsergaz.EOF

            ' Title row 0 carries the year, row 1 the company header and row 2 the column
            ' captions, whose 15 five-character slots match the cells of erg; the 139 width given
            ' to Initprint equals the separator line length.
            Lbrep.FixTitles("Ελεγχος Ακαταχώρητων/Ελλειπών Κινήσεων Εργαζομένων (Ετους : " & Etos.Text & ")", 0, False)
            Lbrep.FixTitles("Εταιρεία                                |", 1, True, 1)
            Lbrep.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα     |Πατρώνυμο|  1ος  2ος  3ος  4ος  5ος  6ος  7ος  8ος  9ος 10ος 11ος 12ος Δ.Π. Δ.Χ. Ε.Α.|", 2, True, 0, 0, 0, 1)

            Lbrep.Initprint(139, 3, 0, 0, True, True, False, "", "Example Company", "")

            Lbrep.PictPages()
        End If
        rsergaz.Close()

        Progbar.Value = 0
        rskin = Nothing
        rsergaz = Nothing
        rsergdate = Nothing

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Dim Index As Integer = Button.Owner.Items.IndexOf(Button)
        Select Case Index
            Case 0, 1
                ' Both print buttons run the same report and differ only in the PopSelected value,
                ' 1 or 2, left for the print code; the first button is hidden at load.
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub

End Class
