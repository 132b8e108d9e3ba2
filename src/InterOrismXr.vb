' Drives an embedded web browser through a remote e-services site to prefill one employment form
' from a single worker's database row, then lets the user review it, print it or view generated
' PDFs. Load reads the row into Rslt and opens the site. Each DocumentComplete then checks
' WebBr(0)'s address and advances two counters, YekaCod for the login and landing pages and FrstTm
' for the form, so each completed page load performs one step. The address lists on the form are
' set over several reloads, and Tmr sets the remaining lists and presses the check button once
' that cascade ends. A second browser takes popups and PDFs, Zord and FixOrder decide which
' browser is in front, and closing the form logs out first when a session is open.
#Region "Imports"
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports MSHTML
#End Region

Public Class InterOrismXr
#Region "Declarations"
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Rslt holds the one joined row for the selected worker and stays open for the life of the
	''' form; every stage reads it by column position. Erslt is opened and closed again inside each
	''' lookup stage. DispOk becomes True once the closing logout has started, so any later
	''' FormClosing returns at once.
	''' </summary>
	Dim Rslt As New Recordset, Erslt As New Recordset, DispOk As Boolean
	''' <summary>
	''' UniqeCon keeps the 24-character session segment cut from the login address and is put back
	''' into the address when the form page is requested. Zord is 0 when the form browser is in
	''' front and 1 when the popup browser is. FrstTm counts form stages 0 to 7 and YekaCod counts
	''' login steps 0 to 2. Within one form instance neither counter goes back, so a page that loads
	''' again does not repeat a finished step.
	''' </summary>
	Dim UniqeCon As String, Zord As Byte, FrstTm As Byte, YekaCod As Byte
	''' <summary>
	''' Index 0 is the browser that holds the site session and the form; index 1 only shows popups
	''' and PDF documents.
	''' </summary>
	Private WebBr() As AxSHDocVw.AxWebBrowser
#End Region

#Region "Windows and Form Handlers"

	''' <summary>
	''' Logs out of the site before the form goes away, but only when a row was loaded and the form
	''' browser is not on either form of the login page. In that case a session is taken to be open,
	''' its logout anchor is clicked, and Delay(3) gives the request time to go out before the
	''' recordsets are released.
	''' </summary>
	Private Sub InterOrismXr_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim I As Integer, KeepMyView As MSHTML.HTMLDocument, Lytra As MSHTML.HTMLAnchorElement
        ' If the logout leads to another Close, for example from DocumentComplete reaching the
        ' plain login page, this flag makes that nested call skip the logout and the cleanup.
        If DispOk = True Then
            Exit Sub
        End If
        If Rslt.RecordCount <> 0 Then
			' Only the first 29 characters and the last 13 or 27 characters of the address are
			' compared, so any session segment between them matches; either login address means
			' there is no session to end.
			If Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                KeepMyView = TryCast(WebBr(0).Document, MSHTML.HTMLDocument)
                ' TryCast leaves the variables Nothing when the document or the logout anchor is
                ' missing, and in that case no click is attempted.
                If KeepMyView IsNot Nothing Then Lytra = TryCast(KeepMyView.getElementById("ctl00_ctl00_ContentHolder_Logout"), MSHTML.HTMLAnchorElement)
                If Lytra IsNot Nothing Then
                    Lytra.click()
                    Call Delay(3)
                End If
            End If
        End If
		' Rslt is closed only if its Open succeeded. Erslt is closed by the stage that opened it,
		' so here it is just dropped.
		If Rslt.State = ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Erslt = Nothing
		MyBase.Dispose()
	End Sub

	''' <summary>
	''' When the worker row is missing, Load reports the error and leaves Rslt empty, and the first
	''' activation then closes the form.
	''' </summary>
	Private Sub InterOrismXr_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Rslt.RecordCount <= 0 Then Call Exodos()
	End Sub

	''' <summary>
	''' Brings the form browser back to the front and enables printing again.
	''' </summary>
	Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
		Zord = 0
		Call FixOrder()
	End Sub

	''' <summary>
	''' Shows the popup browser, where PDFs and new windows appear; printing stays disabled while it
	''' is in front.
	''' </summary>
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
		Zord = 1
		Call FixOrder()
	End Sub

	''' <summary>
	''' Close is queued through BeginInvoke rather than called directly, so it runs after the
	''' current handler (Activated or the key handling) has returned.
	''' </summary>
	Private Sub Exodos()
		Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
	End Sub

    ''' <summary>
    ''' Escape closes the form even while a browser control has focus; returning True marks the key
    ''' as handled so it is not passed on.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = System.Windows.Forms.Keys.Escape Then
            ProcessCmdKey = True
            Call Exodos()
        End If
    End Function

	''' <summary>
	''' Printing applies to the form browser only. ExecWB with PROMPTUSER shows the print dialog
	''' before printing the current page.
	''' </summary>
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
	End Sub

	''' <summary>
	''' A second path for Escape, which closes directly instead of going through Exodos.
	''' </summary>
	Private Sub InterOrismXr_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Resets the counters, binds the two browser controls into WebBr, sizes the form from Main,
	''' loads the worker row and starts navigation only if a row exists. The counters must be zero
	''' before SendData runs, because the first DocumentComplete already tests YekaCod and FrstTm.
	''' </summary>
	Private Sub InterOrismXr_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim UR As String
		FrstTm = 0
		YekaCod = 0
		DispOk = False
		' ReDim WebBr(1) creates two slots, 0 and 1.
		ReDim WebBr(1) : WebBr(0) = Me.WebBr0 : WebBr(1) = Me.WebBr1
		' The form takes four fifths of Main: with Main 1000 pixels wide it becomes 800. The
		' height also adds the button height plus 40 twips, the strip that Resize keeps for the
		' buttons.
		Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(350)
		UniqeCon = ""
		Zord = 0
		' The form browser is brought to the front before anything loads.
		Call FixOrder()
		' Selects the worker named by Gcode(11): characters 1 to 10 give the Ccode and 11 to 20
		' the Ecode, each trimmed and with quotes doubled. Three subqueries take Symv, Apox and
		' Pros from the ErgDates row with the latest Dpros. Later code reads the tail columns by
		' offset from Fields.Count, for example CikaPass at Count-1 and Lmemo at Count-37, so a
		' column inserted anywhere in that tail shifts every offset.
		Rslt.Open("Select ErgRest.*,(Select Top 1 SymvDat From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Symv,Company.Lmemo,Ergaz.EaaAlod,Ergaz.EdtAlod,Ergaz.Eorism,Company.Yafm,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Ergaz.Eplhres,Ergaz.Efull,Ergaz.EkadEid,Ergaz.EypalOrom,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm,Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass From ((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where ErgRest.Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And ErgRest.Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		' ErrMess(99, ...) reports the missing row, and Activated then closes the form.
		If Rslt.RecordCount > 0 Then Call SendData() Else Call ErrMess(99, "", "", 0)
	End Sub

	''' <summary>
	''' Both browsers fill the same full-width area above the button strip and sit on top of each
	''' other; FixOrder decides which one shows. Example at 15 twips per pixel: a 600-pixel client
	''' height and a 25-pixel button give 9000 - 375 - 40 = 8585 twips, about 572 pixels, for the
	''' browsers, and the buttons end 20 twips above the bottom edge.
	''' </summary>
	Private Sub InterOrismXr_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' A minimized form reports a zero client area, which would give negative heights.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		WebBr0.Top = 0
		WebBr0.Left = 0
		WebBr0.Width = Me.ClientRectangle.Width
		WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		WebBr1.Top = 0
		WebBr1.Left = 0
		WebBr1.Width = Me.ClientRectangle.Width
		WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
	End Sub

	''' <summary>
	''' Completes the form after the address lists are done: the nationality parameter, identity
	''' list, insurance and education agency lists, education level and subject area, then the check
	''' button. Each block reads one part of the packed Fields(2) string or Fields(27). Errors jump
	''' to Errgron and resume, so a missing element skips only that one statement.
	''' </summary>
	Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
		Dim KeepMyView As MSHTML.HTMLDocument, ElemLst As MSHTML.HTMLSelectElement, ElemBox As MSHTML.HTMLInputElement
		On Error GoTo Errgron
		' The timer is disabled first, so each arming gives a single run.
		Tmr.Enabled = False
		' Fields(27) holds a numeric code. Any value other than 999 is sent with 132 added, so 5
		' becomes 137, while 999 is sent as 328. An empty value leaves the parameter untouched.
		If Trim(Rslt.Fields(27).Value) <> "" Then
			KeepMyView = WebBr(0).Document
			If Val(Rslt.Fields(27).Value) <> 999 Then
				KeepMyView.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
			Else
				KeepMyView.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
			End If
			' The hidden parameter is written first. After the pause, onmouseover is raised on the
			' visible list so that list's handlers run against the new hidden value.
			Call Delay(3)
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
			System.Windows.Forms.Application.DoEvents()
		End If
		' The first character of Fields(2) is a code point offset by one. A character with code 1
		' means nothing to set, code 2 gives case 1 and index 2, and code 13 gives case 12 and
		' index 5. Codes outside 2 to 13 focus the list but change nothing.
		If Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1 <> 0 Then
			KeepMyView = WebBr(0).Document
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
			Call Delay(3)
			Select Case Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1
				Case 1 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 2
				Case 2 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 6
				Case 3 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 9
				Case 4 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 11
				Case 5 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 12
				Case 6 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 3
				Case 7 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 7
				Case 8 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 8
				Case 9 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 10
				Case 10 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 1
				Case 11 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 4
				Case 12 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 5
			End Select
			' Setting selectedIndex from script raises no change event, so onchange is fired
			' explicitly.
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
			System.Windows.Forms.Application.DoEvents()
		End If
		KeepMyView = WebBr(0).Document
		' Character 7 is a single digit used directly as the list index; 0, or a non-digit for
		' which Val gives 0, leaves the list alone.
		If Val(Mid(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 7, 1))
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
			System.Windows.Forms.Application.DoEvents()
		End If
		' Characters 8 and 9 form a two-digit index, so "04" selects index 4; characters 13 and 14
		' below work the same way for the education agency.
		If Val(Mid(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
			Call Delay(3)
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 8, 2))
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).fireevent("onchange")
			System.Windows.Forms.Application.DoEvents()
		End If
		If Val(Mid(Rslt.Fields(2).Value, 13, 2)) <> 0 Then
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 13, 2))
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).fireevent("onchange")
			System.Windows.Forms.Application.DoEvents()
		End If
		' Characters 11 and 12 select the subject area by option value rather than by index,
		' through the table below; for example "03" sets value "15". Numbers above 10 match no
		' case, so the list is focused but keeps its value.
		If Val(Mid(Rslt.Fields(2).Value, 11, 2)) <> 0 Then
			Select Case Val(Mid(Rslt.Fields(2).Value, 11, 2))
				Case 1 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "18"
				Case 2 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "14"
				Case 3 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "15"
				Case 4 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "10"
				Case 5 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "16"
				Case 6 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "12"
				Case 7 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "11"
				Case 8 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "19"
				Case 9 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "17"
				Case 10 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "13"
			End Select
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).focus()
			System.Windows.Forms.Application.DoEvents()
		End If
		' The check button is clicked last, after every list has been set.
		ElemBox = KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyButton").item(0)
		ElemBox.click()
		System.Windows.Forms.Application.DoEvents()
		On Error GoTo 0
		Exit Sub
' Resume Next continues with the statement after the one that failed.
Errgron:
		Resume Next
	End Sub
#End Region

#Region "Local Subs and Functions"

	''' <summary>
	''' Both browsers share one area, so their z-order alone decides which is visible. Print is
	''' enabled for the form browser and disabled for the popup browser, because PrtBut_Click prints
	''' WebBr(0). Zord values other than 0 and 1 change nothing.
	''' </summary>
	Private Sub FixOrder()
		Select Case Zord
			Case 0
				WebBr(0).BringToFront()
				WebBr(1).SendToBack()
				PrtBut.Enabled = True
			Case 1
				WebBr(0).SendToBack()
				WebBr(1).BringToFront()
				PrtBut.Enabled = False
		End Select
	End Sub

	''' <summary>
	''' Runs for every completed document in either browser, frames included. It chooses the next
	''' step only from WebBr(0)'s address and the counters: the login page, then the landing page,
	''' then the form page through stages 0 to 7. Each form stage leaves after its writes, so the
	''' next completed load performs the next stage. A runtime error resumes with the next
	''' statement, so a missing element is skipped rather than stopping the sequence.
	''' </summary>
	Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
		Dim UR As String, Lytra As MSHTML.HTMLInputElement, KeepMyView As MSHTML.HTMLDocument, i As Integer, AA As Integer, Tmp As Recordset
        UR = eventArgs.uRL.ToString
		Tmp = New Recordset
        ' Frame placeholders complete with this address and carry nothing to automate.
        If UR = "javascript:false" Then Exit Sub
		On Error GoTo Errgron
		' Completing a generated PDF view must not run the form steps again.
		If InStr(1, Ur, "AnaggeliesPrintPDF") <> 0 Then GoTo Errexit
		' Login page reached by redirect. Characters 30 to 53 of the address, right after the
		' 29-character prefix, are saved as the session segment. The last two query columns fill
		' the user name and password, a 1 as the second character of Lmemo (Count-37) ticks the
		' extra checkbox, and then Login is clicked. Once YekaCod is 1, a login page that loads
		' again is left alone, so the credentials are not submitted twice.
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
			If YekaCod = 1 Then Exit Sub
			UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
			KeepMyView = WebBr0.Document
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value)
			KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 1).Value)
			If Val(Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 2, 1)) = 1 Then
				Lytra = KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                Lytra.click()
			End If
			Lytra = KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            Lytra.click()
			YekaCod += 1
		End If
		' Landing page after login. The form page is requested with the saved session segment, and
		' YekaCod 2 stops the request from being repeated if the landing page completes again.
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
			If YekaCod = 2 Then Exit Sub
			YekaCod += 1
			WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggelies.aspx")
		End If
		' Form work is limited to stages below 7; at stage 7 the lists are done and the rest
		' belongs to Tmr_Tick.
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 29) = "))/Anaggelies/Anaggelies.aspx" And FrstTm < 7 Then
			' Stages 0 and 1 set the two selection lists, stage 1 also writes the first nine
			' characters of Eafm, and each stage leaves at once so the next completed load moves
			' on.
			If FrstTm <= 1 Then
				KeepMyView = WebBr0.Document
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SKYpobolesList").item(0).value = 11
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(Rslt.Fields.Count - 6).Value))
				If FrstTm = 1 Then KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmErgazom").item(0).value = Trim(VB.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9))
				FrstTm += 1
				GoTo Errexit
			ElseIf FrstTm = 2 Then
				KeepMyView = WebBr(0).Document
				' The four lists that Tmr_Tick sets later are focused in turn before the text
				' fields are written.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' CkadEfor holds up to three 12-character slots starting at 1, 13 and 25. From
				' each non-blank slot, characters 1-2 and 4-5 are joined and the third is skipped,
				' so a slot beginning "12.34" gives "1234".
				If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).focus()
				End If
				If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				' YkadEfor is used first for this code. If it is blank, the first CkadEfor slot is
				' converted the same way, and if both are blank the field is left untouched.
				If Trim(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				ElseIf Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				Call FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoBox", 17)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 16).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 15).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 14).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 13).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 11).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Date columns stored as eight characters are split 2-2-4 with slashes, so
				' "31122020" becomes "31/12/2020". Blank dates are skipped and the control keeps
				' its own empty state.
				If Trim(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				' Egenos 0 selects "Male"; any other value selects "Female".
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 8).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Columns 3 to 18 are read by absolute position, so they depend on the column
				' order of ErgRest.* at the start of the select list, unlike the tail columns
				' counted from the end.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).value = Trim(Rslt.Fields(3).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				If Trim(Rslt.Fields(4).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).value = Mid(Rslt.Fields(4).Value, 1, 2) & "/" & Mid(Rslt.Fields(4).Value, 3, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(5).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).value = Mid(Rslt.Fields(5).Value, 1, 2) & "/" & Mid(Rslt.Fields(5).Value, 3, 2) & "/" & Mid(Rslt.Fields(5).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				' Characters 2, 4, 6, 10 and 15 of Fields(2) are flags: only the digit 1 gives
				' "True" and anything else gives "False".
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Character 3 uses the same offset-by-one code as the first character in Tmr_Tick:
				' code 2 gives case 1 and index 15, and code 19 gives case 18 and index 17. Any
				' other code leaves the list as it is.
				Select Case Asc(Mid(Rslt.Fields(2).Value, 3, 1)) - 1
					Case 1 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 15
					Case 2 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 18
					Case 3 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 2
					Case 4 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 19
					Case 5 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 1
					Case 6 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 3
					Case 7 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 9
					Case 8 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 10
					Case 9 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 14
					Case 10 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 4
					Case 11 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 5
					Case 12 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 6
					Case 13 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 7
					Case 14 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 8
					Case 15 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 11
					Case 16 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 12
					Case 17 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 16
					Case 18 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 17
				End Select
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 36).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				If Trim(Rslt.Fields(Rslt.Fields.Count - 35).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 4, 1)) = 1, "True", "False")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Character 5 is a single digit used directly as the index; a non-digit makes Val
				' return 0 and selects index 0.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 5, 1))
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).value = Trim(Rslt.Fields(6).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				If Trim(Rslt.Fields(7).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).value = Mid(Rslt.Fields(7).Value, 1, 2) & "/" & Mid(Rslt.Fields(7).Value, 3, 2) & "/" & Mid(Rslt.Fields(7).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 6, 1)) = 1, "True", "False")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).value = Trim(Rslt.Fields(8).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				If Trim(Rslt.Fields(9).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).value = Mid(Rslt.Fields(9).Value, 1, 2) & "/" & Mid(Rslt.Fields(9).Value, 3, 2) & "/" & Mid(Rslt.Fields(9).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(10).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).value = Mid(Rslt.Fields(10).Value, 1, 2) & "/" & Mid(Rslt.Fields(10).Value, 3, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				' Eoikokat values 0 to 3 select one of four options; any other value leaves the
				' list unchanged.
				Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
					Case 0 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Married"
					Case 1 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "NotMarried"
					Case 2 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Divorced"
					Case 3 : KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Widower"
				End Select
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Only the first 10 characters of EariMhtr are sent.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).value = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10))
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				Call FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmkaEdit", 21)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).value = Trim(Rslt.Fields(11).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 22).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' The address field joins Eodos and Earithm with a single space.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 24).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 23).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 25).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 26).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).value = Trim(Rslt.Fields(12).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).value = Trim(Rslt.Fields(13).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 10, 1)) = 1, "True", "False")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).value = Trim(Rslt.Fields(14).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				If Trim(Rslt.Fields(15).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).value = Mid(Rslt.Fields(15).Value, 1, 2) & "/" & Mid(Rslt.Fields(15).Value, 3, 2) & "/" & Mid(Rslt.Fields(15).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(16).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).value = Mid(Rslt.Fields(16).Value, 1, 2) & "/" & Mid(Rslt.Fields(16).Value, 3, 2) & "/" & Mid(Rslt.Fields(16).Value, 5, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				' The format groups thousands, so 1500 is written as "1,500", using the separators
				' of the current culture.
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).value = Format(Rslt.Fields(17).Value, "###,##0")
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).value = CStr(Rslt.Fields(18).Value)
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 15, 1)) = 1, "True", "False")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' EypalOrom 1 selects "Ypallhlos" and other values select "Ergatis". Eorism drives
				' the next list and LogosPeratosisList in the same way.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiXarakthrismosList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 27).Value = 1, "Ypallhlos", "Ergatis")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiXarakthrismosList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiSxeshApasxolisisList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 34).Value = 1, "Orismenou", "Ergou")
				KeepMyView.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiSxeshApasxolisisList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Both Eplhres and Efull equal to 1 gives "Pliris", and Eplhres 0 gives "Meriki".
				' Any other combination, for example Eplhres 1 with Efull 0, gives "EkPeritropis".
				If Rslt.Fields(Rslt.Fields.Count - 29).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 30).Value = 1 Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiKathestoApasxolhshsList").item(0).value = "Pliris"
				ElseIf Rslt.Fields(Rslt.Fields.Count - 30).Value = 0 Then
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiKathestoApasxolhshsList").item(0).value = "Meriki"
				Else
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiKathestoApasxolhshsList").item(0).value = "EkPeritropis"
				End If
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiKathestoApasxolhshsList").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiStep92Selection$KodikosEdit").item(0).value = Trim(Rslt.Fields(41).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LysiStep92Selection$KodikosEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' AA starts at 0 and is read back after GetApodoxes runs with the year and month
				' of SDate and the full Ergaz row in Tmp, whose column 58 is passed as well. The
				' value is divided by 100 and shown with two decimals, so 123456 appears as
				' "1,234.56", and an AA left at 0 appears as "0.00".
				AA = 0
				Tmp.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Rslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rslt.Fields(1).Value), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
				If Rslt.RecordCount > 0 Then Call Lbprog.GetApodoxes(Tmp, Year(SDate), 0, Month(SDate), 0, Tmp.Fields(58).Value, "", "", 0, 0, 0, "", "", AA)
				Tmp.Close()
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiApodoxesEdit").item(0).value = Format(AA / 100, "###,##0.00")
				KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiApodoxesEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
				' Pros and Apox are stored year first, so "20201231" is rewritten as "31/12/2020".
				' Apox fills three date fields, each only when it is not blank.
				If Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateProslipsisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 1, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateProslipsisEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateApolysisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateApolysisEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiOrismenouEwsEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiOrismenouEwsEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateLastDayEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
					KeepMyView.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LysiDateLastDayEdit").item(0).focus()
					System.Windows.Forms.Application.DoEvents()
				End If
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LogosPeratosisList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 34).Value = 1, "LixiXronou", "LixiErgou")
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LogosPeratosisList").item(0).focus()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LogosPeratosisCommentsBox").item(0).focus()
				' The comments box receives EntPar(0) to EntPar(4) joined with no separator.
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LogosPeratosisCommentsBox").item(0).VALUE = Lbprog.EntPar(0) & Lbprog.EntPar(1) & Lbprog.EntPar(2) & Lbprog.EntPar(3) & Lbprog.EntPar(4)
				System.Windows.Forms.Application.DoEvents()
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value)
				KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).focus()
				System.Windows.Forms.Application.DoEvents()
                ' FrstTm becomes 3 without leaving, so the stage-3 block below runs in this same
                ' call.
                FrstTm = 3
			End If
			' Stage 3 sets the first address list from Fields(23) and raises onchange, and the
			' next completed load handles stage 4.
			If FrstTm = 3 Then
				If Trim(Rslt.Fields(23).Value) <> "" Then
					KeepMyView = WebBr(0).Document
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.Fields(23).Value)
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
					KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")
				Else
					' With no region code the location cascade never starts, so the remaining
					' lists are set from the timer instead. The timer is armed here only when the
					' region is empty, and otherwise at the stage where the cascade stops, so
					' Tmr_Tick runs once.
					Tmr.Enabled = True
					Tmr.Interval = 5000
				End If
				FrstTm = 4
				System.Windows.Forms.Application.DoEvents()
				GoTo Errexit
			ElseIf FrstTm = 4 Then
				' Stage 4 sets the second address level. The value written is the 1-based position
				' of the matching row in KalPerEnot ordered by KalSynd and then KalCode. AA counts
				' rows until one matches Fields(24) as code and Fields(23) as parent, so a match
				' on the third row sends "3". On a match AA becomes -1 to mark it as found.
				If Trim(Rslt.Fields(23).Value) <> "" And Trim(Rslt.Fields(24).Value) <> "" Then
					AA = 0
					Erslt.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					If Erslt.RecordCount > 0 Then
						Erslt.MoveFirst()
						Do
							AA += 1
							If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(24).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(23).Value) Then
								KeepMyView = WebBr(0).Document
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = CStr(AA)
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
								AA = -1
								Exit Do
							End If
							Erslt.MoveNext()
						Loop Until Erslt.EOF = True
					End If
					Erslt.Close()
				End If
				FrstTm = 5
				' If nothing was selected (AA still holds a row count, or stays 0 because
				' Fields(24) was blank) and a region was given, the cascade stops here: FrstTm
				' jumps to 7 and the timer completes the form. With a blank region the timer was
				' already armed in stage 3.
				If AA <> -1 And Trim(Rslt.Fields(23).Value) <> "" Then
					FrstTm = 7
					Tmr.Enabled = True
					Tmr.Interval = 5000
				End If
				System.Windows.Forms.Application.DoEvents()
				GoTo Errexit
			ElseIf FrstTm = 5 Then
				' Stage 5 repeats the lookup one level down, in KalDimos ordered by DimSynd and
				' DimCode, matching Fields(25) under Fields(24).
				If Trim(Rslt.Fields(24).Value) <> "" And Trim(Rslt.Fields(25).Value) <> "" Then
					AA = 0
					Erslt.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					If Erslt.RecordCount > 0 Then
						Erslt.MoveFirst()
						Do
							AA += 1
							If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(25).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(24).Value) Then
								KeepMyView = WebBr(0).Document
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = CStr(AA)
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
								AA = -1
								Exit Do
							End If
							Erslt.MoveNext()
						Loop Until Erslt.EOF = True
					End If
					Erslt.Close()
				End If
				FrstTm = 6
				If AA <> -1 And Trim(Rslt.Fields(23).Value) <> "" Then
					FrstTm = 7
					Tmr.Enabled = True
					Tmr.Interval = 5000
				End If
				System.Windows.Forms.Application.DoEvents()
				GoTo Errexit
			ElseIf FrstTm = 6 Then
				' Stage 6 is the last level: KalKoin is matched on Fields(26) under Fields(25).
				' Unlike the earlier levels it raises no onchange and keeps no found marker, and
				' stage 7 follows either way.
				If Trim(Rslt.Fields(25).Value) <> "" And Trim(Rslt.Fields(26).Value) <> "" Then
					AA = 0
					Erslt.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					If Erslt.RecordCount > 0 Then
						Erslt.MoveFirst()
						Do
							AA += 1
							If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(26).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(25).Value) Then
								KeepMyView = WebBr(0).Document
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = CStr(AA)
								KeepMyView.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
								Exit Do
							End If
							Erslt.MoveNext()
						Loop Until Erslt.EOF = True
					End If
					Erslt.Close()
				End If
				FrstTm = 7
				System.Windows.Forms.Application.DoEvents()
				' The timer is armed here only when a region was given; with a blank region, stage
				' 3 already armed it.
				If Trim(Rslt.Fields(23).Value) <> "" Then
					Tmr.Enabled = True
					Tmr.Interval = 5000
				End If
			End If
		End If
        ' Reaching the plain login page, as after a logout, closes the form, and DispOk keeps that
        ' close from logging out again. This test uses the address of the completed document
        ' rather than WebBr(0)'s address.
        If VB.Left(Ur, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(Ur, 13) = "))/login.aspx" Then Me.Close()
Errexit:
        On Error GoTo 0
        Tmp = Nothing
        Exit Sub

Errgron:
        Resume Next
	End Sub

	''' <summary>
	''' Starts the chain. Opening the site root leads to the login page that DocumentComplete
	''' recognizes, and Silent stops the control from showing script error dialogs. If navigation
	''' raises an error, the message is shown and the form closes.
	''' </summary>
	Private Sub SendData()
		On Error GoTo Errgron
		WebBr(0).Navigate("https://eservices.yeka.gr")
		WebBr(0).Silent = True
		GoTo Errexit
