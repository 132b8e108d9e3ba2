' Edits one MisEso row, which pairs a company code checked on the MisCon connection (Ccode1) with
' a company, product, Parast entry and ten Ypo codes checked on the EsoCon connection. Each Leave
' handler looks the typed code up through the shared Rslt recordset and either shows its
' description or blanks an unknown code; leaving Ccode1 also pulls any saved row back in through
' LoadRest. F3, or a Find button, opens a search form and records the key in Keypr, so the next
' Activated copies the pick from Gcode into the focused field. SaveBut packs the ten code pairs
' into fixed-width strings and inserts or updates the row keyed by Ccode1.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Collections.Generic

Public Class MisEsoDt
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' One recordset serves every lookup; each user opens and closes it before returning, so no two
    ''' lookups may be open on it at once.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Keypr holds the last key KeyDown saw (zeroed for Return, Up, Down and F10); Activated reads
    ''' it to tell a return from a search window apart from the first activation.
    ''' </summary>
    Dim Keypr, FldCnt As Short
    ''' <summary>
    ''' True only when the last LoadRest or SaveBut found a MisEso row for Ccode1; DelBut deletes
    ''' nothing unless it is set.
    ''' </summary>
    Dim Exists As Boolean
    ''' <summary>
    ''' Loop counter shared by ClrAll, LoadRest, SaveBut and the F3 pop-up walk.
    ''' </summary>
    Dim I As Byte
	
    ''' <summary>
    ''' Doubles each single quote so the value stays inside its SQL string literal, e.g. a'b becomes
    ''' a''b.
    ''' </summary>
    Private Function SqlTxt(ByVal Txt As String) As String
        Return Replace(Txt, "'", "''")
    End Function
	
	Private Sub Ccode1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode1.Leave
        ' Rslt is set to Nothing while the form closes, so a focus change then makes this handler
        ' do nothing.
        If IsNothing(Rslt) Then Exit Sub
        If Trim(Ccode1.Text) = "" Then
            Cepon1.Text = ""
        Else
            ' A keyset, read-only cursor is used here. A forward-only
            ' cursor would report RecordCount as -1.
            Rslt.Open("Select Cepon From Company Where Ccode='" & SqlTxt(Trim(Ccode1.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            ' An unknown code blanks both the code and its description rather than keeping an
            ' unmatched value.
            If Rslt.RecordCount > 0 Then
                Cepon1.Text = Rslt.Fields(0).Value
            Else
                Ccode1.Text = ""
                Cepon1.Text = ""
            End If
            Rslt.Close()
            ' Runs even when the code was unknown and blanked, in which case LoadRest searches for
            ' an empty Ccode1.
            Call LoadRest()
        End If
	End Sub
	
	Private Sub Ccode2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode2.Leave
        If IsNothing(Rslt) Then Exit Sub
        If Trim(Ccode2.Text) = "" Then
            Cepon2.Text = ""
        Else
            ' The description shown is Cepon and Conoma joined by one space, each with trailing
            ' blanks removed.
            Rslt.Open("Select Rtrim(Cepon) + ' ' + Rtrim(Conoma) From Company Where Ccode='" & SqlTxt(Trim(Ccode2.Text)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rslt.RecordCount > 0 Then
                Cepon2.Text = Rslt.Fields(0).Value
            Else
                Ccode2.Text = ""
                Cepon2.Text = ""
            End If
            Rslt.Close()
        End If
	End Sub
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
        If Exists Then
            MisCon.Execute("Delete From MisEso Where Ccode1='" & SqlTxt(Ccode1.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
            Call ClrAll()
        End If
	End Sub
	
	Private Sub ParCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ParCod.Leave
        If IsNothing(Rslt) Then Exit Sub
        ' The entry must belong to the company in Ccode2; on a match ParPer receives its ParMax
        ' value.
        Rslt.Open("Select ParCod,ParMax From Parast Where Ccode='" & SqlTxt(Ccode2.Text) & "' And ParCod='" & SqlTxt(ParCod.Text) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            ParCod.Text = Rslt.Fields(0).Value
            ParPer.Text = Rslt.Fields(1).Value
        Else
            ParCod.Text = ""
            ParPer.Text = ""
        End If
        Rslt.Close()
	End Sub
	
	Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        If IsNothing(Rslt) Then Exit Sub
        If Trim(Pcode.Text) = "" Then
            Pname.Text = ""
        Else
            ' Products are looked up within the company in Ccode2, so Ccode2 must be filled first
            ' for a match.
            Rslt.Open("Select Rtrim(Pname1)+' '+Rtrim(Pname2) From Pro Where Ccode='" & SqlTxt(Trim(Ccode2.Text)) & "' And Pcode='" & SqlTxt(Trim(Pcode.Text)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rslt.RecordCount > 0 Then
                Pname.Text = Rslt.Fields(0).Value
            Else
                Pcode.Text = ""
                Pname.Text = ""
            End If
            Rslt.Close()
        End If
	End Sub
	
	Private Sub Mypo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mypo.Leave
        If IsNothing(Rslt) Then Exit Sub
        ' Mypo is a control array; GetIndex gives which of the ten boxes fired, and a blank box is
        ' left as it is.
        Dim Index As Short = Mypo.GetIndex(eventSender)
        If Trim(Mypo(Index).Text) = "" Then Exit Sub
        ' The code must exist in Ypo for the Ccode1 company on MisCon, otherwise the box is
        ' cleared.
        Rslt.Open("Select Ycode From Ypo Where Ccode='" & SqlTxt(Trim(Ccode1.Text)) & "' And Ycode='" & SqlTxt(Trim(Mypo(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount <= 0 Then Mypo(Index).Text = ""
        Rslt.Close()
	End Sub
	
	Private Sub Eypo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eypo.Leave
        If IsNothing(Rslt) Then Exit Sub
        Dim Index As Short = Eypo.GetIndex(eventSender)
        If Trim(Eypo(Index).Text) = "" Then Exit Sub
        ' Same check as Mypo_Leave, but against the Ccode2 company on EsoCon.
        Rslt.Open("Select Ycode From Ypo Where Ccode='" & SqlTxt(Trim(Ccode2.Text)) & "' And Ycode='" & SqlTxt(Trim(Eypo(Index).Text)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount <= 0 Then Eypo(Index).Text = ""
        Rslt.Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index comes from characters 5 and 6 of the button name, e.g. Find12 gives 12 and
        ' focuses Mypo(8), Find3 gives 3 and focuses ParCod.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 2))
        Select Case Index
            Case 0 : Ccode1.Focus()
            Case 1 : Ccode2.Focus()
            Case 2 : Pcode.Focus()
            Case 3 : ParCod.Focus()
            Case 4 To 13
                Mypo(Index - 4).Focus()
            Case 14 To 23
                Eypo(Index - 14).Focus()
        End Select
        ' Sends a synthetic F3 so the search for the newly focused field opens and Keypr is left
        ' at F3 for the next Activated.
        MisEsoDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub Exodos()
		' Queues Close to run after the current event handler returns instead of closing from
		' inside it.
		BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
	End Sub
	
	Private Sub MisEsoDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim Index As Short
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Without an open connection, the form
        ' closes.
        If EsoCon.State <> ADODB.ObjectStateEnum.adStateOpen Then
            Call Exodos()
            Exit Sub
        End If
        ' When the form is reactivated after a search window, the chosen value is
        ' taken from Gcode for the field that had focus.
        If Keypr = System.Windows.Forms.Keys.F3 Then
            ' Each branch copies the pick, runs the field's Leave logic where there is one, then
            ' moves focus on: Ccode1 to Ccode2 to Pcode to ParCod to Ccode1, and Mypo(i) to
            ' Eypo(i) to Mypo(i+1).
            Select Case VB.Left(ActiveControl.Name, 6)
                Case "Ccode1"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode1.Text = Trim(Gcode(0))
                        Ccode1_Leave(Ccode1, New System.EventArgs())
                    End If
                    Ccode2.Focus()
                Case "Ccode2"
                    If Trim(Gcode(40)) <> "" Then
                        Ccode2.Text = Trim(Gcode(40))
                        Ccode2_Leave(Ccode2, New System.EventArgs())
                    End If
                    Pcode.Focus()
                Case "Pcode"
                    If Trim(Gcode(41)) <> "" Then
                        ' Only characters 11 to 20 of the picked value are taken as the product
                        ' code.
                        Pcode.Text = Trim(Mid(Gcode(41), 11, 10))
                        Call Pcode_Leave(Pcode, New System.EventArgs())
                    End If
                    ParCod.Focus()
                Case "ParCod"
                    Call Pcode_Leave(Pcode, New System.EventArgs())
                    Ccode1.Focus()
                Case Else
                    If VB.Left(ActiveControl.Name, 4) = "Mypo" Then
                        Index = Mypo.GetIndex(ActiveControl)
                        ' Only characters 11 to 14 of the picked value are taken, matching the
                        ' four-character width used when saving.
                        If Trim(Gcode(5)) <> "" Then Mypo(Index).Text = Trim(Mid(Gcode(5), 11, 4))
                        Eypo(Index).Focus()
                    ElseIf VB.Left(ActiveControl.Name, 4) = "Eypo" Then
                        Index = Eypo.GetIndex(ActiveControl)
                        If Trim(Gcode(45)) <> "" Then Eypo(Index).Text = Trim(Mid(Gcode(45), 11, 4))
                        ' The last Eypo box (index 9) wraps focus back to Ccode1.
                        If Index < 9 Then Mypo(Index + 1).Focus() Else Ccode1.Focus()
                    End If
            End Select
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 only from Load until the first key press, so the first activation starts in
        ' Ccode1.
        If Keypr = System.Windows.Forms.Keys.None Then Ccode1.Focus()
	End Sub
	
	Private Sub MisEsoDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clearing Rslt stops the Leave handlers from querying while the form closes.
        Rslt = Nothing
        Call EsoDisCon()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on any control except buttons and controls named Find bring this form to the
        ' front.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
	
	
	Private Sub MisEsoDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrorHandler

        ' Walks the tab order from the form and hooks ForAll_Click to every control found.
        Dim Liste As New List(Of Control)
        Dim ctrl As Control = MyBase.GetNextControl(Me, True)
        Liste.Add(ctrl)
        While (ctrl IsNot Nothing)
            ctrl = MyBase.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then Liste.Add(ctrl)
        End While
        For Each c As Control In Liste
            AddHandler c.Click, AddressOf ForAll_Click
        Next c
        Keypr = 0
        ' Places the form near the top-left corner, converting twips to pixels.
        Left = VB6.TwipsToPixelsX(10) : Top = VB6.TwipsToPixelsY(50)
        FixColors(Me)
        ' FldCnt is handed to CountCtrls here and later to the Lbmodule navigation calls in
        ' KeyDown.
        Call CountCtrls(Me, FldCnt)
        ' The EsoCon connection is opened only when LoadEsoAppl returns True; if it is not open,
        ' Activated closes the form.
        If LoadEsoAppl() Then Call EsoConn()
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Shows the error and continues with the statement after the one that failed, so loading
        ' finishes.
        Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Call Me.Close()
	End Sub
	
	Private Sub MisEsoDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                ' Return and Down both move to the next field by tab index; Up moves back.
                Call Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Call Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.F3 'Αναζήτηση
                eventArgs.Handled = True
                If VB.Left(ActiveControl.Name, 6) = "Ccode1" Then
                    ' Search forms open as MDI children of Main; their pick is read back in
                    ' Activated through Gcode.
                    LbCompSrch.MdiParent = Main
                    LbCompSrch.Show()
                End If
                If VB.Left(ActiveControl.Name, 6) = "Ccode2" Then
                    LbCompEsoSrch.MdiParent = Main
                    LbCompEsoSrch.Show()
                End If
                ' Product, Parast and Eypo searches need Ccode2, and Mypo needs Ccode1, since each
                ' result is limited to that company.
                If VB.Left(ActiveControl.Name, 5) = "Pcode" And Trim(Ccode2.Text) <> "" Then
                    ProEsoSrch.MdiParent = Main
                    ProEsoSrch.Show()
                End If
                If VB.Left(ActiveControl.Name, 6) = "ParCod" And Trim(Ccode2.Text) <> "" Then
                    ' Parast entries are listed in a modal pop-up instead of a search form, and
                    ' the pick is applied here directly.
                    Rslt.Open("Select ParCod,ParMax From Parast Where Ccode='" & SqlTxt(Ccode2.Text) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount > 0 Then
                        PopStr = ""
                        Rslt.MoveFirst()
                        Do While Not Rslt.EOF
                            ' Builds a pipe-separated list, e.g. two rows give "A 5|B 7|".
                            PopStr = PopStr & Rslt.Fields(0).Value & " " & Rslt.Fields(1).Value & "|"
                            Rslt.MoveNext()
                        Loop
                        If PopStr <> "" Then
                            LbPopUp.ShowDialog()
                            ' PopSelected counts from 1 and 0 means nothing was chosen; choosing 2
                            ' moves one row past the first.
                            If PopSelected <> 0 Then
                                Rslt.MoveFirst()
                                For I = 1 To PopSelected - 1
                                    Rslt.MoveNext()
                                Next
                                If Not Rslt.EOF Then
                                    ParCod.Text = Rslt.Fields(0).Value
                                    ParPer.Text = Rslt.Fields(1).Value
                                End If
                            End If
                        End If
                    End If
                    Rslt.Close()
                End If
                If VB.Left(ActiveControl.Name, 4) = "Mypo" And Trim(Ccode1.Text) <> "" Then
                    YpoSrch.MdiParent = Main
                    YpoSrch.Show()
                End If
                If VB.Left(ActiveControl.Name, 4) = "Eypo" And Trim(Ccode2.Text) <> "" Then
                    YpoEsoSrch.MdiParent = Main
                    YpoEsoSrch.Show()
                End If
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ' Escape closes the form when Ccode1 is empty, otherwise clears the entry.
                If Trim(Ccode1.Text) = "" Then
                    Call ExitBut_Click(ExitBut, New System.EventArgs())
                Else
                    Call ClrAll()
                End If
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Escape and F3 keep their key code here; the other handled keys store 0.
        Keypr = KeyCode
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        On Error GoTo ErrorHandler
        Dim Mypos, Eypos As String
        Mypos = "" : Eypos = ""
        For I = 0 To 9
            ' Each code is right-padded to four characters, so the ten boxes give a 40-character
            ' string, e.g. "12" becomes "12  ".
            Mypos = Mypos & Mypo(I).Text & New String(" ", 4 - Len(Mypo(I).Text))
            Eypos = Eypos & Eypo(I).Text & New String(" ", 4 - Len(Eypo(I).Text))
        Next
        If Trim(Ccode1.Text) = "" Or Trim(Ccode2.Text) = "" Or Trim(Pcode.Text) = "" Or Trim(ParCod.Text) = "" Or Mypos = "" Or Eypos = "" Then
            ErrMess(11, "", "", 0)
            Exit Sub
        End If
        ' Exists is read again for the current Ccode1, since the field may have changed after
        ' the last LoadRest.
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = "Select Ccode1 From MisEso Where Ccode1=?"
        ' The key is passed as a varchar parameter of size 10 instead of being placed into the SQL
        ' text.
        Cmd.Parameters.Append(Cmd.CreateParameter("Ccode1", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Trim(Ccode1.Text)))
        Rslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Exists = Rslt.RecordCount > 0
        Rslt.Close()
        ' An existing row is updated in place; otherwise a new row is inserted under Ccode1.
        If Exists Then
            MisCon.Execute("Update MisEso Set Ccode2='" & SqlTxt(Ccode2.Text) & "',Pcode='" & SqlTxt(Pcode.Text) & "',ParCod='" & SqlTxt(ParCod.Text) & "',MisYpo='" & SqlTxt(Mypos) & "',EsoYpo='" & SqlTxt(Eypos) & "' Where Ccode1='" & SqlTxt(Ccode1.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("Insert Into MisEso (Ccode1,Ccode2,Pcode,ParCod,MisYpo,EsoYpo) Values ('" & SqlTxt(Ccode1.Text) & "','" & SqlTxt(Ccode2.Text) & "','" & SqlTxt(Pcode.Text) & "','" & SqlTxt(ParCod.Text) & "','" & SqlTxt(Mypos) & "','" & SqlTxt(Eypos) & "')", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Clearing after a save leaves the form ready for the next Ccode1.
        Call ClrAll()
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' Any failure is reported and execution resumes after the failing statement.
        Resume Next
	End Sub
	
	Private Sub ClrAll()
		Ccode1.Text = ""
		Ccode2.Text = ""
		Pcode.Text = ""
		ParCod.Text = ""
		Cepon1.Text = ""
		Cepon2.Text = ""
		Pname.Text = ""
		ParPer.Text = ""
		' Focus moves to Ccode1 before the twenty Ypo boxes are emptied.
		Ccode1.Focus()
        For I = 0 To 9
            Mypo(I).Text = ""
            Eypo(I).Text = ""
        Next
	End Sub
	
	Private Sub LoadRest()
		Exists = False
		' Reads the saved mapping for Ccode1; the two Ypo strings are split back into ten
		' four-character slots.
		Rslt.Open("Select Ccode2,Pcode,ParCod,MisYpo,EsoYpo From MisEso Where Ccode1='" & SqlTxt(Trim(Ccode1.Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Ccode2.Text = Trim(Rslt.Fields(0).Value)
            Pcode.Text = Trim(Rslt.Fields(1).Value)
            ParCod.Text = Trim(Rslt.Fields(2).Value)
            For I = 0 To 9
                Mypo(I).Text = Trim(Mid(Rslt.Fields(3).Value, I * 4 + 1, 4))
                Eypo(I).Text = Trim(Mid(Rslt.Fields(4).Value, I * 4 + 1, 4))
            Next
            Exists = True
        End If
		' Rslt must be closed before the Leave handlers below run, because each of them opens it
		' again.
		Rslt.Close()
		If Exists Then
			' Rerunning the Leave logic fills Cepon2, Pname and ParPer for the loaded codes, and
			' blanks any code no longer found.
			Call Ccode2_Leave(Ccode2, New System.EventArgs())
			Call Pcode_Leave(Pcode, New System.EventArgs())
			Call ParCod_Leave(ParCod, New System.EventArgs())
		End If
	End Sub
End Class
