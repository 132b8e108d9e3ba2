' Prints a report of employees whose computed retroactive amount or deduction total for a chosen
' year and month is non-zero, limited to a company code range and an optional 10-character code
' mask. Ccode_Leave checks each typed code against the Company table and shows its name in the
' matching Cepon box. F3 opens the company search form, and KeyPr remembers that key. When the
' form is activated again, the Activated handler copies Gcode(0) into the focused code box.
' PrtData runs from F10 or the toolbar: it reads employees joined to company names, computes each
' one through a Kinrec and helper routines, and sends the lines to an Lbprint window.
#Region "Imports"
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

#End Region

Public Class CheckAnadr

    ''' <summary>
    ''' Last key code handled by KeyDown, or 0 after navigation and printing keys. Activated reads
    ''' it to tell a return from the F3 search form apart from a normal activation.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Filled by CountCtrls in Load and passed to the Lbmodule navigation calls so Enter, Up and
    ''' Down can move between fields.
    ''' </summary>
    Dim FldCnt As Short

#Region "Events"

    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)

        ' Only the mask box (index 2) selects its whole text on entry. Boxes 0 and 1 are the lower
        ' and upper company codes.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If

    End Sub

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Adoc As New ADODB.Recordset

        ' Boxes 0 and 1 must hold an existing company code. A blank box clears its name. An
        ' unknown code blanks both the code and the name, so PrtData never receives an unmatched
        ' bound.
        Select Case Index
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If

                ' Single quotes are doubled so the typed code stays one SQL string literal.
                Adoc.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                If Adoc.RecordCount > 0 Then

                    Cepon(Index).Text = Adoc.Fields(0).Value

                Else
                    Ccode(Index).Text = ""
                    Cepon(Index).Text = ""
                End If

                Adoc.Close()

            ' The mask is trimmed and padded with '*' to ten characters, so "AB" becomes
            ' "AB********".
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & _
                    New String("*", 10 - Len(Ccode(2).Text))
        End Select

        Adoc = Nothing

    End Sub

    Private Sub CheckAnadr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' CompSel is cleared in Load and set here when the form closes.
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

        ' After FixNumTxt, a year shorter than four characters, such as "24", is replaced by the
        ' year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If

    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)

        ' Only months above 12 revert to the month of Sdate. An entry of 0 is left as it is.
        If Val(Mon.Text) > 12 Then
            Mon.Text = Month(Sdate)
        End If

    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The box index is the fifth character of the button name, so a button named "Find1"
        ' targets Ccode(1). Focusing that box first lets the simulated F3 pass the Ccode check in
        ' KeyDown and open the search form.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))

        Ccode(Index).Focus()

        CheckAnadr_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))

    End Sub

    Private Sub CheckAnadr_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Index As Short

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' F3 in KeyPr means the search form was opened from a code box. A non-blank Gcode(0) is
        ' taken as the chosen code and validated through Ccode_Leave. Focus then moves from box 0
        ' to box 1, or from box 1 to the mask.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Index = Ccode.GetIndex(ActiveControl)
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
            ' KeyPr is reset so later activations do not repeat the copy. Any other non-zero KeyPr
            ' leaves focus alone.
            KeyPr = 0

        ElseIf KeyPr = 0 Then
            Ccode(0).Focus()
        End If

    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Prevents Form Activated event to occur
        'only when  click event is not the results of a find new case search

        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is System.Windows.Forms.Button Then
            'Activate here Intentionally
            Me.Activate()

        End If

    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.Activate()

    End Sub

    Private Sub CheckAnadr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim aControls As New List(Of Control)
        ' GetNextControl walks the controls in tab order, including those inside containers, until
        ' it returns Nothing.
        Dim aControl As Control = Me.GetNextControl(Me, True)
        aControls.Add(aControl)
        Do While Not aControl Is Nothing
            aControl = Me.GetNextControl(aControl, True)
            If Not aControl Is Nothing Then
                aControls.Add(aControl)
            End If
        Loop
        '//-----------------------------------------------
        '//applies the same click event to all controls.
        '//-----------------------------------------------
        For Each aControl In aControls
            ' Every control gets ForAll_Click, so clicks on labels and similar controls reactivate
            ' the form.
            AddHandler aControl.Click, AddressOf ForAll_Click
        Next

        ' Places the form at fixed twip offsets converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0
        CompSel = False

        Tools.Items(1).Visible = False

        LoadPrtImages(Me, 0, ImgLst, Tools)
        FixColors(Me)
        'Fills FldCnt with the number of the controls on form
        CountCtrls(Me, FldCnt)

        Etos.Text = Year(Sdate)
        Mon.Text = Month(Sdate)
        ' The mask starts as MaxLength asterisks. PrtData skips the mask filter only when the box
        ' holds exactly ten '*'.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)

        ' A preset Scomp makes both bounds the same company. Ccode_Leave is called directly to
        ' fill in the names.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If

    End Sub

    Private Sub CheckAnadr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits. Shift+Enter gives 1 and is
        ' ignored, so only unmodified keys are handled.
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
                ' F3 opens the company search only from boxes 0 or 1. KeyCode stays F3 so KeyPr
                ' tells Activated to collect the result; elsewhere KeyCode is cleared.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" _
                       AndAlso Ccode.GetIndex(ActiveControl) <= 1 Then

                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()

                    Else
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0

            End Select
        End If
        ' Stored for the Activated handler.
        KeyPr = KeyCode

    End Sub

    'Prints report prepare from table information
    Private Sub PrtData()
        Dim Aprint As New Lbprint
        Dim RecEmp As New ADODB.Recordset
        Dim Apar As Kinrec
        Dim Emp As String
        Dim Str As String
        Dim SqlStr As String
        Dim Onom As String
        Dim Dstr As String
        Dim Donom As String
        Dim ErrDate As String
        Dim Count As Integer
        Dim First As Boolean
        Dim HasData As Boolean
        Dim Smint(2) As String

        KeyPr = 0
        Emp = ""
        Str = ""

        Apar.Initialize()
        ' Parameters are loaded for the selected year before any employee is computed.
        Lbprog.LoadParam(Val(Etos.Text))

        Smint(0) = Ccode(0).Text
        Smint(1) = Ccode(1).Text
        Smint(2) = Ccode(2).Text

        ' FixOria works on copies of the three box texts, so the form shows what the user typed
        ' while the query uses the adjusted strings.
        FixOria(Smint(0), Smint(1), Smint(2), 10)

        '////Open Selection
        SqlStr = "Select Ergaz.*,Company.Cepon From Ergaz" & _
              " Inner Join Company On Ergaz.Ccode=Company.Ccode" & _
                " Where Eoikodom=0 And Ergaz.Ccode>='" & Replace(Smint(0), "'", "''") & _
                "' And Ergaz.Ccode<='" & Replace(Smint(1), "'", "''") & "'"

        ' The range is inclusive on both ends. Rows come ordered by company code and then employee
        ' code, which the grouping in the loop depends on.
        If Ccode(2).Text <> New String("*", 10) Then
            SqlStr = SqlStr & " And Ergaz.Ccode Like '" & Replace(Smint(2), "'", "''") & "'"
        End If
        SqlStr = SqlStr & " Order By Ergaz.Ccode,Ergaz.Ecode"

        '//-------------------------------------

        RecEmp.Open(SqlStr, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' The loop tracks two flags. First means the current group already has a header and at
        ' least one detail line. HasData means anything has been printed at all.
        If RecEmp.RecordCount > 0 Then
            RecEmp.MoveFirst()
            First = False
            HasData = False
            Progbar.Maximum = RecEmp.RecordCount
            Do
                ' When the column 0 value changes after a printed group, a blank line tagged "1^"
                ' closes that group. First is reset so the next qualifying employee prints a new
                ' header.
                If Emp <> RecEmp.Fields(0).Value And Emp <> "" And First Then
                    Aprint.PutLine(New String(" ", 89) & "1^   ", "")
                    First = False
                End If
                Emp = RecEmp.Fields(0).Value

                ' Rows whose field 103 equals 3 are skipped entirely.
                If RecEmp.Fields(103).Value <> 3 Then
                    '//Diabazei tis apodoxes apo tis ergasimes meres 
                    LoadOneDates(RecEmp.Fields(0).Value, RecEmp.Fields(1).Value, _
                           Val(Etos.Text), Val(Mon.Text), Dstr, Donom, ErrDate)
                    '//AFTO GIA NA MIN VGAZEI LATHOS STIN RESTART
                    If (Val(VB.Left(Dstr, 4)) < Val(Etos.Text) _
                       Or (Val(VB.Left(Dstr, 4)) = Val(Etos.Text) And _
                        Val(Mid(Dstr, 5, 2)) <= Val(Mon.Text))) And Dstr <> "" Then
                        ' Reached only for a non-empty Dstr whose first six characters, read as
                        ' year and month, are not after the selection. With Dstr "202303" and year
                        ' 2023, month 5 passes and month 2 fails.
                        Apar.Ketos = Val(Etos.Text)
                        Apar.Kmonth = Val(Mon.Text)
                        Apar.Kapod = 8
                        LoadKinErg(Apar, RecEmp, True, False, True, False, False)
                        '//8/12/2007 den einai sosto se periptosi pou tha ginei rStart
                        Apar.KanEt(0) = Val(Etos.Text)
                        Apar.KanEt(1) = Val(Etos.Text)
                        Apar.KanMon(0) = 1
                        Apar.KanMon(1) = Val(Mon.Text) - 1
                        CalcAPI(Apar, False, False, False)
                        Count = 0
                        ' Count adds column 0 of KergazAx and KergodAx over all twelve rows, then
                        ' subtracts Keee and Kmee(0).
                        For ctr As Byte = 0 To 11
                            Count = Count + _
                               Apar.KergazAx(ctr, 0) + Apar.KergodAx(ctr, 0)
                        Next ctr
                        Count = Count - Apar.Keee - Apar.Kmee(0)

                        ' Employees with both totals at zero are left out. The report window is
                        ' shown and titled only when the first line is printed.
                        If Apar.Kanadrom <> 0 Or Count <> 0 Then
                            If Not HasData Then
                                Aprint.MdiParent = Main
                                Aprint.Show()
                                Aprint.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")
                            End If
                            ' The company header carries the last field of the row, Company.Cepon,
                            ' padded to 89 characters and tagged "1".
                            If Not First Then _
                             Aprint.PutLine(RecEmp.Fields(RecEmp.Fields.Count - 1).Value & _
                                                 New String(" ", 89 - Len(RecEmp.Fields(RecEmp.Fields.Count - 1).Value)) & "1    " _
                                             , RecEmp.Fields(0).Value & _
                                                 New String(" ", 47 - Len(RecEmp.Fields(0).Value)))
                            Str = RecEmp.Fields(2).Value & _
                                 New String(" ", 31 - Len(RecEmp.Fields(2).Value)) & _
                                  RecEmp.Fields(3).Value & _
                                   New String(" ", 16 - Len(RecEmp.Fields(3).Value)) & _
                                     RecEmp.Fields(5).Value & _
                                     New String(" ", 16 - Len(RecEmp.Fields(5).Value))

                            ' Amounts are held in hundredths, so 123456 prints as "1,234.56",
                            ' right-aligned in 12 characters. A value too wide for 12 characters
                            ' prints as twelve asterisks.
                            Onom = Format(Apar.Kanadrom / 100, "#,###,##0.00")
                            If Len(Onom) > 12 Then
                                Onom = New String("*", 12)
                            Else
                                Onom = New String(" ", 12 - Len(Onom)) & Onom
                            End If
                            Str = Str & Onom

                            Onom = Format(Count / 100, "#,###,##0.00")
                            If Len(Onom) > 12 Then
                                Onom = New String("*", 12)
                            Else
                                Onom = New String(" ", 12 - Len(Onom)) & Onom
                            End If
                            Str = Str & " " & Onom

                            ' The detail line is tagged "2". Its second argument is built from the
                            ' column 0 and column 1 values padded to fixed widths.
                            Aprint.PutLine(Str & "2    ", RecEmp.Fields(0).Value & _
                                            New String(" ", 47 - Len(RecEmp.Fields(0).Value)) & _
                                                RecEmp.Fields(0).Value & _
                                            New String(" ", 10 - Len(RecEmp.Fields(0).Value)) & _
                                                RecEmp.Fields(1).Value & _
                                            New String(" ", 10 - Len(RecEmp.Fields(1).Value)))
                            First = True
                            HasData = True
                        End If
                    End If
                End If

                ' The progress bar advances once per record. DoEvents runs every 25 records to
                ' keep the window responsive during long runs.
                Progbar.Value = Progbar.Value + 1
                RecEmp.MoveNext()
                If Progbar.Value Mod 25 = 0 Then Windows.Forms.Application.DoEvents()

            Loop Until RecEmp.EOF
            ' Titles are set and pages built only when at least one line was printed.
            If HasData Then
                Aprint.FixTitles("Ελεγχος Αναδρομικών" & _
                                " (Ετους : " & Etos.Text & " Μήνας :" & Mon.Text & ")", 0, False)

                Aprint.FixTitles("Εταιρεία                                                                                |", 1, True, 1)
                Aprint.FixTitles("Επώνυμο                       |Ονομα          |Πατρώνυμο      |    Αποδοχές|   Κρατήσεις|", 2, True)
                Aprint.Initprint(89, 3, 0, 0, True, True, False, "", "Example Ltd", "")
                Aprint.PictPages()
            End If
        End If
        RecEmp.Close()
        Progbar.Value = 0
        ' Message 18 is shown whenever nothing was printed, including when the query returned no
        ' rows.
        If Not HasData Then ErrMess(18, "", "", 0)

        RecEmp = Nothing

    End Sub
#End Region

#Region "Tools"
    ''' <summary>
    ''' Toolbar position 0 or 1 sets PopSelected to 1 or 2 before printing, and position 2 closes
    ''' the form. Load hides position 1.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)

        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                PrtData()

            Case 2
                Exodos()
        End Select

    End Sub
#End Region

End Class
