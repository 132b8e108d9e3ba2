' Looks up one employee for the current payroll month whose Kcovid flags contain a 2, loads that
' employee's pay record into PrtKin, and then drives an embedded browser through the portal's
' login, a jump to the COVID parental-leave form, and automatic filling of that form. Load runs
' the query, fills PrtKin, picks Wpos and calls SendData, which only opens the portal. Every later
' step runs in WebView_LoadCompleted, where the current URL, YekaCod (login and redirect) and
' FrstTm (form-filling steps) choose what happens next. Pop-up windows from the first view are
' moved into the second control, and Zord with FixOrder decides which of the two stacked browser
' panes is visible. Closing the form logs out of the session when the page is not a login page,
' then releases the recordset and disposes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Imports ADODB
Imports EO.WebBrowser.DOM
Imports EO.WebBrowser

Partial Friend Class InterCovid
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Query result with one row per matching employee, read by ordinal: 0 Eafm, 1 Ypar, 2
	''' CikaCode, 3 CikaPass, 4 Lmemo, 5 ClogTrap, 6 Yafm, 7 Cmemo. The SELECT list order must stay
	''' in step with the field indexes used in LoadCompleted.
	''' </summary>
	Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' Opened and closed inside form-filling step 3 only, to hand the full Ergaz row of the
	''' employee to GetApodoxes.
	''' </summary>
	Dim ErgRslt As New ADODB.Recordset
	
	''' <summary>
	''' Payroll record for the employee, year and month of Sdate, filled in Load. It supplies the
	''' hire date, the leave start and end dates, the per-day flags and the amounts that step 3
	''' types into the form.
	''' </summary>
	Dim PrtKin As Lbprog.Kinrec
	
	''' <summary>
	''' Session token taken from the main view's URL. Characters 30 to 53 follow the 29-character
	''' prefix that ends in "(S(". It is used to build the form URL inside the same session.
	''' </summary>
	Dim UniqeCon As String
	
	''' <summary>
	''' Form-filling step counter. Steps 0, 1 and 2 each set one field and add 1. Step 3 fills the
	''' rest and sets the counter to 4, which no Case matches, so later loads of the form page
	''' change nothing.
	''' </summary>
	Dim FrstTm As Byte
	''' <summary>
	''' Which pane is in front: 0 is the main view, where printing is allowed; 1 is the pop-up view.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Counts the one-time navigation steps: 0 to 1 when the login is submitted, 1 to 2 when the
	''' form page is requested. This way repeated load events do not log in or redirect twice.
	''' </summary>
	Private YekaCod As Byte
	''' <summary>
	''' Set once the logout has been attempted, so that a second close request, such as the one
	''' fired when the login page loads after logout, skips straight out of FormClosing.
	''' </summary>
	Private DispOk As Boolean
	
	''' <summary>
	''' Scratch DOM handles shared by every step. Each use looks the element up again before
	''' touching it.
	''' </summary>
	Dim ElemArr() As Element
	Dim Elem As Element
    ''' <summary>
    ''' Index 0 is the main control and view; index 1 holds the pop-up. WebView(1) is replaced each
    ''' time the main view opens a new window.
    ''' </summary>
    Private WebCtrl() As EO.WinForm.WebControl
    ''' <summary>
    ''' Index 0 always drives the portal; LoadCompleted reads its Url for every state test.
    ''' </summary>
    Private WebView() As EO.WebBrowser.WebView

    ''' <summary>
    ''' Working values for step 3. CntDays counts the leave dates actually written (at most 5).
    ''' Wdate and Wstr hold the current date or amount text.
    ''' </summary>
    Dim I As Byte
    ''' <summary>
    ''' Reset to 0 at the start of step 3. A value of 4 after the fourth date is what allows the
    ''' fifth date to be written.
    ''' </summary>
    Dim CntDays As Byte
    ''' <summary>
    ''' Index into PrtKin.KasthDt. KasthDt(Wpos) is the leave start date and KasthDt(Wpos + 1) is
    ''' the end date. Load sets it to 0, 2 or 4.
    ''' </summary>
    Dim Wpos As Byte
    Dim Wdate As Date
    Dim Wstr As String
    ''' <summary>
    ''' Summed pay amounts, day units and contributions for step 3. WasthAx is reused afterwards for
    ''' the value that GetApodoxes returns.
    ''' </summary>
    Dim WasthAx, WasthDays, WasthEisf As Long
	
	''' <summary>
	''' Load shows an error when the query finds nothing. Activated then closes the form through
	''' Exodos, so the empty form never stays open.
	''' </summary>
	Private Sub InterCovid_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Checked on each activation, not only the first; an empty result keeps requesting a
		' close.
		If Rslt.RecordCount <= 0 Then
            Exodos()
            Exit Sub
        End If
	End Sub
	
	''' <summary>
	''' Logs out of the portal before the form goes away, unless the logout has already been tried.
	''' </summary>
	Private Sub InterCovid_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Guards against re-entry. The logout click can load the login page, and LoadCompleted
		' then calls Close again.
		If DispOk = True Then Exit Sub
		If Rslt.RecordCount <> 0 Then
			' Skip the logout when the main view already shows either form of the session login
			' page (prefix of 29 characters, then the token, then the page name with or without
			' the return-path query). On those pages there is no session to end.
			If (VB.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebView(0).Url, 13) = "))/login.aspx") = False And (VB.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f") = False Then
				DispOk = True
                ' The logout link is looked up by id and clicked only if it exists. Delay(3) then
                ' gives the request time before the view is torn down.
                Elem = WebView(0).GetDOMWindow().document.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Elem IsNot Nothing Then
                    Elem.InvokeFunction("click")
                    Delay(3)
                End If
			End If
		End If
		' Close the recordset only when it is open. It is then dropped and the form is disposed
		' explicitly.
		If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
		Rslt = Nothing
		Me.Dispose()
	End Sub
	
	''' <summary>
	''' Posts Close to the message queue through BeginInvoke. The form therefore closes after the
	''' current handler (Activated or key processing) has returned, not inside it.
	''' </summary>
	Private Sub Exodos()
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
	End Sub
	
	''' <summary>
	''' Escape is consumed here and closes the form through Exodos. Every other key gets the
	''' function's default False, so normal key handling goes on.
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case System.Windows.Forms.Keys.Escape
                ProcessCmdKey = True
                Exodos()
        End Select
    End Function

    ''' <summary>
    ''' Both buttons only switch which browser pane is in front; neither navigates.
    ''' </summary>
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub

    ''' <summary>
    ''' Printing is allowed only while the main view is in front (Zord 0). FixOrder also disables
    ''' the button when the pop-up pane is shown.
    ''' </summary>
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord <> 0 Then Exit Sub
        WebView(0).Print()
    End Sub
	
	''' <summary>
	''' Closes on Escape if the key reaches the form's KeyDown event.
	''' </summary>
	Private Sub InterCovid_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	''' <summary>
	''' Resets the step counters, collects the designer controls into arrays, sizes the form, runs
	''' the employee query and, when a row is found, loads the payroll record and starts the
	''' browser.
	''' </summary>
	Private Sub InterCovid_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FrstTm = 0
        YekaCod = 0
        DispOk = False
        ' The arrays must exist before FixOrder, which indexes WebCtrl, and before any browser
        ' event, which indexes WebView.
        WebCtrl = New EO.WinForm.WebControl() {WebCtrl0, WebCtrl1}
        WebView = New EO.WebBrowser.WebView() {WebView0, WebView1}
        ' The size is 4/5 of the Main window, with room for the button strip plus 40 twips added
        ' to the height. For example, a Main window 1000 pixels wide gives a form about 800 pixels
        ' wide.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
		UniqeCon = ""
		Zord = 0
		FixOrder()

		' Two versions of the same query. With AccSql 0 the Kcovid test uses Instr; otherwise it
		' uses PatIndex. Both keep rows whose Kcovid contains '2', for the year and month of
		' Sdate, Kapod 0 and EypalOrom up to 2.
		If Appl.AccSql = 0 Then
			' Gcode(11) packs the company code in characters 1 to 10 and the employee code in
			' characters 11 to 20. Single quotes are doubled before they go into the SQL. The
			' keyset cursor gives a usable RecordCount for the checks that follow.
			Rslt.Open("Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Lmemo,ClogTrap,Yafm,Cmemo From ((Ergaz Inner Join Company On " & "Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Kins On " & "Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Kapod=0 And Kins.Ketos=" & Year(Sdate) & " And Kmonth=" & Month(Sdate) & " And Instr(1,Kcovid,'2')<>0 And EypalOrom<=2 And " & "Ergaz.Ccode='" & Replace(Mid(Gcode(11), 1, 10), "'", "''") & "' And " & "Ergaz.Ecode='" & Replace(Mid(Gcode(11), 11, 10), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			Else
                Rslt.Open("Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Lmemo,ClogTrap,Yafm,Cmemo From ((Ergaz Inner Join Company On " & "Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ypo.Ccode=Ergaz.Ccode And Ypo.Ycode=Ergaz.Eypo) Inner Join Kins On " & "Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode Where Kins.Kapod=0 And Kins.Ketos=" & Year(Sdate) & " And Kmonth=" & Month(Sdate) & " And PatIndex('%2%',Kcovid)<>0 And EypalOrom<=2 And " & "Ergaz.Ccode='" & Replace(Mid(Gcode(11), 1, 10), "'", "''") & "' And " & "Ergaz.Ecode='" & Replace(Mid(Gcode(11), 11, 10), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		End If
		
		' Only the first row is used. PrtKin is keyed by the same codes and period as the query.
		If Rslt.RecordCount > 0 Then
			Rslt.MoveFirst()
			PrtKin.Initialize()
			PrtKin.Ccode = Mid(Gcode(11),1,10)
			PrtKin.Ecode = Mid(Gcode(11),11,10)
			PrtKin.Ketos = Year(Sdate)
			PrtKin.Kmonth = Month(Sdate)
			PrtKin.Kapod = 0
			' Loads the payroll record with this fixed set of option flags. CalcKinSums then fills
			' in its totals before any amounts are read.
			LoadKinKin(PrtKin,False,False,True,True,False,False,False,False)
			CalcKinSums(PrtKin)
            ' Picks the leave-date slot from the Kcovid entries equal to 2. A later match wins: if
            ' entries 0 and 2 are both 2, Wpos ends at 4, and the dates come from KasthDt(4) and
            ' KasthDt(5).
            If PrtKin.Kcovid(0) = 2 Then Wpos = 0
            If PrtKin.Kcovid(1) = 2 Then Wpos = 2
            If PrtKin.Kcovid(2) = 2 Then Wpos = 4
            ' Only starts the navigation. Every later action is driven by LoadCompleted.
            SendData()
        Else
            ' Reports the empty result with message 18; Activated then closes the form.
            ErrMess(18, "", "", 0)
        End If

    End Sub

    ''' <summary>
    ''' Both browser controls get the same rectangle, so only their z-order decides which one is
    ''' seen.
    ''' </summary>
    Private Sub InterCovid_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Minimized, layout is skipped because the client area is then empty.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        WebCtrl0.Top = 0
        WebCtrl0.Left = 0
        WebCtrl0.Width = Me.ClientRectangle.Width
        ' The panes stop PrtBut's height plus 40 twips above the bottom of the client area.
        WebCtrl0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebCtrl1.Top = 0
        WebCtrl1.Left = 0
        WebCtrl1.Width = Me.ClientRectangle.Width
        WebCtrl1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' The buttons sit 20 twips above the bottom, which centres them in the 40-twip margin left
        ' under the panes.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

    ''' <summary>
    ''' Opens the portal's start page in the main view. The portal's redirect to its session login
    ''' page triggers the login step in LoadCompleted.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo ERR0
        WebView(0).LoadUrl("https://eservices.yeka.gr")
        GoTo EXIT0
