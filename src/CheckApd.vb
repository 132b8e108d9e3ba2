' Checks, for each chosen company with stored site credentials, whether its APD return for the
' chosen month and year was submitted. It does this by driving the embedded browser through the
' insurance fund's submission site and printing one yes/no line per company. PrtData turns the
' code range, wildcard pattern and optional pick list into the RstRslt query and starts the first
' login. From then on, WebBr_DocumentComplete does the work one page load at a time, using the
' current RstRslt row and FrstTm to choose the next step. KeyPr carries the last key from KeyDown
' to Activated, so that returning from the company search fills the focused code box.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class CheckApd

  Dim RstRslt As New ADODB.Recordset 'Το recordset των αποτελεσμάτων

  Dim Prt As Lbprint 'Ο εκτυπωτικός φορέας
  ''' <summary>
  ''' OR-list of codes picked in the scroll list, built by PrtData and cleared again when PrtData
  ''' ends.
  ''' </summary>
  Dim SqlStr As String
  Dim Lin As String
  ''' <summary>
  ''' Period as "month/year", for example "3/2024", compared against the start of the period cell in
  ''' the submissions table.
  ''' </summary>
  Dim Diast As String
  Dim KeyPr As Short 'Για αποθήκευση πάτηματος πλήκτρου
  Dim FldCnt As Short 'Το πλήθος των textboxes στη φόρμα
  ''' <summary>
  ''' False until the submissions page of the current company has been read. It decides whether the
  ''' index page leads to the submissions page or to logout.
  ''' </summary>
  Dim FrstTm As Boolean

  'Ο έλεγχος είναι έλεγχος αποστολής ΑΠΔ.
  'Πρόκειται να επισκεφθούμε τους καταχωρημένους κωδικούς χρήστη στο site του ΙΚΑ
  'και να πληροφορηθούμε το ιστορικό υποβολής της εταιρείας για το επιλεγμένο έτος και μήνα

  Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
    Dim Index As Short = Ccode.GetIndex(eventSender)
    ' Only the pattern box Ccode(2) selects its whole text on entry.
    If Index = 2 Then
      With Ccode(2)
        .SelectionStart = 0
        .SelectionLength = .MaxLength
      End With
    End If
  End Sub

  Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
    With Etos
      .SelectionStart = 0
      .SelectionLength = .MaxLength
    End With
  End Sub

  Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
    FixNumTxt(Etos, 0, False)
    ' A year shorter than four characters, for example "24", is replaced by the year of Sdate.
    If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
  End Sub

  Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
    With Mon
      .SelectionStart = 0
      .SelectionLength = .MaxLength
    End With
  End Sub

  Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
    FixNumTxt(Mon, 0, False)
    ' With Sdate in month 10, entering 3 gives 10 - 3 = 7 > 6, so the box resets to 10. Entering
    ' 12 in month 2 gives -10, so 12 is kept.
    If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Or Month(Sdate) - Val(Mon.Text) > 6 Then Mon.Text = Month(Sdate)
  End Sub

  Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave

    Dim Index As Short = Ccode.GetIndex(eventSender)
    Dim RstItm As New ADODB.Recordset 'Recordset για προσωρινή χρήση

    Select Case Index
      Case 0, 1
        If Trim(Ccode(Index).Text) = "" Then
          Cepon(Index).Text = ""
        Else
          ' Shows the name of an active company. An unknown code clears both the code and the
          ' name.
          RstItm.Open("Select Cepon From Company Where Cactive=1 And Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
          If RstItm.RecordCount > 0 Then
            Cepon(Index).Text = RstItm.Fields(0).Value
          Else
            Ccode(Index).Text = ""
            Cepon(Index).Text = ""
          End If
          RstItm.Close()
        End If
      Case 2
        Ccode(2).Text = Trim(Ccode(2).Text)
        ' Pads the pattern to ten characters with asterisks, for example "12" becomes
        ' "12********". An all-asterisk pattern adds no filter in PrtData.
        Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
    End Select

  End Sub

  Private Sub CompTyp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CompTyp.CheckStateChanged
    ' CheckState 0 means Cactive>=0 (all companies) and 1 means active ones only. ScrStr is
    ' cleared because its positions depend on this filter.
    If CompTyp.CheckState = System.Windows.Forms.CheckState.Unchecked Then
      CompTyp.Text = "Όλες οι Εταιρείες"
      Lbprog.ScrStr = ""
    Else
      CompTyp.Text = "Ενεργές Εταιρείες"
      Lbprog.ScrStr = ""
    End If
  End Sub

  Private Sub CheckApd_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    Lbprog.CompSel = True
    ' Closing RstRslt also makes any later browser load exit early in WebBr_DocumentComplete.
    If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
    RstRslt = Nothing
  End Sub

  Private Sub Exodos()
    Me.Close()
  End Sub

  Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
    ' Index is the fifth character of the sender's name, for example "Find1" gives 1. Focus moves
    ' first so the F3 branch sees a Ccode box as the active control.
    Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
    Ccode(Index).Focus()
    CheckApd_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
  End Sub

  Private Sub CheckApd_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
    If Me.WindowState = FormWindowState.Minimized Then Exit Sub
    If KeyPr = System.Windows.Forms.Keys.F3 Then 'Επιλογή από LbCompSrch
      ' After F3, the company search has closed. Its chosen code is put in the focused box,
      ' Ccode_Leave fills the name, and focus moves to the next box.
      If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
        Dim J As Short = Ccode.GetIndex(Me.ActiveControl)
        Ccode(J).Text = Trim(Lbprog.Gcode(0))
        Ccode_Leave(Ccode(J), New System.EventArgs())
        If J = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
      End If
    End If
    ' Whenever the last recorded key is zero, as at first showing, focus goes back to the first
    ' code box.
    If KeyPr = 0 Then Ccode(0).Focus()
  End Sub

  Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    'Χειρισμός με ενεργοποίηση φόρμας για όλα τα controls της φόρμας εκτός και αν είναι κουμπί ή εικονίδιο αναζήτησης
    If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Activate()
  End Sub

  Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
    Activate()
  End Sub

  Private Sub CheckApd_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    'Χειρισμός με ενεργοποίηση φόρμας για όλα τα controls της φόρμας
    Dim lc As New List(Of Control)
    Dim cc As Control
    Dim fc As Control
    ' Walks every control in tab order, nested ones included, starting from the form, so each
    ' click re-activates the form through ForAll_Click.
    cc = Me.GetNextControl(Me, True)
    lc.Add(cc)
    While cc IsNot Nothing
      cc = GetNextControl(cc, True)
      If cc IsNot Nothing Then lc.Add(cc)
    End While
    For Each fc In lc
      AddHandler fc.Click, AddressOf ForAll_Click
    Next

    Me.Top = VB6.TwipsToPixelsY(150)
    Me.Left = VB6.TwipsToPixelsX(160)

    Lbprog.ScrStr = ""
    KeyPr = 0
    Lbprog.CompSel = False

    WebBr.Width = VB6.TwipsToPixelsX(200)
    WebBr.Height = VB6.TwipsToPixelsY(200)

    Tools.Items(1).Visible = False
    LoadPrtImages(Me, 0, ImgLst, Tools) 'Εκτύπωση εικόνων
    FixColors(Me) 'Καθορισμός χρώματος υποβάθρου των controls της τρέχουσα φόρμας
    ' FldCnt is used by Lbmodule for Enter/Up/Down field navigation.
    CountCtrls(Me, FldCnt) 'Καταμέτρηση των textboxes στη φόρμα

    Etos.Text = Year(Sdate)
    Mon.Text = Month(Sdate)
    ' A pattern of all asterisks means no pattern filter.
    Ccode(2).Text = New String("*", Ccode(2).MaxLength)

    ' A preselected company fills both ends of the range, so only that company is checked.
    If Scomp <> "" Then
      Ccode(0).Text = Scomp
      Ccode_Leave(Ccode(0), New System.EventArgs())
      Ccode(1).Text = Scomp
      Ccode_Leave(Ccode(1), New System.EventArgs())
    End If

  End Sub

  Private Sub CheckApd_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    Dim eb_KeyCode As Short = eventArgs.KeyCode
    ' Dividing KeyData by &H10000 keeps the modifier bits (Shift 1, Ctrl 2, Alt 4). Only keys
    ' pressed with no modifier are handled.
    Dim eb_Shift As Short = eventArgs.KeyData \ &H10000
    If eb_Shift = 0 Then
      Select Case eb_KeyCode
        Case System.Windows.Forms.Keys.Enter
          eventArgs.Handled = True
          Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
          eb_KeyCode = 0
        Case System.Windows.Forms.Keys.Up
          eventArgs.Handled = True
          Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
          eb_KeyCode = 0
        Case System.Windows.Forms.Keys.Down
          eventArgs.Handled = True
          Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
          eb_KeyCode = 0
        Case System.Windows.Forms.Keys.Escape
          eventArgs.Handled = True
          Exodos()
        Case System.Windows.Forms.Keys.F3
          eventArgs.Handled = True
          If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
            Dim J As Short = Ccode.GetIndex(Me.ActiveControl)
            ' Search is offered only for the two range boxes, not for the pattern box.
            If J <= 1 Then
              LbCompSrch.MdiParent = Main
              LbCompSrch.Show()
            End If
          End If
        Case System.Windows.Forms.Keys.F10
          eventArgs.Handled = True
          PrtData()
          eb_KeyCode = 0
      End Select
    End If
    ' Handled navigation and print keys store 0, while F3 is kept so Activated can finish the
    ' search after the search form closes.
    KeyPr = eb_KeyCode
  End Sub

  Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
    Dim Button As ToolStripItem = CType(eventSender, ToolStripItem)
    ' Position in the tool strip: items 0 and 1 print, item 2 exits.
    Select Case Button.Owner.Items.IndexOf(Button)
      Case 0, 1 'Εκτύπωση
        PrtData()
      Case 2 'Exit
        Exodos()
    End Select
  End Sub

  Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
    Dim i As Short
    Dim J As Short
    Dim csList As String = ""
    Dim RstItm As New ADODB.Recordset 'Recordset για προσωρινή χρήση
    ' Names are listed in Cepon order with the same Cactive filter as the code query in PrtData.
    ' This lets a list position match a character position in ScrStr.
    RstItm.Open("Select Cepon From Company Where Cactive>=" & CompTyp.CheckState & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
    If RstItm.RecordCount > 0 Then
      RstItm.MoveFirst()
      Do
        csList = csList & Trim(RstItm.Fields(0).Value) & "|"
        RstItm.MoveNext()
        If RstItm.EOF Then Exit Do
      Loop
    End If
    RstItm.Close()
    If csList <> "" Then
      Lbscroll.MdiParent = Main
      Lbscroll.Show()
      i = (MainClWid - Lbscroll.Width) / 2
      J = (MainClHei - Lbscroll.Height) / 2
      Lbscroll.InitScroll(i, J, "Επιλογή Εταιρειών", csList, True)
    End If
    ' Storing F4 keeps Activated from running either of its branches when the scroll list closes.
    KeyPr = System.Windows.Forms.Keys.F4
  End Sub

  Private Sub PrtData()
    Dim SelStr As String
    Dim OriaKwd(2) As String
    Prt = New Lbprint
    Diast = Trim(Mon.Text) & "/" & Etos.Text
    If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close() 'Αν είναι ανοικτό το κλείνει
    If Lbprog.ScrStr <> "" Then
      SqlStr = "("
      ' When both range ends hold the same non-empty code, the pick list is ignored. SqlStr stays
      ' "(" and is emptied below.
      If Ccode(0).Text <> Ccode(1).Text Or Ccode(0).Text = "" Then
        RstRslt.Open("Select Ccode From Company Where Cactive>=" & CompTyp.CheckState & " Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
          RstRslt.MoveFirst()
          Dim J As Integer = 1
          Do
            ' The J-th character of ScrStr selects the J-th company. For example, "010" over
            ' companies A, B, C gives "(Ccode='B' Or ".
            If Mid(Lbprog.ScrStr, J, 1) = "1" Then SqlStr = SqlStr & "Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' Or "
            RstRslt.MoveNext()
            J = J + 1
            If RstRslt.EOF Then Exit Do
          Loop
        End If
      End If
      If RstRslt.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt.Close()
      If Len(SqlStr) > 3 Then
        ' Drops the trailing " Or " and closes the bracket, so "(Ccode='B' Or " becomes
        ' "(Ccode='B')". A lone "(" becomes empty.
        SqlStr = Strings.Left(SqlStr, Len(SqlStr) - 4) & ")"
      Else
        SqlStr = ""
      End If
    End If
    KeyPr = 0
    OriaKwd(0) = Ccode(0).Text
    OriaKwd(1) = Ccode(1).Text
    OriaKwd(2) = Ccode(2).Text
    LbEktyp.FixOria(OriaKwd(0), OriaKwd(1), OriaKwd(2), 10)
    ' Only companies with non-blank login code and password are checked.
    SelStr = "Select Ccode,Cepon,CikaCode,CikaPass From Company Where Cactive>=" & CompTyp.CheckState & " And (Ltrim(CikaCode)<>'') And (Ltrim(CikaPass)<>'') And Ccode>='" & Replace(OriaKwd(0), "'", "''") & "' And Ccode<='" & Replace(OriaKwd(1), "'", "''") & "'"
    If SqlStr <> "" Then SelStr = SelStr & " And (" & SqlStr & ")"
    If OriaKwd(2) <> New String("*", 10) Then SelStr = SelStr & " And Ccode Like '" & Replace(OriaKwd(2), "'", "''") & "'"
    SelStr = SelStr & " Order By Cepon"
    RstRslt.Open(SelStr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
    If RstRslt.RecordCount > 0 Then
      ProgBar.Value = 1
      ProgBar.Minimum = 0
      ProgBar.Maximum = RstRslt.RecordCount
      Prt.MdiParent = Main
      Prt.Show()
      Prt.InitTitles("LbCompDt", "Εταιρεία")
      FrstTm = False
      ' Starts the chain. Every further step, including printing, runs in WebBr_DocumentComplete
      ' as pages finish loading.
      WebBr.Navigate("https://apps.ika.gr/eAPD/faces/login.xhtml")
    Else
      'Δεν υπάρχει στοιχείο με αυτά τα χαρακτηριστικά
      ErrMess(18, "", "", 0)
    End If
    Lbprog.ScrStr = "" 'Εκκαθάριση λίστας ενεργών στοιχείων
    SqlStr = ""
  End Sub

  Private Sub WebBr_DocumentComplete(ByVal eventSender As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
    Dim URL As String
    URL = eventArgs.uRL.ToString
    ' Any error jumps to L0, which lets pending events run, records the error number in ErrNum and
    ' resumes at the next statement.
    On Error GoTo L0
    Dim ErrNum As Integer = 0
    If URL = "" Or URL = "http:///" Then Exit Sub
    ' The result set is closed when no run is active or the last company is done, so stray page
    ' loads are ignored.
    If RstRslt.State <> ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
    ' Fills the login form from fields 2 and 3 of the current company row and submits it.
    If URL = "https://apps.ika.gr/eAPD/faces/login.xhtml" And FrstTm = False Then
      With CType(WebBr.Document, mshtml.HTMLDocument)
        .getElementsByName("j_username").item(0).value = Trim(RstRslt.Fields(2).Value)
        .getElementsByName("j_password").item(0).value = Trim(RstRslt.Fields(3).Value)
        CType(.getElementsByName("j_idt21").item(0), mshtml.HTMLButtonElement).click()
      End With
    End If
    ' Landing on this address is handled as a failed login. The company is printed as "OXI", and
    ' the block further down logs out and moves to the next company.
    If URL = "https://apps.ika.gr/eAPD/faces/j_security_check" Then
      ' The name is padded to 41 columns so the answer lines up under the "Α.Π.Δ." header. For
      ' example, a 30-character name gets 11 spaces.
      Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " OXI  "
      Prt.PutLine(Lin & "1    ", RstRslt.Fields(0).Value)
    End If
    ' The home page and the first visit to the index both lead to the submissions list. GoTo L1
    ' ends this call.
    If URL = "https://apps.ika.gr/eAPD/" Then
      WebBr.Navigate("https://apps.ika.gr/eAPD/faces/secureAdmin/submissions.xhtml")
      GoTo L1
    End If
    If URL = "https://apps.ika.gr/eAPD/faces/secureAll/index.xhtml" And FrstTm = False Then
      WebBr.Navigate("https://apps.ika.gr/eAPD/faces/secureAdmin/submissions.xhtml")
      GoTo L1
    End If
    If URL = "https://apps.ika.gr/eAPD/faces/secureAdmin/submissions.xhtml" And FrstTm = False Then
      With CType(WebBr.Document, mshtml.HTMLDocument)
        Dim MyTbl As mshtml.HTMLTableRow = CObj(.getElementById("submissionTable_data")).rows(0)
        Dim HasPrint As Boolean
        ' A first row with a single cell is taken as no submissions, and the company is printed as
        ' "OXI".
        If MyTbl.cells.length > 1 Then
          HasPrint = False
          Dim i As Byte
          ' Only the first seven rows of the table are examined.
          For i = 0 To 6
            MyTbl = CObj(.getElementById("submissionTable_data")).rows(i)
            Dim MyTblCell As mshtml.HTMLTableCell = MyTbl.cells.item(2)
            ' With Diast "3/2024", a period cell starting with "3/2024" matches. The status cell
            ' must then read "ΥΠΟΒΟΛΗ" exactly.
            If Strings.Left(MyTblCell.innerText, Len(Diast)) = Diast Then
              MyTblCell = MyTbl.cells.item(3)
              If MyTblCell.innerText = "ΥΠΟΒΟΛΗ" Then
                ' A match counts as yes only if no error was trapped earlier in this call.
                If ErrNum = 0 Then
                  Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " ΝΑΙ  "
                  HasPrint = True
                End If
                Exit For
              End If
            End If
          Next
          If HasPrint = False Then Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " OXI  "
          Prt.PutLine(Lin & "1    ", RstRslt.Fields(0).Value)
        Else
          Lin = RstRslt.Fields(1).Value & New String(" ", 41 - Len(RstRslt.Fields(1).Value)) & " OXI  "
          Prt.PutLine(Lin & "1    ", RstRslt.Fields(0).Value)
        End If
        ' Goes back to the index and sets FrstTm, so that load leads to logout instead of another
        ' visit to the submissions list.
        CType(.getElementsByName("backBtn").item(0), mshtml.HTMLButtonElement).click()
        FrstTm = True
      End With
    End If
    ' Logs out, moves to the next company and clears FrstTm. At the end of the set, it closes the
    ' set, sets the report titles and shows the pages.
    If (URL = "https://apps.ika.gr/eAPD/faces/secureAll/index.xhtml" And FrstTm = True) Or URL = "https://apps.ika.gr/eAPD/faces/j_security_check" Then
      With CType(WebBr.Document, mshtml.HTMLDocument)
        CType(.getElementById("j_idt11:logout"), mshtml.HTMLAnchorElement).click()
        FrstTm = False
        RstRslt.MoveNext()
        If RstRslt.EOF Then
          RstRslt.Close()
          Prt.FixTitles("Ελεγχος Αποστολής Α.Π.Δ. (" & Mon.Text & "/" & Etos.Text & ")", 0, False)
          Prt.FixTitles("Εταιρεία                                |Α.Π.Δ.|", 1, True)
          Prt.Initprint(48, 2, 0, 0, False, False, False, "", "", "")
          Prt.PictPages()
          GoTo L1
        End If
        ProgBar.Value += 1
        ' Starts the login for the next company and advances the progress bar by one.
        WebBr.Navigate("https://apps.ika.gr/eAPD/faces/login.xhtml")
      End With
    End If
    ' Jumps over the error handler so normal flow ends by switching error trapping off at L1.
    GoTo L1
L0:
    Application.DoEvents()
    ErrNum = Err.Number
    Resume Next
L1:
    On Error GoTo 0
  End Sub

End Class
