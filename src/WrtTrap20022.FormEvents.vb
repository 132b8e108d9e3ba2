' Drives a data-entry form: selecting a company fills its fields, choosing a code loads related
' values, and keyboard shortcuts move between fields, open searches or write the file. Leaving the
' company code looks up the company and then runs Trap_Leave, which finds the entered code in one
' of four packed slots and fills PelCode, Kxp, Faa, TrapPos and LogTrap from the matching slices.
' F3 opens a search form and is remembered in KeyPr; the Activated handler later copies the picked
' Gcode value into the field. Arrow keys and Return move focus through Lbmodule using the FldCnt
' count taken at load.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Public WithEvents ThlEpil As CheckBox
#End Region

	''' <summary>
	''' Selecting all text on entry lets typing replace the old value; the Enter handlers for
	''' CreateDt, Faa, Mon and Etos do the same.
	''' </summary>
	Private Sub PostDt_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PostDt.Enter
		PostDt.SelectionStart = 0
		PostDt.SelectionLength = PostDt.MaxLength
	End Sub
	
	''' <summary>
	''' An empty field is allowed, and any text that FixDate rejects is blanked rather than kept.
	''' </summary>
	Private Sub PostDt_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles PostDt.Leave
		Dim LeaveDt As String
		LeaveDt = Trim(PostDt.Text)
		If LeaveDt <> "" And FixDate(LeaveDt) = False Then LeaveDt = ""
		PostDt.Text = LeaveDt
	End Sub
	
	Private Sub CreateDt_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CreateDt.Enter
		CreateDt.SelectionStart = 0
		CreateDt.SelectionLength = CreateDt.MaxLength
	End Sub
	
	Private Sub CreateDt_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CreateDt.Leave
		Dim LeaveDt As String
		LeaveDt = Trim(CreateDt.Text)
		If LeaveDt <> "" And FixDate(LeaveDt) = False Then LeaveDt = ""
		CreateDt.Text = LeaveDt
	End Sub
	
	Private Sub Apod_DropDown()
		KeysEnable = False
	End Sub
	
	Private Sub Apod_LostFocus()
		KeysEnable = True
	End Sub
	
	''' <summary>
	''' The calendar dialog is modal, so Wdate has been set when ShowDialog returns; control-array
	''' index 0 fills PostDt and any other index fills CreateDt.
	''' </summary>
	Private Sub Cal_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Cal.Click
		Dim Index As Short = Cal.GetIndex(eventSender)
		Lbcalendar.ShowDialog()
		If Index = 0 Then
			PostDt.Text = Wdate
		Else
			CreateDt.Text = Wdate
		End If
		PelCode.Focus()
	End Sub

    Private Sub Trap_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Trap.Leave
        Dim CodeInitSql As ADODB.Recordset
        CodeInitSql = New ADODB.Recordset

        ' LogTrap is reset first so that a blank code, slot 0 or no match leaves it empty.
        LogTrap = ""
        If Trim(Trap.Text) = "" Then
            TrapLekt.Text = ""
            Exit Sub
        End If

        ' Field indexes used below: 0 Cepon, 1 Ctrap, 2 Ckrypt, 3 TrapPelCod, 4 TrapKxp, 5 to 8
        ' TrapAa1 to TrapAa4, 9 ClogTrap; single quotes in the code are doubled for the SQL
        ' literal.
        CodeInitSql.Open("Select Cepon,Ctrap,Ckrypt,TrapPelCod,TrapKxp," & "TrapAa1,TrapAa2,TrapAa3,TrapAa4,CompRest.ClogTrap From Company " & "Inner Join CompRest On Company.Ccode=CompRest.Ccode " & "Where Company.Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If CodeInitSql.RecordCount > 0 Then
            PelCode.Text = ""
            Kxp.Text = ""
            Faa.Text = CStr(1)
            TrapPos = -1
            For I As Byte = 0 To 3
                If Mid(CStr(CodeInitSql.Fields(2).Value), I * 20 + 1, 4) = Trap.Text Then
                    LoadTrap()
                    PelCode.Text = Trim(Mid(CStr(CodeInitSql.Fields(3).Value), I * 30 + 1, 30))
                    Kxp.Text = Trim(Mid(CStr(CodeInitSql.Fields(4).Value), I * 5 + 1, 5))
                    Faa.Text = CStr(CodeInitSql.Fields(5 + I).Value + 1)
                    If I <> 0 Then LogTrap = Trim(Mid(CStr(CodeInitSql.Fields(9).Value), (I - 1) * 28 + 1, 28))
                    TrapPos = I
                    Exit For
                End If
            Next
        End If

        ' When no slot matches, TrapPos falls back to slot 0 and the fields are loaded from its
        ' slices, without calling LoadTrap.
        If TrapPos = -1 Then
            TrapPos = 0
            PelCode.Text = Trim(Mid(CStr(CodeInitSql.Fields(3).Value), 1, 30))
            Kxp.Text = Trim(Mid(CStr(CodeInitSql.Fields(4).Value), 1, 5))
            Faa.Text = CStr(CodeInitSql.Fields(5).Value + 1)
        End If

        CodeInitSql.Close()
        CodeInitSql = Nothing
    End Sub

    ''' <summary>
    ''' A found company fills Cepon and Trap and, if Trap is not blank, runs the Trap lookup at
    ''' once; an unknown code clears all four related fields.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ccode.Leave

        Dim CodeInitSql As ADODB.Recordset
        CodeInitSql = New ADODB.Recordset

        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
            Exit Sub
        End If
        CodeInitSql.Open("Select Cepon,Ctrap From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If CodeInitSql.RecordCount > 0 Then
            Cepon.Text = CStr(CodeInitSql.Fields(0).Value)
            Trap.Text = CStr(CodeInitSql.Fields(1).Value)
            If Trim(Trap.Text) <> "" Then Trap_Leave(Trap, New System.EventArgs())
        Else
            Ccode.Text = ""
            Cepon.Text = ""
            Trap.Text = ""
            TrapLekt.Text = ""
        End If

        CodeInitSql.Close()
        CodeInitSql = Nothing
    End Sub

    Private Sub WrtTrap20022_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CompSel = True
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub

    Private Sub Find_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Find.Click

        ' The slot digit is the fifth character of the sender's name, so a button named with 0
        ' there targets Ccode and any other digit targets Trap.
        Dim Index As Short = CShort(Mid(CStr(eventSender.name), 5, 1))

        If Index = 0 Then
            Ccode.Focus()
        Else
            Trap.Focus()
        End If

        ' Focus is moved first because the F3 branch of the KeyDown handler picks the search form
        ' from the active control's name.
        WrtTrap20022_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))

    End Sub

    Private Sub WrtTrap20022_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Me.Activated

        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then Exit Sub

        ' KeyPr still equals F3 when the form is reactivated after a search form closes, so the
        ' chosen Gcode(0) or Gcode(1) is copied into the field that was focused.
        If KeyPr = Keys.F3 Then
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then
                    Ccode.Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode, New System.EventArgs())
                End If
                Etos.Focus()
            End If

            If Strings.Left(Me.ActiveControl.Name, 4) = "Trap" Then
                If Trim(Gcode(1)) <> "" Then Trap.Text = Trim(Gcode(1))
                LoadTrap()
                Pperiod(0).Focus()
            End If
        End If

        ' KeyPr is 0 on first load and after Return, arrows or F10, so those activations put focus
        ' on Ccode.
        If KeyPr = 0 Then
            Ccode.Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' A click on any control other than a Button, unless its name starts with Find, brings
        ' this form to the front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub WrtTrap20022_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        '------------------------- For all Controls, apply the same Click handler
        Dim col As New List(Of Control)
        ' GetNextControl walks the tab order, so every control, including ones nested in
        ' containers, gets the shared Click handler.
        Dim q As Control = Me.GetNextControl(Me, True)
        col.Add(q)
        Do Until q Is Nothing
            q = Me.GetNextControl(q, True)
            If Not q Is Nothing Then col.Add(q)
        Loop
        For Each ctl As Control In col
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False

        KeysEnable = True

        ' Toolbar item 1 is hidden, so Tools_ButtonClick only acts on indexes 0 and 2.
        Tools.Items(1).Visible = False
        LoadPrtImages(Me, 1, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        Etos.Text = CStr(Year(Sdate))
        Mon.Text = CStr(Month(Sdate))

        ScrStr = ""
        Faa.Text = "1"
        PostDt.Text = Format(Sdate, "dd/MM/yyyy")
        CreateDt.Text = Format(Sdate, "dd/MM/yyyy")

        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If

    End Sub

    Private Sub WrtTrap20022_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 leaves the modifier bits, for example 1 for Shift and 2 for
        ' Ctrl, so keys pressed with any modifier are ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case Shift
            Case 0
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.Return
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    Case System.Windows.Forms.Keys.Up
                        ' KeysEnable is cleared while a drop-down is open so that Up and Down stay
                        ' with the list instead of moving focus.
                        If KeysEnable = True Then
                            eventArgs.Handled = True
                            Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                            KeyCode = 0
                        End If
                    Case System.Windows.Forms.Keys.Down
                        If KeysEnable = True Then
                            eventArgs.Handled = True
                            Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                            KeyCode = 0
                        End If
                    Case System.Windows.Forms.Keys.Escape
                        eventArgs.Handled = True
                        Exodos()
                    Case System.Windows.Forms.Keys.F3
                        eventArgs.Handled = True
                        If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If

                        If Strings.Left(Me.ActiveControl.Name, 4) = "Trap" Then
                            CodeSelected = 9
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        End If
                    Case System.Windows.Forms.Keys.F10
                        eventArgs.Handled = True
                        WrtFile()
                        KeyCode = 0
                End Select
        End Select

        ' Keys that are handled set KeyCode to 0, but Escape and F3 keep their code, so KeyPr is
        ' F3 after a search is opened.
        KeyPr = KeyCode
    End Sub

    Private Sub Aa_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Faa.Enter
        Faa.SelectionStart = 0
        Faa.SelectionLength = Faa.MaxLength
    End Sub

    Private Sub Aa_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Faa.Leave
        FixNumTxt(Faa, 0, False)
        ' Zero or non-numeric input becomes 1.
        If Val(Faa.Text) = 0 Then Faa.Text = "1"
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Months outside 1 to 12 revert to the month of Sdate.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' After FixNumTxt, fewer than four characters revert to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = CStr(Year(Sdate))
        End If

    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim ToolItem As System.Windows.Forms.ToolStripItem = eventSender
        ' The clicked item's position in its owning toolbar chooses the action: 0 writes the file,
        ' 2 closes the form.
        Select Case (ToolItem.Owner.Items.IndexOf(ToolItem))
            Case 0
                WrtFile()
            Case 2
                Exodos()
        End Select
    End Sub
End Class