ERR0:
        ' A failure to start loading shows the error text and closes the form.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
EXIT0:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Brings the pane chosen by Zord to the front, sends the other behind it, and enables the
    ''' print button only for the main view.
    ''' </summary>
    Private Sub FixOrder()

        Select Case Zord
            Case 0
                WebCtrl(0).BringToFront()
                WebCtrl(1).SendToBack()
                PrtBut.Enabled = True

            Case 1
                WebCtrl(0).SendToBack()
                WebCtrl(1).BringToFront()
                PrtBut.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' State machine run on every completed load in either view. The main view's URL and the
    ''' counters YekaCod and FrstTm decide whether to log in, open the leave form, fill one more
    ''' step of it, or close the form.
    ''' </summary>
    Private Sub WebView_LoadCompleted(sender As Object, e As LoadCompletedEventArgs) Handles WebView0.LoadCompleted, WebView1.LoadCompleted
        Dim Url As String = e.Url.ToString()

        ' Placeholder frame loads carry no page state and are ignored.
        If Url = "javascript:false" Then Return

        ' From here on, any failing statement, such as a missing element or an empty element
        ' array, is skipped through Resume Next and execution goes on with the next line.
        On Error GoTo ERRH

        ' Loads of the PDF print output are ignored, so they cannot restart any step.
        If InStr(1, Url, "PrintPDF") <> 0 Then GoTo FORGET

        ' Session login page reached through the redirect: this runs at most once, raising YekaCod
        ' from 0 to 1.
        If VB.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            ' Example: for a URL made of the 29-character prefix, a 24-character token and the
            ' page name, Mid from 30 for 24 characters returns exactly the token.
            UniqeCon = Mid(WebView(0).Url, 30, 24)

            ' User name and password come from fields 2 and 3, trimmed and passed through JsEscape
            ' before being placed inside the quoted script string.
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName')[0].value = '" & JsEscape(Trim(Rslt.Fields(2).Value)) & "';")
            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password')[0].value = '" & JsEscape(Trim(Rslt.Fields(3).Value)) & "';")
            ' The second character of field 4 switches on the extra checkbox. For example, "01"
            ' gives Val("1") = 1, so the box is clicked; "00" leaves it alone.
            If Val(Mid(Rslt.Fields(4).Value, 2, 1)) = 1 Then
                ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox")
                ElemArr(0).InvokeFunction("click")
            End If
            ' Submitting the login by clicking the button. The next completed load should be the
            ' session's default page.
            ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login")
            ElemArr(0).InvokeFunction("click")
        End If

        ' The default page after login: this runs at most once, raising YekaCod from 1 to 2, and
        ' goes straight to the leave form in the same session.
        If VB.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebView(0).Url, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            WebView(0).LoadUrl("https://eservices.yeka.gr/(S(" & UniqeCon & "))/PR/ParentalLeaveCovid.aspx")
        End If

        ' The form page is matched by position. The token ends at character 53, so the
        ' 29-character page path starts at character 54.
        If VB.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Mid(WebView(0).Url, 54, 29) = "))/PR/ParentalLeaveCovid.aspx" Then
            ' Acts only when the load that fired covers the same first 83 characters as the main
            ' view's URL. Loads in the pop-up view or of other documents are ignored.
            If VB.Left(WebView(0).Url, 83) <> VB.Left(Url, 83) Then Exit Sub
            ' Each qualifying load of the form page advances exactly one step, so the three
            ' selection fields are set on separate loads, in order.
            Select Case FrstTm
                Case < 3
                    If FrstTm = 0 Then
                        ' Step 0 sets the branch list to the numeric value of field 1 and fires
                        ' the list's onchange handler.
                        WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$ParentalLeaveView$PararthmaSelection$PararthmaListEdit')[0].value = '" & Val(Trim(Rslt.Fields(1).Value)) & "';")
                        ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$ParentalLeaveView$PararthmaSelection$PararthmaListEdit")
                        ElemArr(0).InvokeFunction("onchange")
                    End If
                    If FrstTm = 1 Then
                        ' Step 1 sets the second list to the fixed value 178 and fires its
                        ' onchange handler.
                        WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$ParentalLeaveView$SKYpobolesList')[0].value = '" & 178 & "';")
                        ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$ParentalLeaveView$SKYpobolesList")
                        ElemArr(0).InvokeFunction("onchange")
                    End If
                    If FrstTm = 2 Then
                        ' Step 2 writes the first 9 characters of field 0 into the employee field.
                        ' No handler is fired here.
                        WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$ParentalLeaveView$AfmErgazom')[0].value = '" & VB.Left(Rslt.Fields(0).Value, 9) & "';")
                    End If
                    ' The jump to FORGET ends the event, so the closing-page test further down is
                    ' not reached during these steps.
                    FrstTm += 1
                    GoTo FORGET
                ' Step 3 runs once. It fills the hire date, up to five leave dates with their
                ' daily wage and contributions, the total pay, the bank details and the
                ' representative's number.
                Case 3
                    FrstTm = 4
                    ' The hire date is stored as yyyymmdd. For example, 20200315 is written as
                    ' 15/03/2020 to the visible editor and the plain field, and as
                    ' 2020-03-15-0-0-0-0 to the hidden _p field. Every date and amount below
                    ' follows this pattern of three elements.
                    WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_DateProslipsisEdit').value = '" & Mid(PrtKin.Iproslipsi(0), 7, 2) & "/" & Mid(PrtKin.Iproslipsi(0), 5, 2) & "/" & Mid(PrtKin.Iproslipsi(0), 1, 4) & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_DateProslipsisEdit').value = '" & Mid(PrtKin.Iproslipsi(0), 7, 2) & "/" & Mid(PrtKin.Iproslipsi(0), 5, 2) & "/" & Mid(PrtKin.Iproslipsi(0), 1, 4) & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_DateProslipsisEdit_p').value = '" & Mid(PrtKin.Iproslipsi(0), 1, 4) & "-" & Mid(PrtKin.Iproslipsi(0), 5, 2) & "-" & Mid(PrtKin.Iproslipsi(0), 7, 2) & "-0-0-0-0';")
                    Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_DateProslipsisEdit")
                    Elem.InvokeFunction("focus")

                    ' The counters are cleared so that the totals below start from zero on this
                    ' single pass.
                    CntDays = 0
                    WasthDays = 0
                    WasthAx = 0
                    WasthEisf = 0
                    ' The day units are the sum of the six KprAsth entries.
                    WasthDays = PrtKin.KprAsth(0) + PrtKin.KprAsth(1) + PrtKin.KprAsth(2) + PrtKin.KprAsth(3) + PrtKin.KprAsth(4) + PrtKin.KprAsth(5)
                    ' The pay total is Kaxia3 plus Kepidoma plus the second column of all 30
                    ' Ksposo rows. Contributions add only the second column of the first 12
                    ' KergodAx rows.
                    WasthAx = PrtKin.Kaxia3 + PrtKin.Kepidoma
                    For I = 0 To 29
                        WasthAx = WasthAx + PrtKin.Ksposo(I, 1)
                        If I <= 11 Then WasthEisf = WasthEisf + PrtKin.KergodAx(I, 1)
                    Next

                    ' The dates are filled only when IcalcType is 0; any other value leaves all
                    ' date fields empty and CntDays at 0.
                    If PrtKin.IcalcType = 0 Then
                        ' KasthDt holds ddmmyyyy text. It is rebuilt as dd/mm/yyyy for CDate, and
                        ' the first leave date is written only if that day of the month is flagged
                        ' 1 in Khmerol.
                        Wdate = CDate(Mid(PrtKin.KasthDt(Wpos), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos), 5, 4))
                        Wstr = Format(Wdate, "ddMMyyyy")
                        If PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 Then
                            CntDays += 1
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit1').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit1').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit1_p').value = '" & Mid(Wstr, 5, 4) & "-" & Mid(Wstr, 3, 2) & "-" & Mid(Wstr, 1, 2) & "-0-0-0-0';")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit1")
                            Elem.InvokeFunction("focus")
                            ' Daily amount = (amount / 100) / (day units / 10). Dates 1 to 3 get
                            ' half of it. Example: WasthAx 300000 and WasthDays 250 give 3000 / 25
                            ' = 120, so "60.00" is entered.
                            Wstr = Format(((WasthAx / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit1")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit1').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit1').value = '" & Wstr & "';")
                            ' Format uses the system decimal separator. Overwriting the third
                            ' character from the end with a dot gives the hidden field a
                            ' dot-decimal value; for example, "60,00" becomes "60.00".
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit1_p').value = '" & Wstr & "';")

                            ' The contribution amount uses the same per-day formula and the same
                            ' halving as the wage amount.
                            Wstr = Format(((WasthEisf / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit1")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit1').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit1').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit1_p').value = '" & Wstr & "';")
                        End If
                    End If

                    ' Date 2: move forward from the previous date to the next day flagged 1,
                    ' stopping once the end date KasthDt(Wpos + 1) is passed. The date is written
                    ' only if it is flagged and not after the end date.
                    If PrtKin.IcalcType = 0 Then
                        Wdate = Wdate.AddDays(1)
                        ' The loop ends either on a flagged day or just past the end date, so it
                        ' always finishes within the leave period plus one day.
                        Do While Not (PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 Or Wdate > CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)))
                            Wdate = Wdate.AddDays(1)
                        Loop
                        Wstr = Format(Wdate, "ddMMyyyy")
                        If PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 And Wdate <= CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)) Then
                            CntDays += 1
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit2').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit2').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit2_p').value = '" & Mid(Wstr, 5, 4) & "-" & Mid(Wstr, 3, 2) & "-" & Mid(Wstr, 1, 2) & "-0-0-0-0';")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit2")
                            Elem.InvokeFunction("focus")
                            Wstr = Format(((WasthAx / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit2")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit2').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit2').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit2_p').value = '" & Wstr & "';")
                            Wstr = Format(((WasthEisf / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit2")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit2').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit2').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit2_p').value = '" & Wstr & "';")
                        End If
                    End If

                    ' Date 3 repeats the search from wherever date 2 left Wdate, even when date 2
                    ' was not written.
                    If PrtKin.IcalcType = 0 Then
                        Wdate = Wdate.AddDays(1)
                        Do While Not (PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 Or Wdate > CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)))
                            Wdate = Wdate.AddDays(1)
                        Loop
                        Wstr = Format(Wdate, "ddMMyyyy")
                        If PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 And Wdate <= CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)) Then
                            CntDays += 1
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit3').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit3').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit3_p').value = '" & Mid(Wstr, 5, 4) & "-" & Mid(Wstr, 3, 2) & "-" & Mid(Wstr, 1, 2) & "-0-0-0-0';")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit3")
                            Elem.InvokeFunction("focus")
                            Wstr = Format(((WasthAx / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit3")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit3').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit3').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit3_p').value = '" & Wstr & "';")
                            Wstr = Format(((WasthEisf / 100) / (WasthDays / 10)) / 2, "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit3")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit3').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit3').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit3_p').value = '" & Wstr & "';")
                        End If
                    End If

                    ' Date 4 uses the same search. Unlike dates 1 to 3, its wage and contribution
                    ' amounts are not halved.
                    If PrtKin.IcalcType = 0 Then
                        Wdate = Wdate.AddDays(1)
                        Do While Not (PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 Or Wdate > CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)))
                            Wdate = Wdate.AddDays(1)
                        Loop
                        Wstr = Format(Wdate, "ddMMyyyy")
                        If PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 And Wdate <= CDate(Mid(PrtKin.KasthDt(Wpos + 1), 1, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 3, 2) & "/" & Mid(PrtKin.KasthDt(Wpos + 1), 5, 4)) Then
                            CntDays += 1
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit4').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit4').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit4_p').value = '" & Mid(Wstr, 5, 4) & "-" & Mid(Wstr, 3, 2) & "-" & Mid(Wstr, 1, 2) & "-0-0-0-0';")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit4")
                            Elem.InvokeFunction("focus")
                            ' Full daily amount: with the earlier example, 3000 / 25 gives
                            ' "120.00".
                            Wstr = Format(((WasthAx / 100) / (WasthDays / 10)), "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit4")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit4').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit4').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit4_p').value = '" & Wstr & "';")
                            Wstr = Format(((WasthEisf / 100) / (WasthDays / 10)), "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit4")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit4').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit4').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit4_p').value = '" & Wstr & "';")
                        End If
                    End If

                    ' A fifth date is tried only when all four earlier dates were written.
                    If CntDays = 4 Then
                        ' Only the very next calendar day is checked, against its Khmerol flag and
                        ' without the end-date test.
                        Wdate = Wdate.AddDays(1)
                        Wstr = Format(Wdate, "ddMMyyyy")
                        If PrtKin.Khmerol(VB.Day(Wdate) - 1) = 1 Then
                            CntDays += 1
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit5').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit5').value = '" & Mid(Wstr, 1, 2) & "/" & Mid(Wstr, 3, 2) & "/" & Mid(Wstr, 5, 4) & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit5_p').value = '" & Mid(Wstr, 5, 4) & "-" & Mid(Wstr, 3, 2) & "-" & Mid(Wstr, 1, 2) & "-0-0-0-0';")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveDateEdit5")
                            Elem.InvokeFunction("focus")
                            Wstr = Format(((WasthAx / 100) / (WasthDays / 10)), "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit5")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit5').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit5').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_LeaveWageEdit5_p').value = '" & Wstr & "';")
                            Wstr = Format(((WasthEisf / 100) / (WasthDays / 10)), "####.00")
                            Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit5")
                            Elem.InvokeFunction("focus")
                            WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit5').value = '" & Wstr & "';")
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit5').value = '" & Wstr & "';")
                            Mid(Wstr, Len(Wstr) - 2, 1) = "."
                            WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_EisforesEdit5_p').value = '" & Wstr & "';")
                            ' The fifth date also gets a fixed leave-type text in its type box.
                            WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$LeaveTypeBox5')[0].value = 'Κανονική Αδεια';")
                        End If
                    End If

                    ' GetApodoxes gets the employee's Ergaz row, the period and field 58 of that
                    ' row. The value left in WasthAx after the call is what goes into the
                    ' total-pay field.
                    ErgRslt.Open("Select * From Ergaz Where Ccode='" & Replace(Mid(Gcode(11), 1, 10), "'", "''") & "' And Ecode='" & Replace(Mid(Gcode(11), 11, 10), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rslt.RecordCount > 0 Then GetApodoxes(ErgRslt, Year(Sdate), 0, Month(Sdate), 0, ErgRslt.Fields(58).Value, "", "", 0, 0, 0, "", "", WasthAx)
                    ErgRslt.Close()

                    ' Total pay is WasthAx / 100 with two decimals. It gets the same three-element
                    ' write and dot-decimal fix as the daily amounts.
                    Wstr = Format(WasthAx / 100, "#####.00")
                    Elem = WebView(0).GetDOMWindow().document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_ApodoxesEdit")
                    Elem.InvokeFunction("focus")
                    WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_ApodoxesEdit').value = '" & Wstr & "';")
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_ApodoxesEdit').value = '" & Wstr & "';")
                    Mid(Wstr, Len(Wstr) - 2, 1) = "."
                    WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_ParentalLeaveControl_StoixeiaParentalLeave_StoixeiaParentalLeaveView_ApodoxesEdit_p').value = '" & Wstr & "';")

                    ' The bank code is the trimmed first 3 characters of field 7. It is written to
                    ' both the hidden parameter and the visible list, and the list then gets focus
                    ' and a mouseover.
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$BankSelectionSelection$ParameterHidden')[0].value = '" & Trim(VB.Left(Rslt.Fields(7).Value, 3)) & "';")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$BankSelectionSelection$ParameterList')[0].value = '" & Trim(VB.Left(Rslt.Fields(7).Value, 3)) & "';")
                    ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$BankSelectionSelection$ParameterList")
                    ElemArr(0).InvokeFunction("focus")
                    ElemArr(0).InvokeFunction("onmouseover")
                    ' The IBAN box is focused before field 5, trimmed, is written into it.
                    ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$IBANBox")
                    ElemArr(0).InvokeFunction("focus")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeave$StoixeiaParentalLeaveView$IBANBox')[0].value = '" & Trim(Rslt.Fields(5).Value) & "';")
                    ' Switching to the representative tab first makes its fields present. Field 6
                    ' is then entered and the check button is clicked.
                    Elem = WebView(0).GetDOMWindow().document.getElementById("StoixeiaParentalLeaveEkprosoposTabId")
                    Elem.InvokeFunction("click")
                    WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeaveEkprosopos$StoixeiaParentalLeaveEkprosoposView$CheckAfmProswpoyEdit')[0].value = '" & Trim(Rslt.Fields(6).Value) & "';")
                    ElemArr = WebView(0).GetDOMWindow().document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$ParentalLeaveControl$StoixeiaParentalLeaveEkprosopos$StoixeiaParentalLeaveEkprosoposView$CheckAfmProswpoyButton")
                    ElemArr(0).InvokeFunction("click")
                    ' Lets the page and the form process pending messages after the last click.
                    Application.DoEvents()

            End Select
        End If

        ' Reaching the plain session login page (with no return path), for example after the
        ' logout, closes the form.
        If VB.Left(Url, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(Url, 13) = "))/login.aspx" Then Me.Close()

        GoTo FORGET
' Skips the failing statement and continues with the next one, keeping the event running to its
' end.
ERRH:
        Resume Next
FORGET:
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Pop-ups opened by the main view are shown in the second control. The main view keeps its
    ''' session page.
    ''' </summary>
    Private Sub WebView_NewWindow(sender As Object, e As NewWindowEventArgs) Handles WebView0.NewWindow
        On Error GoTo FORGET
        ' The previous pop-up page is blanked and given Delay(3) before its view is swapped out.
        WebView(1).LoadUrl("about:blank")
        Delay(3)
        ' The new view replaces both the control's view and slot 1 of the array, so later code
        ' that uses WebView(1) reaches the pop-up.
        Dim OldView As EO.WebBrowser.WebView = WebCtrl(1).WebView
        WebCtrl(1).WebView = e.WebView
        WebView(1) = e.WebView
        ' The old view is disposed only when it is a different object from the new one.
        If OldView IsNot Nothing AndAlso OldView IsNot e.WebView Then OldView.Dispose()
        ' Accepting the event lets the new window open inside the control instead of being
        ' refused.
        e.Accepted = True
        ' The pop-up pane is brought to the front, which also disables printing until the Prev
        ' button restores the main view.
        Zord = 1
        FixOrder()
        On Error GoTo 0
        Exit Sub
FORGET:
        ' Any failing statement is skipped and the swap goes on with the next line.
        Resume Next
    End Sub

End Class
