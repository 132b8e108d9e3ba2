' Lets the user pick a year and a company, then builds a fixed-width export file from that
' company's Ypoxr rows and either reports it ready or hands it on for sending. WrtFl drives the
' work: it reads the Company/CompRest row, totals the Ypoxr amounts, then calls WrtTotal for the
' header, company and totals records and WrtOne for each detail record, all written to file number
' 1. The file is zipped with 7za; PopSelected, set by the toolbar or the right-click menu, then
' decides between a message and Transfer. Transfer collects credentials and settings into shared
' variables before opening InterOristRst.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class YpoxrFl
    ''' <summary>
    ''' Last key code left by KeyDown; it is 0 after Load and after Enter, Down, Up or F10, and any
    ''' other key leaves it non-zero.
    ''' </summary>
    Private KeyPr As Short
    ''' <summary>
    ''' Field count that CountCtrls receives at load and KeyDown passes to Lbmodule for Enter/Up
    ''' navigation.
    ''' </summary>
    Private FldCnt As Short
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' FixNumTxt runs first, so a year shorter than four characters (for example "24") is
        ' replaced by the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim RecSt As New Recordset
        ' An empty code clears the name; an unknown code clears both boxes, so only a code found
        ' in Company is left standing.
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            ' Single quotes are doubled so the typed code stays inside the SQL string literal.
            RecSt.Open("Select Cepon From Company Where Ccode='" + Replace(Trim(Ccode.Text), "'", "''") + "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RecSt.RecordCount > 0 Then
                Cepon.Text = RecSt.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            RecSt.Close()
            RecSt = Nothing
        End If
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub YpoxrFl_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Puts focus on the year box only while KeyPr is 0, e.g. on the first activation after
        ' Load.
        If KeyPr = 0 Then Etos.Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking any control except a Button or one whose name starts with "Find" re-activates
        ' the form.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub YpoxrFl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ctl As Control
        Dim ctlList As List(Of Control) = New List(Of Control)()
        ' Walks the controls in tab order with GetNextControl so every control gets the shared
        ' click handler.
        Dim lastCtl As Control = Me.GetNextControl(Me, True)
        ctlList.Add(lastCtl)
        Do While lastCtl IsNot Nothing
            lastCtl = Me.GetNextControl(lastCtl, True)
            If lastCtl IsNot Nothing Then
                ctlList.Add(lastCtl)
            End If
        Loop
        For Each ctl In ctlList
            AddHandler ctl.Click, AddressOf ForAll_Click

        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        LoadPrtImages(Me, 1, ImgLst, Tools)
        FixColors(Me)
        ' CountCtrls is given FldCnt before any key handling uses it.
        CountCtrls(Me, FldCnt)
        Etos.Text = Year(Sdate)
        ' A company preselected in Scomp is entered and its name looked up just as if the user had
        ' left the code box.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Call Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub
    Private Sub YpoxrFl_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData, so Shift is 0 only when no Shift,
        ' Ctrl or Alt is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' KeyCode is zeroed after the move so KeyPr records that the key was consumed.
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    Select Case Me.ActiveControl.Name
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                    End Select

                ' F10 writes using whatever PopSelected was last set by the toolbar or the menu.
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Call WrtFl()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    Private Sub YpoxrFl_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' MouseButtons.Right is &H200000, so dividing by &H100000 gives 2 for a right click and 1
        ' for a left click.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
        Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
        If Button = 2 Then
            PopStr = "Αρχείο|Ηλεκτρονική Αποσοτολή|Εξοδος|"
            LbPopUp.ShowDialog()
            ' Choice 0 (nothing picked) or 3 (the last entry) cancels; 1 or 2 goes to WrtFl, which
            ' reads PopSelected.
            If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
            Call WrtFl()
        End If
    End Sub

    Private Sub YpoxrFl_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The first two toolbar buttons map to PopSelected 1 and 2, the third closes the form.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                PopSelected = Button.Owner.Items.IndexOf(Button) + 1
                Call WrtFl()
            Case 2
                Call Exodos()
        End Select
    End Sub
    Private Sub WrtFl()
        Dim Prt As New Lbprint
        Dim Rslt As New Recordset
        Dim Rslt1 As New Recordset
        Dim Rslts(1) As Recordset
        Dim Cnt As Short
        Dim Sums(1) As Integer
        On Error GoTo Err_Renamed
        Rslts = {Rslt, Rslt1}
        ' Field positions in this query are used by index in WrtTotal and Transfer, so the column
        ' order must not change.
        Rslts(1).Open("Select CafmTayf,Cepon,CeidComp,Codos,Cpolh,Ctk,Company.Ccode,CtaxisCode,CtaxisPass,PtaxisCode,PtaxisPass,Lafm,Cmemo,Cpateras From Company Inner Join CompRest On Company.Ccode=CompRest.Ccode Where Company.Ccode='" + Replace(Ccode.Text, "'", "''") + "' Order By Cepon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslts(1).RecordCount > 0 Then
            Do
                ' Fields(6) is Company.Ccode from the outer query.
                Rslts(0).Open("Select * From Ypoxr Where Ccode='" & Rslts(1).Fields(6).Value & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rslts(0).RecordCount > 0 Then
                    ' The first pass only totals all rows, because record 2 with the grand totals
                    ' must be written before any detail record.
                    Sums(0) = 0 : Sums(1) = 0
                    Rslts(0).MoveFirst()
                    Dim Sums0 As Integer
                    Do
                        Sums0 = 0
                        ' Fields 6 to 17 of a Ypoxr row are summed into one amount.
                        For Cnt = 0 To 11
                            Sums0 += Rslts(0).Fields(Cnt + 6).Value
                        Next Cnt
                        ' Fields(22) chooses the percentage added to Sums(1): 5 for 0, 7 and 8, 15
                        ' for 2, 20 for 3; e.g. 1234 in category 0 gives RoundNum(61.7, 0).
                        Select Case Rslts(0).Fields(22).Value
                            Case 0, 7, 8
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 5 / 100, 0)
                            Case 2
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 15 / 100, 0)
                            Case 3
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 20 / 100, 0)
                            ' Any other category adds to the amount total only.
                            Case Else
                                Sums(0) += Sums0
                        End Select
                        Rslts(0).MoveNext()
                    Loop Until Rslts(0).EOF
                    ' FlExtName is preset before GetFile, whose result decides whether any file is
                    ' written.
                    FlExtName = "C:\JL10"
                    Dim bl As Boolean = GetFile(Trim(Rslts(1).Fields(1).Value), "")
                    If Not bl Then GoTo GetOut
                    FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
                    Call WrtTotal(Rslts, Sums)
                    ' The second pass rewinds and recomputes each row on its own, resetting Sums
                    ' so WrtOne gets per-row figures.
                    Rslts(0).MoveFirst()
                    Do
                        Sums0 = 0
                        For Cnt = 0 To 11
                            Sums0 += Rslts(0).Fields(Cnt + 6).Value
                        Next Cnt
                        Sums(0) = 0 : Sums(1) = 0
                        Select Case Rslts(0).Fields(22).Value
                            Case 0, 7, 8
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 5 / 100, 0)
                            Case 2
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 15 / 100, 0)
                            Case 3
                                Sums(0) += Sums0
                                Sums(1) += RoundNum(Sums0 * 20 / 100, 0)
                            Case Else
                                Sums(0) += Sums0
                        End Select
                        Call WrtOne(Sums, Rslts)
                        Rslts(0).MoveNext()
                    Loop Until Rslts(0).EOF
                    FileClose(1)
                    ' 7za is started hidden without waiting, adding FlExtName to FlExtName.zip;
                    ' the Delay that follows is all that stands between this and use of the
                    ' archive.
                    Call Shell("""" + My.Application.Info.DirectoryPath + "\7za"" a """ + FlExtName + ".zip"" """ + FlExtName + """", AppWinStyle.Hide, False, -1)
                    Call Delay(3)
                    ' PopSelected 1 only reports the file; any other value goes on to Transfer.
                    If PopSelected = 1 Then
                        Call ErrMess(43, "", "", 0)
                    Else
                        Call Transfer(Rslts)
                    End If
                End If
                Rslts(1).MoveNext()
            Loop Until Rslts(1).EOF
        Else
            Call ErrMess(18, "", "", 0)
        End If
        GoTo GetOut
' Any runtime error, including New String given a negative count when a value is longer than its
' column, closes file 1 and shows the error text.
Err_Renamed:
        FileClose(1)
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
' Both success and error paths end here so the recordsets are closed.
GetOut:
        Rslts(1).Close()
        Rslts(1) = Nothing
        If Rslts(0).State <> ObjectStateEnum.adStateClosed Then Rslts(0).Close()
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Works on the zipped file name, so it must only run after WrtFl has created the archive.
    ''' </summary>
    Private Sub Transfer(ByRef Rslt() As ADODB.Recordset)
        FlExtName = FlExtName + ".zip"
        PopStr = "UserName Λογιστή|UserName Πελάτη|Εξοδος|"
        LbPopUp.ShowDialog()
        ' 0 means the popup was dismissed without a choice.
        If PopSelected = 0 Then Exit Sub
        TypSend = 1
        TypAfm = ""
        ' Choice 3 skips the send; choices 1 and 2 differ only in which credential pair and send
        ' type are set.
        If PopSelected <> 3 Then
            If PopSelected = 1 Then
                TaxisCode = Rslt(1).Fields(7).Value
                TaxisPass = Rslt(1).Fields(8).Value
                ' TypSend becomes 0 when CafmTayf equals Lafm, otherwise 2 if Cmemo starts with
                ' "1", otherwise it stays 1.
                If Trim(Rslt(1).Fields(0).Value) = Trim(Rslt(1).Fields(11).Value) Then
                    TypSend = 0
                Else
                    If Strings.Left(Rslt(1).Fields(12).Value, 1) = "1" Then
                        TypSend = 2
                    End If
                End If
                TypAfm = Trim(Rslt(1).Fields(0).Value)
            Else
                ' Choice 2 takes PtaxisCode and PtaxisPass and leaves TypSend 1 and TypAfm empty.
                TaxisCode = Rslt(1).Fields(9).Value
                TaxisPass = Rslt(1).Fields(10).Value
            End If
            ' These shared values are set before InterOristRst opens, as it is shown right after
            ' them; the month is 0.
            InterLink = 3
            InterYear = Val(Etos.Text)
            InterMonth = 0
            InterOristRst.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Writes records 0, 1 and 2, each padded with spaces to 148 characters.
    ''' </summary>
    Private Sub WrtTotal(ByRef Rslt() As ADODB.Recordset, ByRef Sums() As Integer)
        Dim Out As String
        Dim Out1 As String
        Dim Cnt As Short
        ' Record 0 is a fixed tag, Sdate as yyyyMMdd, then the year text.
        Out = "0JL10    " + Format(Sdate, "yyyyMMdd") + Etos.Text
        Out = Out + New String(" ", 148 - Len(Out))
        PrintLine(1, Out)
        Out = "1" + Etos.Text
        ' Without Cpateras the name takes 18 columns plus 12 blanks and ends with flag "0"; with
        ' it, the name is split and the flag is "1".
        If Trim(Rslt(1).Fields(13).Value) = "" Then
            Out = Out + Mid(Rslt(1).Fields(1).Value, 1, 18) + New String(" ", 18 - Len(Mid(Rslt(1).Fields(1).Value, 1, 18))) + New String(" ", 12) + "0"
        Else
            ' Searches the trimmed Cepon from the end for its last space; for "ALPHA BETA" Cnt is
            ' 6, giving "ALPHA " padded to 18 and "BETA" padded to 9.
            Dim NameLen As Short = Len(Trim(Rslt(1).Fields(1).Value))
            For Cnt = NameLen To 1 Step -1
                If Mid(Trim(Rslt(1).Fields(1).Value), Cnt, 1) = " " Then
                    If Cnt < 18 Then
                        Out = Out + Mid(Rslt(1).Fields(1).Value, 1, Cnt) + New String(" ", 18 - Len(Mid(Rslt(1).Fields(1).Value, 1, Cnt)))
                    Else
                        Out = Out + Mid(Rslt(1).Fields(1).Value, 1, 18)
                    End If
                    Out = Out + Mid(Rslt(1).Fields(1).Value, Cnt + 1, 9) + New String(" ", 9 - Len(Mid(Rslt(1).Fields(1).Value, Cnt + 1, 9)))
                    Exit For
                End If
            Next Cnt
            ' Cnt reaches 0 only when the name has no space, so the whole name goes into 18
            ' columns and 9 blanks.
            If Cnt = 0 Then
                Out = Out + Mid(Rslt(1).Fields(1).Value, 1, 18) + New String(" ", 18 - Len(Mid(Rslt(1).Fields(1).Value, 1, 18))) + New String(" ", 9)
            End If
            ' Three columns of Cpateras follow, then the flag.
            Out = Out + Mid(Rslt(1).Fields(13).Value, 1, 3) + New String(" ", 3 - Len(Mid(Rslt(1).Fields(13).Value, 1, 3))) + "1"
        End If
        Out = Out + Mid(Rslt(1).Fields(0).Value, 1, 9) + New String(" ", 9 - Len(Mid(Rslt(1).Fields(0).Value, 1, 9)))
        Out = Out + Mid(Rslt(1).Fields(2).Value, 1, 16) + New String(" ", 16 - Len(Mid(Rslt(1).Fields(2).Value, 1, 16)))
        Out = Out + Mid(Rslt(1).Fields(4).Value, 1, 10) + New String(" ", 10 - Len(Mid(Rslt(1).Fields(4).Value, 1, 10)))
        Out1 = ""
        ' Splits Codos into trailing digits and the text before them; "MAIN 12" gives "MAIN "
        ' padded to 16 and "12" padded to 5.
        For Cnt = Len(Trim(Rslt(1).Fields(3).Value)) To 1 Step -1
            If Mid(Trim(Rslt(1).Fields(3).Value), Cnt, 1) >= "0" And Mid(Trim(Rslt(1).Fields(3).Value), Cnt, 1) <= "9" Then
                Out1 = Mid(Trim(Rslt(1).Fields(3).Value), Cnt, 1) + Out1
            Else
                If Cnt > 16 Then
                    Out = Out + Mid(Trim(Rslt(1).Fields(3).Value), 1, 16)
                Else
                    Out = Out + Mid(Trim(Rslt(1).Fields(3).Value), 1, Cnt) + New String(" ", 16 - Cnt)
                End If
                Exit For
            End If
        Next Cnt
        ' An address made only of digits leaves the 16-column text part blank.
        If Cnt = 0 Then Out = Out + New String(" ", 16)
        ' The digits go in 5 columns, then Ctk in 5 more.
        Out = Out + Out1 + New String(" ", 5 - Len(Out1))
        Out = Out & Rslt(1).Fields(5).Value & New String(" ", 5 - Len(Rslt(1).Fields(5).Value))
        Out = Out + New String(" ", 148 - Len(Out))
        PrintLine(1, Out)
        Out = "2"
        ' The amount total is zero-padded to 16 digits, e.g. 1234 becomes twelve zeros then 1234,
        ' and appears twice with zero blocks between.
        Out1 = Format(Sums(0), "###############0")
        Out1 = New String("0", 16 - Len(Out1)) + Out1
        Out = Out + Out1
        Out = Out + New String("0", 16)
        Out = Out + Out1
        Out = Out + New String("0", 15)
        ' The percentage total fills a 15-digit column, followed by zero-filled columns of 15, 14
        ' and 13.
        Out1 = Format(Sums(1), "##############0")
        Out1 = New String("0", 15 - Len(Out1)) + Out1
        Out = Out + Out1
        Out = Out + New String("0", 15)
        Out = Out + New String("0", 14)
        Out = Out + New String("0", 13)
        Out = Out + New String(" ", 148 - Len(Out))
        PrintLine(1, Out)
    End Sub
    ''' <summary>
    ''' Writes one record 3 from the current Ypoxr row, using the per-row Sums set by WrtFl.
    ''' </summary>
    Private Sub WrtOne(ByRef Sums() As Integer, ByRef Rslt() As ADODB.Recordset)
        Dim Out As String
        Dim Out1 As String
        ' Rows whose twelve amounts sum to 0 produce no record.
        If Sums(0) = 0 Then Exit Sub
        Out = "3" + Mid(Rslt(0).Fields(1).Value, 1, 9) + New String(" ", 9 - Len(Mid(Rslt(0).Fields(1).Value, 1, 9))) + " "
        ' Fields(2) is split at its first space into 18 and 9 columns; without a space the second
        ' part is "." and eight blanks.
        Dim Cnt As Short = InStr(1, Rslt(0).Fields(2).Value, " ")
        If Cnt <> 0 Then
            Out = Out + Mid(Strings.Left(Rslt(0).Fields(2).Value, Cnt - 1), 1, 18) + New String(" ", 18 - Len(Mid(Strings.Left(Rslt(0).Fields(2).Value, Cnt - 1), 1, 18)))
            Out = Out + Mid(Strings.Right(Rslt(0).Fields(2).Value, Len(Rslt(0).Fields(2).Value) - Cnt), 1, 9) + New String(" ", 9 - Len(Mid(Strings.Right(Rslt(0).Fields(2).Value, Len(Rslt(0).Fields(2).Value) - Cnt), 1, 9)))
        Else
            Out = Out + Mid(Rslt(0).Fields(2).Value, 1, 18) + New String(" ", 18 - Len(Mid(Rslt(0).Fields(2).Value, 1, 18)))
            Out = Out + "." + New String(" ", 8)
        End If
        Out = Out + "   "
        Out = Out & Rslt(0).Fields(4).Value & New String(" ", 11 - Len(Rslt(0).Fields(4).Value))
        ' Fields(3) is left-padded with zeros to two characters.
        Out = Out + New String("0", 2 - Len(CStr(Rslt(0).Fields(3).Value))) + CStr(Rslt(0).Fields(3).Value)
        ' Categories 0 to 10 become the two-digit codes 01 to 11; anything else becomes 99.
        Select Case Rslt(0).Fields(22).Value
            Case 0
                Out = Out + "01"
            Case 1
                Out = Out + "02"
            Case 2
                Out = Out + "03"
            Case 3
                Out = Out + "04"
            Case 4
                Out = Out + "05"
            Case 5
                Out = Out + "06"
            Case 6
                Out = Out + "07"
            Case 7
                Out = Out + "08"
            Case 8
                Out = Out + "09"
            Case 9
                Out = Out + "10"
            Case 10
                Out = Out + "11"
            Case Else
                Out = Out + "99"
        End Select
        ' The row amount fills 11 digits twice and the percentage 10 digits, with zero blocks
        ' between and after.
        Out1 = Format(Sums(0), "##########0")
        Out1 = New String("0", 11 - Len(Out1)) + Out1
        Out = Out + Out1
        Out = Out + New String("0", 10)
        Out = Out + Out1
        Out = Out + New String("0", 10)
        Out1 = Format(Sums(1), "#########0")
        Out1 = New String("0", 10 - Len(Out1)) + Out1
        Out = Out + Out1
        Out = Out + New String("0", 10)
        Out = Out + New String("0", 9)
        Out = Out + New String("0", 8)
        Out = Out + New String(" ", 148 - Len(Out))
        PrintLine(1, Out)
    End Sub
End Class