Errgron:
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Me.Close()
Errexit:
		On Error GoTo 0
	End Sub

	''' <summary>
	''' Any navigation whose address contains "PDF" or "pdf", in either browser, brings the popup
	''' browser to the front, where the document appears, and disables printing.
	''' </summary>
	Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
		Dim URL As String, TarFra As String, Cancel As String
		URL = eventArgs.uRL.ToString()
		TarFra = eventArgs.targetFrameName
		Cancel = eventArgs.cancel
		If InStr(1, URL, "PDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
			Zord = 1
			Call FixOrder()
		End If
	End Sub

	''' <summary>
	''' Popups from the form browser open inside WebBr(1) instead of a separate window. WebBr(1) is
	''' first loaded with about:blank and given Delay(4) so its Application object is ready, and
	''' that object is then handed back through ppDisp. Errors are skipped.
	''' </summary>
	Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
		On Error GoTo Errgron
		WebBr(1).Navigate("about:blank")
		Call Delay(4)
		eventArgs.ppDisp = WebBr(1).Application
		On Error GoTo 0
		Exit Sub
Errgron:
		Resume Next
	End Sub

	''' <summary>
	''' When a page closes its window, for example a popup shown in WebBr(1), the form browser
	''' returns to the front. The popup browser is then cleared so old content does not appear the
	''' next time it is shown.
	''' </summary>
	Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
		Zord = 0
		Call FixOrder()
		WebBr(1).Navigate("about:blank")
	End Sub
#End Region
End Class
