Imports ADODB

Public Class XenodDt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' FldCnt is filled by CountCtrls and passed to Lbmodule for Enter/Up/Down navigation. PageNo
    ''' is the zero-based page of twenty rows.
    ''' </summary>
    Private Keypr, FldCnt, PageNo As Short
    Private Recno, I As Integer
    Private Structure ErgDat
        Public Ecode, Eepon, Eonoma, Eoraria, Eeidik As String
    End Structure
	Private Ergs() As ErgDat
    ''' <summary>
    ''' Makes the first Activated call do the initial fill and header build, and later activations
    ''' skip it.
    ''' </summary>
    Private FrstTm As Boolean
    Private AdoRslt As New ADODB.Recordset
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		
		Me.MdiParent = Main
		Main.Show()
	End Sub
    ''' <summary>
    ''' Each value is appended as a positional adVarWChar input for the ? placeholders, in the order
    ''' given. Nothing becomes an empty string, and the size is the string length raised to 1, so
    ''' "AB" gives 2 and "" gives 1.
    ''' </summary>
    Private Function PrmCmd(ByVal Con As Connection, ByVal Qry As String, ByVal ParamArray Prms() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = Con
        Cmd.CommandText = Qry
        For Each Prm As String In Prms
            If Prm Is Nothing Then Prm = ""
            Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(Prm), 1), Prm))
        Next
        PrmCmd = Cmd
    End Function
    Private Sub ClrBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClrBut.Click
        ' Clears the codes of every employee, not only the shown page, then goes back to page 0.
        For I = 0 To Recno
            Ergs(I).Eoraria = ""
        Next
        PageNo = 0
        LoadDets()
    End Sub
    Private Sub Coraria_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Coraria.Leave
        Dim Index As Short = Coraria.GetIndex(eventSender)
        ' A box whose label at Index+3 is blank is emptied.
        If Trim(Lbl(Index + 3).Text) = "" Then Coraria(Index).Text = ""
        ' Any character other than Α, Β, Γ, Δ, Ρ or space wipes the whole entry, so "Α Δ" is kept
        ' and "ΑX" is cleared.
        For I = 1 To Len(Coraria(Index).Text)
            If Mid(Coraria(Index).Text, I, 1) <> "Α" And Mid(Coraria(Index).Text, I, 1) <> "Β" And Mid(Coraria(Index).Text, I, 1) <> "Γ" And Mid(Coraria(Index).Text, I, 1) <> "Δ" And Mid(Coraria(Index).Text, I, 1) <> "Ρ" And Mid(Coraria(Index).Text, I, 1) <> " " Then
                Coraria(Index).Text = ""
                Exit For
            End If
        Next
    End Sub
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Ergs = Nothing
        AdoRslt = Nothing
        Close()
    End Sub
    Private Sub XenodDt_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Recno still -1 means Load found no employees, so the form closes itself.
        If Recno = -1 Then ExitBut_Click(ExitBut, New System.EventArgs())
        ' In a single-line If, both colon-separated calls belong to Then, so LoadDets and FixLbls
        ' run only on the first activation.
        If FrstTm = True Then LoadDets() : FixLbls()
        FrstTm = False
    End Sub
    '----  για να ενεργοποιείται η φόρμα όταν κάνω κλικ σε κάποιο κουμπί η πεδίο
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Ct1 As Control
        Ct1 = CType(sender, Control)
        ' Clicks on controls that are not buttons and whose name does not start with "Find" bring
        ' the form forward.
        If (Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Windows.Forms.Button = False) Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    '-----------------------------------------------------
	Private Sub XenodDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllCtrls As New List(Of Control)
        Dim AComp As Control
        ' Walks every control, nested ones included, in tab order until GetNextControl returns
        ' Nothing, and hooks each one's Click.
        AComp = GetNextControl(Me, True)
        AllCtrls.Add(AComp)
        Do Until AComp Is Nothing
            AComp = GetNextControl(AComp, True)
            If AComp IsNot Nothing Then AllCtrls.Add(AComp)
        Loop
        For Each Ctrl As Control In AllCtrls
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next
        FrstTm = True
        PageNo = 0
        Recno = -1
        Left = (MainClWid - Width) / 2
        Top = (MainClHei - Height) / 2
        FixColors(Me)
        Text = Text & " " & Month(Sdate) & "/" & Year(Sdate)
        CountCtrls(Me, FldCnt)
        LoadPrtImages(Me, 2, ImgLst, Tools)
        Tools.Items(1).Visible = False
        '---  δέσιμο 1-1
        AdoRslt.Open(PrmCmd(MisCon, "Select Ecode,Eepon,Eonoma,ExOraria," & "(Select Cline From Codes Where Ccode='01' + Ergaz.Eeidik) As Eidik" & " From Ergaz" & " Where Ccode=? And EypalOrom<=2" & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>=?))" & " Order By Eeidik,Eepon", Scomp, Format(Sdate, "yyyyMM")), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveFirst()
            ' For example, 45 rows give Recno 44, which covers pages 0 to 2.
            Recno = AdoRslt.RecordCount - 1
            ReDim Ergs(Recno)
            I = -1
            Do
                I = I + 1
                Ergs(I).Ecode = AdoRslt.Fields(0).Value
                Ergs(I).Eepon = AdoRslt.Fields(1).Value
                Ergs(I).Eonoma = AdoRslt.Fields(2).Value
                Ergs(I).Eoraria = AdoRslt.Fields(3).Value
                ' The last field is the looked-up description column.
                Ergs(I).Eeidik = AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value
                AdoRslt.MoveNext()
            Loop While AdoRslt.EOF = False
        Else
            ' Recno stays -1 here, and Activated then closes the form.
            ErrMess(18, "", "", 0)
        End If
        AdoRslt.Close()
    End Sub
    Private Sub XenodDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                ' Enter and Down both move forward through the fields; Up moves back.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                PrevBut_Click(PrevBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                NextBut_Click(NextBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Dim K As Short
                ' Leave has not fired yet for the focused row box, so it is validated here before
                ' saving.
                For K = 0 To 19
                    If Me.ActiveControl Is Coraria(K) Then Coraria_Leave(Coraria(K), New System.EventArgs())
                Next
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Keypr gets 0 for the keys consumed by navigation and F10, and the raw key code
        ' otherwise.
        Keypr = KeyCode
    End Sub
	Private Sub SaveDets()
		For I = 0 To 19
			' With Recno 44 on page 2, boxes 0 to 4 fill indices 40 to 44, then the method
			' returns.
			If PageNo * 20 + I > Recno Then Exit Sub
			Ergs(PageNo * 20 + I).Eoraria = Coraria(I).Text
		Next 
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        SaveDets()
        ' Moves on only if the next page's first index exists: from page 1, 40<=44 goes to page 2;
        ' from page 2, 60>44 stays.
        If (PageNo + 1) * 20 <= Recno Then PageNo = PageNo + 1 : LoadDets()
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        SaveDets()
        If PageNo > 0 Then PageNo = PageNo - 1 : LoadDets()
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        SaveDets()
        ' Issues one UPDATE per employee, changed or not, with parameters ExOraria, Ccode, Ecode
        ' in that order.
        For I = 0 To Recno
            Dim Con As Connection
            Con = MisCon
            Dim Qry As String
            Qry = "Update Ergaz Set ExOraria=?" & " Where Ccode=? And Ecode=?"
            Dim Missing As Object
            Missing = System.Reflection.Missing.Value
            PrmCmd(Con, Qry, Ergs(I).Eoraria, Scomp, Ergs(I).Ecode).Execute(Missing, , CommandTypeEnum.adCmdText)
        Next
        PrtData()
    End Sub
	
	Private Sub FixLbls()
		Dim DayDig As String
        DayDig = "0"
        Dim WDate As Date
        ' First day of the working month, converted from text, so the day/month order follows the
        ' current culture.
        WDate = "01/" & Format(Sdate, "MM/yyyy")
        Dim MaxDay As Byte
        MaxDay = GetMaxMonthDay(Year(WDate), Month(WDate))
        Lbl(2).Text = "Εργαζόμενος" & New String(" ", 40)
        For I = 0 To 19
			' One character per day, so a 30-day month caps each box at 30.
			Coraria(I).MaxLength = MaxDay
        Next
        For I = 1 To MaxDay
            ' Lbl(0) gets one weekday letter per day. PrtData later takes its length as the number
            ' of day columns.
            Select Case Weekday(WDate)
                Case 1
                    Lbl(0).Text = Lbl(0).Text & "K"
                Case 2
                    Lbl(0).Text = Lbl(0).Text & "Δ"
                Case 3
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 4
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 5
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 6
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 7
                    Lbl(0).Text = Lbl(0).Text & "Σ"
            End Select
            ' The tens digit is written only where it changes: days 1–9 get spaces, day 10 writes
            ' "1" and day 11 a space, then days 20 and 30 write "2" and "3".
            If Strings.Left(DateAndTime.Day(WDate), 1) <> DayDig And Len(CStr(DateAndTime.Day(WDate))) > 1 Then
                Lbl(1).Text = Lbl(1).Text & Strings.Left(DateAndTime.Day(WDate), 1)
                DayDig = Strings.Left(DateAndTime.Day(WDate), 1)
            Else
                Lbl(1).Text = Lbl(1).Text & " "
            End If
            Lbl(2).Text = Lbl(2).Text & Strings.Right(DateAndTime.Day(WDate), 1)
            ' Advances one day through the OLE Automation date value.
            WDate = Date.FromOADate(WDate.ToOADate + 1)
        Next
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim Button As ToolStripItem = eventSender
        ' Toolbar position decides the action: items 0 and 1 save, and item 2 exits.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0, 1
                SaveBut_Click(SaveBut, New System.EventArgs())
            Case 2
                ExitBut_Click(ExitBut, New System.EventArgs())
        End Select
	End Sub
	
	Private Sub PrtData()
		Dim PrtFrm As Lbprint
		PrtFrm = New Lbprint
        PrtFrm.MdiParent = Main
        PrtFrm.Show()
        PrtFrm.InitTitles("ErgDt", "Εργ/μενος")
        '---  δέσιμο 1-1
        AdoRslt.Open(PrmCmd(MisCon, "Select Cepon,CeidComp,Codos,Cpolh,Ctk,CafmTayf,Cdoy,CxOraria From Company Where Ccode=?", Scomp), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then
            Dim Stmp As String
            Dim J, lenw As Byte
            '------ eggrafes
            For I = 0 To Recno
                ' Employees whose codes are all blank are left out of the print.
                If Trim(Ergs(I).Eoraria) <> "" Then
                    Stmp = Trim(Ergs(I).Eepon) & " " & Trim(Ergs(I).Eonoma)
                    ' The name column is always 31 characters: a 25-character name gets 6 spaces,
                    ' and a 40-character one is cut to 30 plus a space.
                    If Len(Stmp) > 30 Then
                        Stmp = Strings.Left(Stmp, 30) & " "
                    Else
                        Stmp = Stmp & New String(" ", 31 - Len(Stmp))
                    End If
                    lenw = Len(Ergs(I).Eoraria)
                    ' Each day takes a 4-character cell "  X ". A 31-day month reaches 31+124=155,
                    ' and the padding brings it to 156.
                    For J = 1 To lenw
                        Stmp = Stmp & "  " & Mid(Ergs(I).Eoraria, J, 1) & " "
                    Next J
                    Stmp = Stmp & New String(" ", 156 - Len(Stmp))
                    ' Each line carries a flag character after column 156, plus a key made of the
                    ' company code and the employee code, each padded to 10.
                    PrtFrm.PutLine(Stmp & "7" & "    ", Scomp & New String(" ", 10 - Len(Scomp)) & Ergs(I).Ecode & New String(" ", 10 - Len(Ergs(I).Ecode)))
                End If
            Next
            PrtFrm.PutLine(New String(" ", 156) & "7" & "^   ", "")
            Stmp = "Σε περίπτωση που καποιος εργαζομενος, για οποιονδήποτε λόγο κωλύεται να εργαστεί,   " & " Ο ΠΡΟΙΣΤΑΜΕΝΟΣ ΤΗΣ ΕΠΙΧΕΙΡΗΣΗΣ       Υ Π Η Ρ Ε Σ Ι Α  Κ Α Τ Α Θ Ε Σ Η Σ"
            PrtFrm.PutLine(Stmp & "6" & "    ", "")
            Stmp = "οφείλει σε συνενόηση με τον Προιστάμενο να φροντιζει για την αντικατάσταση του."
            PrtFrm.PutLine(Stmp & New String(" ", 156 - Len(Stmp)) & "6" & "    ", "")
            ' Α, Β and Γ show characters 1–11, 12–22 and 23–33 of the company's CxOraria text.
            Stmp = "ΩΡΑΡΙΑ    Α " & Mid(AdoRslt.Fields(7).Value, 1, 11) & "    Δ Αδεια"
            PrtFrm.PutLine(Stmp & New String(" ", 156 - Len(Stmp)) & "6" & "    ", "")
            Stmp = "          Β " & Mid(AdoRslt.Fields(7).Value, 12, 11) & "    Ρ Ρεπό "
            PrtFrm.PutLine(Stmp & New String(" ", 156 - Len(Stmp)) & "6" & "    ", "")
            Stmp = "          Γ " & Mid(AdoRslt.Fields(7).Value, 23, 11)
            PrtFrm.PutLine(Stmp & New String(" ", 156 - Len(Stmp)) & "6" & "    ", "")
            '------ tutlos
            PrtFrm.FixTitles("Προγραμμα Εργασίας Μήνα: " & Mhnas(Sdate) & " " & Year(Sdate), 0, False)
            PrtFrm.FixTitles("Επωνυμία     :" & AdoRslt.Fields(0).Value, 1, False)
            PrtFrm.FixTitles("Δραστηριότητα:" & AdoRslt.Fields(1).Value, 2, False)
            PrtFrm.FixTitles("Διεύθυνση    :" & Trim(AdoRslt.Fields(2).Value) & " " & Trim(AdoRslt.Fields(3).Value) & " " & Trim(AdoRslt.Fields(4).Value), 3, False)
            PrtFrm.FixTitles("Α.Φ.Μ.       :" & AdoRslt.Fields(5).Value & " Δ.Ο.Υ.:" & AdoRslt.Fields(6).Value, 4, False)
            Stmp = "              Ημερομηνία       "
            ' The weekday letters use the same 4-character cells so they line up over the day
            ' columns.
            For I = 1 To Len(Lbl(0).Text)
                Stmp = Stmp & "  " & Mid(Lbl(0).Text, I, 1) & " "
            Next
            PrtFrm.FixTitles(Stmp, 5, False)
            PrtFrm.FixTitles(New String(" ", 156) & "|", 6, True)
            Stmp = "Ονοματεπώνυμο                 |"
            For I = 1 To Len(Lbl(0).Text)
                ' Day numbers are two digits, so 5 prints as "05".
                Stmp = Stmp & " " & IIf(I <= 9, "0" & I, CStr(I)) & " "
            Next
            Stmp = Stmp & "|"
            PrtFrm.FixTitles(Stmp, 7, True, 1, 0)
            ' Prints at 156 columns with the eight title rows 0–7 set above.
            PrtFrm.Initprint(156, 8, 0, 0, True, True, False, "", "Example Soft Ltd", "")
            PrtFrm.PictPages()
        End If
		AdoRslt.Close()
	End Sub
End Class
