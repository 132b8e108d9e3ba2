' Prints a report of employee deactivation dates or cooperation periods for a range of companies.
' Ccode(0) and Ccode(1) hold the lower and upper company codes and are checked against the Company
' table, which fills in the matching Cepon name. Ccode(2) holds a ten-character mask padded with
' '*'. F3 opens the company search form, and the code chosen there is picked up in Activated
' through the KeyPr state that KeyDown leaves behind. F10 or the toolbar calls PrtData, which
' queries ErgEnerg joined to Company and Ergaz and writes one line per employee, grouped by
' company, into an Lbprint form.
Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class CheckApenerg
    Dim RstRslt As ADODB.Recordset = New ADODB.RecordsetClass

    ''' <summary>
    ''' Last key left by KeyDown, read by Activated when the form regains focus; F3 here means a
    ''' company search was opened and its result should be fetched.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls in Load and passed to the Lbmodule navigation calls on Enter, Up and
    ''' Down.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Selecting the whole mask on entry lets typing replace the padded '*' characters instead
        ' of appending to them.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    ''' <summary>
    ''' For the bound fields an unknown code clears both the code and the name, so only existing
    ''' companies survive leaving the field; single quotes are doubled before the code goes into the
    ''' SQL text.
    ''' </summary>
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rst As ADODB.Recordset = New ADODB.RecordsetClass
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                Else
                    Rst.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rst.RecordCount > 0 Then
                        Cepon(Index).Text = Rst.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    Rst.Close()
                End If
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                ' Pads the mask back to ten characters, e.g. "AB" becomes "AB********".
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
    End Sub
    ''' <summary>
    ''' The check state also serves as the Dtype value in the PrtData query (0 unchecked, 1
    ''' checked), so this label names which kind of record will be printed.
    ''' </summary>
    Private Sub EpilChk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilChk.Click
        If EpilChk.CheckState = CheckState.Unchecked Then
            EpilChk.Text = "Ανεπενεργοποίησης"
        Else
            EpilChk.Text = "Συνεργασία"
        End If
    End Sub
    Private Sub CheckApenerg_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is set False in Load and back to True here when the form closes.
        Lbprog.CompSel = True
        RstRslt = Nothing
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The field index comes from the fifth character of the button name, e.g. "Find1" gives 1;
        ' focusing that field first makes the simulated F3 open the search for it.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        CheckApenerg_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub CheckApenerg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' F3 is still in KeyPr only when KeyDown opened the search, so the code chosen there is
        ' copied into the focused bound field, validated through Ccode_Leave, and focus moves on:
        ' from the lower bound to the upper, from the upper to the mask.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            KeyPr = 0
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                Index = Ccode.GetIndex(Me.ActiveControl)
                Ccode(Index).Text = Trim(Lbprog.Gcode(0))
                Ccode_Leave(Ccode(Index), New System.EventArgs())
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        ElseIf KeyPr = 0 Then
            ' KeyPr is 0 on first activation and after Enter, arrows or printing, so focus returns
            ' to the lower bound; any other stored key leaves focus where it is.
            Ccode(0).Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Να μην τρέξει ο κώδικας αν πατηθεί Recherce κουμπί
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub CheckApenerg_Load( _
    ByVal eventSender As System.Object, _
    ByVal eventArgs As System.EventArgs) _
    Handles MyBase.Load

        ' Βάζει το κλικ event για κάθε controls
        Dim _dynamicControls As List(Of Control) = New List(Of Control)()
        ' Walks every control in tab order, nested ones included, so the click handler below
        ' reaches all of them.
        Dim c As Control = Me.GetNextControl(Me, True)

        _dynamicControls.Add(c)
        While Not c Is Nothing

            c = Me.GetNextControl(c, True)
            If Not c Is Nothing Then
                _dynamicControls.Add(c)
            End If
        End While

        ' Να βάζουμε Focus στην Φόρμα
        For Each k As Control In _dynamicControls
            AddHandler k.Click, AddressOf ForAll_Click
        Next

        Me.Top = CInt(TwipsToPixelsY(150))
        Me.Left = CInt(TwipsToPixelsX(160))


        Lbprog.ScrStr = ""
        KeyPr = 0
        Lbprog.CompSel = False

        Tools.Items(1).Visible = False               ' Κάνει το κουμπί Print αόρατο  , δεν θα εκτυπωθεί το default  printer

        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        ' A mask that is all '*' means no pattern filter; PrtData compares against ten '*'
        ' characters to decide this.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        ' A preselected company in Scomp fills both bounds, limiting the report to that one
        ' company.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If

    End Sub
    Private Sub CheckApenerg_KeyDown( _
    ByVal eventSender As System.Object, _
    ByVal eventArgs As System.Windows.Forms.KeyEventArgs) _
    Handles Me.KeyDown

        Dim lKeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so any key pressed with Shift,
        ' Ctrl or Alt is ignored.
        Dim lShiftCtrlAlt As Short = eventArgs.KeyData \ &H10000


        If lShiftCtrlAlt = 0 Then
            Select Case lKeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    lKeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    lKeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    lKeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3 ' Search 
                    eventArgs.Handled = True
                    ' F3 acts only from a bound field; lKeyCode is not cleared, so KeyPr keeps F3
                    ' for Activated.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            With LbCompSrch
                                .MdiParent = Main
                                .Show()
                            End With
                        End If
                    End If
                Case System.Windows.Forms.Keys.F10 ' Print
                    eventArgs.Handled = True
                    PrtData()
                    lKeyCode = 0
            End Select
        End If

        KeyPr = lKeyCode

    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' Items 0 and 1 both print (item 1 is hidden in Load); item 2 closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PrtData()
            Case 2
                Exodos()
        End Select
    End Sub
    Private Sub PrtData()
        'Print Sub
        Dim Frm As Lbprint = New Lbprint
        Dim Rst As ADODB.Recordset = New ADODB.RecordsetClass
        Dim Sel As String
        Dim ErgComp As String
        Dim TempStr As String
        Dim Oria(2) As String

        On Error GoTo Err_Exec
        KeyPr = 0
        ErgComp = ""
        TempStr = ""

        Oria(0) = Ccode(0).Text
        Oria(1) = Ccode(1).Text
        Oria(2) = Ccode(2).Text
        FixOria(Oria(0), Oria(1), Oria(2), 10)

        ' Keeps active companies, records whose Dtype matches the check box, employees with
        ' EypalOrom up to 2, and company codes inside the two bounds.
        Sel = "Select ErgEnerg.Ccode,ErgEnerg.Ecode,Dapenerg,Denerg,Eepon,Eonoma,Company.Cepon,Dphours From (ErgEnerg Inner Join Company On ErgEnerg.Ccode=Company.Ccode) Inner Join Ergaz On ErgEnerg.Ccode=Ergaz.Ccode and ErgEnerg.Ecode=ergaz.Ecode" & _
              " Where Company.Cactive=1 And Dtype=" & EpilChk.CheckState & " And Ergaz.EypalOrom<=2 And ErgEnerg.Ccode>='" & Replace(Oria(0), "'", "''") & "' And ErgEnerg.Ccode<='" & Replace(Oria(1), "'", "''") & "'"
        ' The Like filter is added only when the mask differs from ten '*' characters.
        If Ccode(2).Text <> New String("*", 10) Then
            Sel = Sel & " And ErgEnerg.Ccode Like '" & Replace(Oria(2), "'", "''") & "'"
        End If
        Sel = Sel & " Order By Ergaz.Ccode,Ergaz.Eepon,ErgEnerg.Dapenerg"
        ' Δημιουργεί RecordSet
        Rst.Open(Sel, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

        If Rst.RecordCount > 0 Then
            ' Start print
            Frm.MdiParent = Main
            Frm.Show()
            Frm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")

            Rst.MoveFirst()

            Do
                ' A company break happens on the first row and whenever the code changes; every
                ' group but the first is preceded by a separator line, then the company name
                ' padded to 75 columns.
                If ErgComp <> Rst.Fields(0).Value Or ErgComp = "" Then
                    If ErgComp <> "" Then
                        Frm.PutLine(New String(" ", 73) & "1^   ", "")
                    End If

                    Frm.PutLine(Rst.Fields(6).Value & New String(" ", 75 - Len(Rst.Fields(6).Value)) & "1^   ", Rst.Fields(0).Value)
                End If

                ' Dates are stored as eight-character yyyymmdd text; Mid rearranges each into
                ' dd/mm/yyyy, and surname and first name are padded to 31 and 16 columns.
                TempStr = Rst.Fields(4).Value & New String(" ", 31 - Len(Rst.Fields(4).Value)) & Rst.Fields(5).Value & New String(" ", 16 - Len(Rst.Fields(5).Value)) & Mid(Rst.Fields(2).Value, 7, 2) & "/" & Mid(Rst.Fields(2).Value, 5, 2) & "/" & Mid(Rst.Fields(2).Value, 1, 4) & "  " & _
                  Mid(Rst.Fields(3).Value, 7, 2) & "/" & Mid(Rst.Fields(3).Value, 5, 2) & "/" & Mid(Rst.Fields(3).Value, 1, 4) & "  "

                If EpilChk.CheckState = CheckState.Checked Then
                    ' Dphours is held in hundredths, e.g. 1250 prints as 12.50, and appears only
                    ' in the cooperation report that has the % column.
                    TempStr = TempStr & " " & Format(Rst.Fields(7).Value / 100, "#0.00")

                End If

                ' The second argument builds a key from the company code padded to 47 and to 10
                ' columns, followed by the employee code padded to 10.
                Frm.PutLine(TempStr & "2    ", Rst.Fields(0).Value & New String(" ", 47 - Len(Rst.Fields(0).Value)) & _
                            Rst.Fields(0).Value & New String(" ", 10 - Len(Rst.Fields(0).Value)) & _
                            Rst.Fields(1).Value & New String(" ", 10 - Len(Rst.Fields(1).Value)))
                ErgComp = Rst.Fields(0).Value
                Rst.MoveNext()
            Loop Until Rst.EOF
            If EpilChk.CheckState = CheckState.Unchecked Then
                Frm.FixTitles("Ημερομηνίες Απενεργοποίησης Εργαζομένων", 0, False)
            Else
                Frm.FixTitles("Ημερομηνίες Συνεργασίας Εργαζομένων", 0, False)
            End If

            Frm.FixTitles("Εταιρεία                                 |", 1, True)
            If EpilChk.CheckState = CheckState.Unchecked Then
                Frm.FixTitles("Επώνυμο                       |Ονομα          |Απεν/ποίηση|Ενεργοποίηση|", 2, True)
            Else
                Frm.FixTitles("Επώνυμο                       |Ονομα          |Ημ/νια Από |Ημ/νία Εως  |  %  |", 2, True)
            End If

            ' The line width grows from 73 to 78 when the % column is printed.
            Frm.Initprint(73 + IIf(EpilChk.CheckState = CheckState.Checked, 5, 0), 3, 0.0, 0, True, True, False, "", "Demo Company", "")
            Frm.PictPages()
        Else
            ' No matching rows gives message 18 and opens no print form.
            ErrMess(18, "", "", 0)
        End If
        Rst.Close()
        Rst = Nothing

        On Error GoTo 0
        Exit Sub

Err_Exec:
        ' Any runtime error in PrtData ends up here; the message is shown and nothing more is
        ' printed.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' After the message, the print is abandoned.
        Exit Sub
    End Sub
End Class
