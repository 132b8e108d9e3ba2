' Collects the filters for one of two employee reports and prints it: expected departures from a
' year/month onward when CheckSel is 0, otherwise employees under 25. The two Ccode boxes at
' indexes 0 and 1 bound a company code range and show each company's name, and Ccode(2) is a
' ten-character code mask padded with "*". F3 opens the company search form, and the Activated
' handler takes the chosen code from Gcode(0) when this form regains focus, using KeyPr to know
' why. EpilBut fills Lbprog.ScrStr with per-company picks, which PrtData turns into an OR filter,
' runs as SQL, and sends to an Lbprint preview.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class AnamApox
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Shared recordset used by PrtData and Epilbut; each opens and closes it within one call, so
	''' it must be closed before it is opened again.
	''' </summary>
	Private RstRslt As New ADODB.Recordset
	''' <summary>
	''' Last key code handled by AnamApox_KeyDown, or a marker set by a method; Activated reads it
	''' to decide what to do when focus returns.
	''' </summary>
	Private KeyPr As Short
	''' <summary>
	''' Field count filled by CountCtrls in Load and passed to the Lbmodule navigation calls on
	''' Return, Up and Down.
	''' </summary>
	Private FldCnt As Short
	''' <summary>
	''' Company OR clause built at the start of PrtData, used later in the same call, then cleared.
	''' </summary>
	Private SqlStr As String
	
	''' <summary>
	''' Only the mask box selects its whole text on entry, so typing replaces the "*" padding.
	''' </summary>
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		
		With Ccode(2)
			If Index = 2 Then
				.SelectionStart = 0
				.SelectionLength = .MaxLength
			End If
		End With
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		With Etos
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
        ' A year shorter than four digits falls back to the year of Lbmodule.Sdate.
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Lbmodule.Sdate)
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		With Mon
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		FixNumTxt(Mon, 0, False)
        ' Month 0 or above 12 falls back to the month of Lbmodule.Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Lbmodule.Sdate)
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		Dim Rst As New ADODB.Recordset
		
		' Indexes 0 and 1 are the range bounds and are looked up in Company. Index 2 is the mask.
		Select Case Index
			Case 0, 1
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
				Else
                    ' Quotes are doubled so a code containing ' stays inside the SQL literal.
                    Rst.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					If Rst.RecordCount > 0 Then
						Cepon(Index).Text = Rst.Fields(0).Value
					Else
						' An unknown code clears both the code and the name, leaving that bound
						' empty.
						Ccode(Index).Text = ""
						Cepon(Index).Text = ""
					End If
					Rst.Close()
				End If
			Case 2
				With Ccode(2)
					.Text = Trim(.Text)
					' Pads the mask with "*" to ten characters, e.g. "AB" becomes "AB********".
					' PrtData treats an all-"*" mask as no filter.
					.Text = .Text & New String("*", 10 - Len(.Text))
				End With
		End Select
		Rst = Nothing
    End Sub

    Private Sub AnamApox_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Αν διαγραφει το συγκεκριμενο αντικειμενο απο τον χρηστη
        'προτου εμφανιστει η φορμα τα Change events δημιουργουν
        'προβλημα τα οποια αποφευγονται με την παρακατω εντολη.
        CompSel = True

        RstRslt = Nothing
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Takes the fifth character of the button name as the Ccode index, e.g. "Find1" gives 1.
        ' It focuses that box and then runs the F3 path as if the key were pressed there.
        Dim Index As Short = Mid(eventSender.name, 5, 1)

        Ccode(Index).Focus()
        AnamApox_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub AnamApox_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If

        ' KeyPr is F3 when the company search form was opened from here. Once that form closes and
        ' this one is active again, the picked code in Gcode(0) goes into the focused box.
        ' Ccode_Leave then fills its name, and focus moves on to the next box.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                Ccode(Index).Text = Trim(Gcode(0))
                Ccode_Leave(Ccode(Index), New System.EventArgs())
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If

        ' KeyPr is 0 on first activation and after navigation or printing, so focus starts at the
        ' lower bound.
        If KeyPr = 0 Then
            Ccode(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Attached to each control by Load. A click on anything other than a button activates this
        ' form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub AnamApox_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim frmControls As New List(Of Control)
        Dim frmControl As Control

            ' Walks the form's tab order with GetNextControl to collect its controls for the
            ' shared Click handler.
            frmControl = Me.GetNextControl(CType(Me, Control), True)
            frmControls.Add(frmControl)
            Do Until frmControl Is Nothing
                frmControl = Me.GetNextControl(frmControl, True)
                If Not frmControl Is Nothing Then
                    frmControls.Add(frmControl)
                End If
            Loop
            For Each frmControl In frmControls
                AddHandler frmControl.Click, AddressOf ForAll_Click
            Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        ScrStr = ""
        KeyPr = 0
        CompSel = False

        ' Hides toolbar item 1. Tools_ButtonClick treats it the same as item 0.
        Tools.Items(1).Visible = False

        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls((Me), FldCnt)

        If CheckSel = 0 Then
            Me.Text = "Αναμενόμενες Αποχωρήσεις"
        Else
            Me.Text = "Εργαζόμενοι κατω των 25 ετών"
        End If

        ' The date, fixed-term and company-selection controls apply only to the departures report.
        Etos.Visible = (CheckSel = 0)
        Mon.Visible = (CheckSel = 0)
        OrismChk.Visible = (CheckSel = 0)
        EpilBut.Visible = (CheckSel = 0)

        If CheckSel <> 0 Then
            Me.Height = Me.Height - 20
        End If

        Etos.Text = Year(Lbmodule.Sdate)
        Mon.Text = Month(Lbmodule.Sdate)
        ' The mask starts as all "*", which means no mask filter.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        ' A default company from Scomp pre-fills both bounds, so the range covers only that
        ' company. Running Ccode_Leave looks up its name.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub

    Private Sub AnamApox_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits, so Shift is 0 only when no Shift,
        ' Ctrl or Alt is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    ' Setting KeyCode to 0 stores 0 in KeyPr, so the next Activated moves focus to
                    ' Ccode(0).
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
                    ' KeyCode is left as F3 here so KeyPr records it for Activated. The search
                    ' form opens only from the two range boxes.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        Dim Index As Short = Ccode.GetIndex(Me.ActiveControl)
                        If Index <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10
                    'Eκτυπωση+preview Stoixeiwn
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub


    Private Sub PrtData()
        Dim LbPrn As New Lbprint
        Dim Ecode, PrnStr As String
        Dim OrCcode(2) As String
        Dim Y As Short

        ' ScrStr holds one character per company in Cepon order, the same order Epilbut lists
        ' them. A "1" at position Y selects the Y-th company. The filter is built only when the
        ' range is not a single company.
        If Lbprog.ScrStr <> "" Then
            SqlStr = "("
            If (Ccode(0).Text <> Ccode(1).Text) Or Ccode(0).Text = "" Then
                RstRslt.Open("Select Ccode From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt.RecordCount > 0 Then
                    RstRslt.MoveFirst()
                    Y = 1
                    Do While Not RstRslt.EOF
                        If Mid(Lbprog.ScrStr, Y, 1) = "1" Then SqlStr = SqlStr & "Ergaz.Ccode='" & RstRslt.Fields(0).Value & "' Or "
                        RstRslt.MoveNext()
                        Y = Y + 1
                    Loop
                End If
                RstRslt.Close()
            End If

            ' Strips the trailing " Or " and closes the bracket. If nothing was picked, SqlStr is
            ' just "(" and becomes empty.
            If Len(SqlStr) > 3 Then
                SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")"
            Else
                SqlStr = ""
            End If
        End If
        KeyPr = 0

        OrCcode(0) = Ccode(0).Text
        OrCcode(1) = Ccode(1).Text
        OrCcode(2) = Ccode(2).Text
        LbEktyp.FixOria(OrCcode(0), OrCcode(1), OrCcode(2), 10)
        OrCcode(0) = Replace(OrCcode(0), "'", "''")
        OrCcode(1) = Replace(OrCcode(1), "'", "''")
        OrCcode(2) = Replace(OrCcode(2), "'", "''")

        If CheckSel = 0 Then
            ' The cutoff is the year followed by a two-digit month, e.g. 2024 and "3" give
            ' "202403". It is compared with the first six characters of Dapol as text.
            Ecode = "Select Ergaz.Ccode,Ergaz.Ecode,Cepon,Eepon,Eonoma,Dapol From (Ergaz Inner Join Company On Company.Ccode=Ergaz.Ccode)" & " Inner Join ErgDates On ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" & " Where Ergaz.Ccode>='" & OrCcode(0) & "' And Ergaz.Ccode<='" & OrCcode(1) & "' And  Left(Dapol,6)>='" & Replace(Etos.Text & IIf(Val(Mon.Text) <= 9, "0" & Trim(Mon.Text), Mon.Text), "'", "''") & "'"
            If SqlStr <> "" Then Ecode = Ecode & " And (" & SqlStr & ")"

            ' A mask left as ten "*" adds no Like condition.
            If OrCcode(2) <> New String("*", 10) Then Ecode = Ecode & " And Ergaz.Ccode Like '" & OrCcode(2) & "'"

            If OrismChk.CheckState = System.Windows.Forms.CheckState.Checked Then Ecode = Ecode & " And Eorism=1 "
            Ecode = Ecode & " Order By Ergaz.Ccode,ErgDates.Dapol"
        Else

            'Ε=1995+Χ-2020 , Μικρότερος της ... => Μεγαλύτερος της ...
            Y = 1995 + Year(Lbmodule.Sdate) - 2020
            ' The Exists clause keeps employees with at least one ErgDates row whose Dapol is
            ' blank or falls in the current Sdate month or later.
            Ecode = "Select Ergaz.Ccode,Ergaz.Ecode,Cepon,Eepon,Eonoma,EhmGenDt" & " From Ergaz Inner Join Company On Company.Ccode=Ergaz.Ccode" & " Where Ergaz.Ccode>='" & OrCcode(0) & "' And Ergaz.Ccode<='" & OrCcode(1) & "' And Right(EhmGenDt,4)>='" & Y & "' " & " And EypalOrom<=2" & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode" & " And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Lbmodule.Sdate, "yyyyMM") & "')) "
            If SqlStr <> "" Then Ecode = Ecode & " And (" & SqlStr & ")"

            If OrCcode(2) <> New String("*", 10) Then Ecode = Ecode & " And Ergaz.Ccode Like '" & OrCcode(2) & "'"

            Ecode = Ecode & " Order By Ergaz.Ccode,Ergaz.Eepon"

        End If

        RstRslt.Open(Ecode, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            LbPrn.MdiParent = Main
            LbPrn.Show()
            LbPrn.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία   Εργαζ/νος ")
            Do While Not RstRslt.EOF
                'Εταιρεία-Ονοματεπώνυμο
                PrnStr = RstRslt.Fields(2).Value & New String(" ", 41 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 31 - Len(RstRslt.Fields(3).Value)) & RstRslt.Fields(4).Value & New String(" ", 16 - Len(RstRslt.Fields(4).Value))

                'Αναμενόμενη αποχώρηση
                If CheckSel = 0 Then
                    ' Dapol is read as year, month, day positions and printed as dd/mm/yyyy.
                    ' EhmGenDt below is read as day, month, year.
                    PrnStr = PrnStr & Mid(RstRslt.Fields(5).Value, 7, 2) & "/" & Mid(RstRslt.Fields(5).Value, 5, 2) & "/" & Mid(RstRslt.Fields(5).Value, 1, 4) & " "
                Else
                    'Εργαζόμενος κάτω των 25 ετών
                    PrnStr = PrnStr & Mid(RstRslt.Fields(5).Value, 1, 2) & "/" & Mid(RstRslt.Fields(5).Value, 3, 2) & "/" & Mid(RstRslt.Fields(5).Value, 5, 4) & " "
                End If
                LbPrn.PutLine(PrnStr & "1    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))
                RstRslt.MoveNext()
            Loop

            If CheckSel = 0 Then
                LbPrn.FixTitles("Αναμενόμενες Αποχωρήσεις", 0, False)
                LbPrn.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |Ημ.Αποχ/σης|", 1, True)
            Else
                LbPrn.FixTitles("Εργαζόμενοι κάτω των 25 ετών", 0, False)
                LbPrn.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |Ημ.Γέννησης|", 1, True)
            End If
            LbPrn.Initprint(100, 2, 0, 0, False, False, False, "", "", "")

            LbPrn.PictPages()
        Else
            ' ErrMess(18) is shown when no rows match.
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close()

        ' Clears the company picks and filter so they apply to this print only.
        Lbprog.ScrStr = ""
        SqlStr = ""
    End Sub

    Private Sub OrismChk_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OrismChk.CheckStateChanged
        If OrismChk.CheckState = System.Windows.Forms.CheckState.Checked Then
            OrismChk.Text = "Μόνο ορισμένου χρόνου"
        Else
            OrismChk.Text = "Ολους τους εργ/νους"
        End If
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        ' The clicked toolbar item's position in its owner's Items picks the action: 0 and 1
        ' print, 2 closes the form.
        Select Case eventSender.Owner.Items.IndexOf(eventSender)
            Case 0, 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub

    Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim X, Y As Short
        Dim Scroll As String = ""

        RstRslt.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do While Not RstRslt.EOF
                ' Lists trimmed company names separated by "|", in the same Cepon order that
                ' PrtData uses to read ScrStr.
                Scroll = Scroll & Trim(RstRslt.Fields(0).Value) & "|"
                RstRslt.MoveNext()
            Loop
        End If
        RstRslt.Close()

        If Scroll <> "" Then
            LbScroll.MdiParent = Main
            LbScroll.Show()

            ' Centres the selection list in the main window's client area.
            X = (MainClWid - LbScroll.Width) / 2 : Y = (MainClHei - LbScroll.Height) / 2
            LbScroll.InitScroll(X, Y, "Επιλογή Εταιρειών", Scroll, True)
        End If

        ' Setting KeyPr to F4 keeps Activated from moving focus to Ccode(0) or acting as if F3 was
        ' pressed when the list closes.
        KeyPr = System.Windows.Forms.Keys.F4
    End Sub
End Class
