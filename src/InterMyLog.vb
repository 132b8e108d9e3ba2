' Hosts two embedded browser views that open a public-service web portal chosen by the global
' PopSelected, then fill in its login forms with codes and passwords read from the company's
' database row. Load sizes the form, loads the credentials into Tcode and Tpass according to
' PopSelected, and points the first view at a starting address. Each LoadCompleted then matches
' the current address and injects field values or clicks buttons to move the login along. Popups
' from the first view are moved into the second control, and Zord with FixOrder decides which
' control is on top. Closing logs out of some portals and resets PopSelected to 0.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class InterMyLog
	Inherits System.Windows.Forms.Form
	Dim Rslt As New ADODB.Recordset
	''' <summary>
	''' Which browser control FixOrder puts on top: 0 for the first, 1 for the second (popup)
	''' control.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Session segment cut out of the cookieless session address after the login page, so later
	''' pages can be built with the same session.
	''' </summary>
	Dim UniqeCon As String
	''' <summary>
	''' Guards one-shot autofill: cleared after the first fill, so a repeat visit to a login page
	''' does not refill (case 1 closes the form instead, avoiding a loop on rejected credentials).
	''' </summary>
	Dim FrstTm As Boolean
	''' <summary>
	''' Index 0 holds the tax-side or case 12 login, index 1 the insurance-side login (or
	''' ProjCode/ProjPass for case 15); see Load for which columns feed each.
	''' </summary>
	Dim Tcode(1) As String
	Dim Tpass(1) As String
	''' <summary>
	''' Counts fills of the session login page; after one fill a reload of that page is ignored.
	''' </summary>
	Dim YekaCod As Byte
	Dim CodYeka As Byte
	Dim Camka As String
	Dim ElemArr() As EO.WebBrowser.DOM.Element
	Dim Elem As EO.WebBrowser.DOM.Element
	Dim WebCtrl() As EO.WinForm.WebControl
	Dim WebView() As EO.WebBrowser.WebView
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		' Drops the form's reference to the recordset before closing.
		Rslt = Nothing
		Me.Close()
	End Sub
	
	Private Sub InterMyLog_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		' Runs on every activation: with both passwords blank there is nothing to autofill, so the
		' form reports through ErrMess and closes, except case 16, whose portal is loaded without
		' stored credentials.
		If Trim(Tpass(0) & Tpass(1)) = "" And PopSelected <> 16 Then
			ErrMess(108, "", "", 0)
			Me.Close()
		End If
	End Sub
	Private Sub Exodos()
		' Posts Close to the message queue so the form closes after the current key message has
		' finished processing, not in the middle of it.
		BeginInvoke(New MethodInvoker(AddressOf Close))
	End Sub
	
	Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
		If keyData = System.Windows.Forms.Keys.Escape Then
			' Escape returns True so the key goes no further; other keys return the function's
			' default False without calling the base implementation.
			ProcessCmdKey = True
			Exodos()
		End If
	End Function

	Private Sub InterMyLog_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	Private Sub InterMyLog_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		WebCtrl0.Top = 0
		WebCtrl0.Left = 0
		' The 40 twips leave a gap above the buttons; at 96 DPI (15 twips per pixel) a 600 px
		' client and a 23 px button give 9000 - 345 - 40 = 8615 twips, about 574 px.
		WebCtrl0.Width = Me.ClientRectangle.Width
		WebCtrl0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		' Both controls share the same bounds and overlap exactly; only the z-order from FixOrder
		' decides which one is visible.
		WebCtrl1.Top = 0
		WebCtrl1.Left = 0
		WebCtrl1.Width = Me.ClientRectangle.Width
		WebCtrl1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		' Buttons sit 10 twips above the bottom edge, inside the 40-twip gap left below the
		' browser controls.
		ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 10)
		StartBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(StartBut.Height) - 10)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 10)
	End Sub
	
	Private Sub InterMyLog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FrstTm = True
		YekaCod = 0
		' Arrays let the rest of the code address the two designer controls by index; WebView(1)
		' may later be replaced by a popup view.
		WebCtrl = New EO.WinForm.WebControl() {WebCtrl0, WebCtrl1}
		WebView = New EO.WebBrowser.WebView() {WebView0, WebView1}
		' Form takes four fifths of the screen width; e.g. a 1920 px screen gives 1536 px.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 5)
		' Height adds the button row and its 40-twip gap to four fifths of the screen height, so
		' the browser area itself is about four fifths.
		Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
		' Centres the form on the primary screen in both directions.
		Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)
		Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
		If PopSelected = 2 Or PopSelected = 15 Or PopSelected = 16 Or PopSelected = 21 Then
			Me.Text = "Συνδεση με Υ.Ε.Κ.Α."
		End If
		If PopSelected = 12 Then Me.Text = "Συνδεση με Σ.Ε.Π.Ε"
		
		If PopSelected <> 16 Then
			If PopSelected <> 15 Then
				' Scomp is quoted by doubling single quotes so a quote in the code cannot end the
				' SQL literal. Keyset cursor so RecordCount is known.
				Rslt.Open("Select CtaxisCode,CtaxisPass,CikaCode,CikaPass,PtaxisCode,PtaxisPass,Company.Lmemo,SepeUser,SepePass,Camka From Company Left Outer Join CompRest On Company.Ccode=CompRest.Ccode Where Company.Ccode='" & Replace(Scomp, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
				If Rslt.RecordCount > 0 Then
					If PopSelected <> 12 Then
						' Cases 1 and 13 use the personal tax columns (4, 5); case 12 uses the
						' SepeUser/SepePass columns; every other case uses the company tax columns
						' (0, 1).
						If PopSelected = 13 Or PopSelected = 1 Then
							Tcode(0) = Trim(Rslt.Fields(4).Value & "")
							Tpass(0) = Trim(Rslt.Fields(5).Value & "")
						Else
							Tcode(0) = Trim(CStr(Rslt.Fields(0).Value))
							Tpass(0) = Trim(CStr(Rslt.Fields(1).Value))
						End If
					Else
						Tcode(0) = Trim(Rslt.Fields(7).Value & "")
						Tpass(0) = Trim(Rslt.Fields(8).Value & "")
					End If
					' CStr on these columns, unlike the & "" pattern used above, has no guard for
					' a null value.
					Tcode(1) = Trim(CStr(Rslt.Fields(2).Value))
					Tpass(1) = Trim(CStr(Rslt.Fields(3).Value))
					' Takes the second character of Lmemo and converts it with Val, so a non-digit
					' or a missing character gives 0.
					CodYeka = Val(Mid(CStr(Rslt.Fields(6).Value), 2, 1))
					Camka = Trim(Rslt.Fields(9).Value & "")
				End If
				Rslt.Close()
			Else
				' Case 15 does not read the database; it takes the insurance login from the
				' globals ProjCode and ProjPass.
				Tcode(1) = ProjCode
				Tpass(1) = ProjPass
			End If
		End If
		
		' Start with the first control on top before any navigation.
		Zord = 0 : FixOrder()
		
		Select Case PopSelected
			Case 1
				' Navigation happens only when the needed credentials are present; otherwise the
				' form stays blank (Activated may already have closed it).
				If Trim(Tcode(0)) <> "" And Trim(Tpass(0)) <> "" Then
					WebView(0).LoadUrl("https://www1.aade.gr/taxisnet/mytaxisnet/protected/home.htm")
					' Case 1 has no popup flow, so the buttons that switch between the two
					' controls are hidden.
					StartBut.Visible = False
					PrtBut.Visible = False
				End If
			Case 2, 15, 21
				If Trim(Tcode(1)) <> "" And Trim(Tpass(1)) <> "" Then WebView(0).LoadUrl("https://eservices.yeka.gr")
			Case 3 To 11, 13, 14, 17 To 20
				If Trim(Tcode(1)) <> "" And Trim(Tpass(1)) <> "" Then
					Select Case PopSelected
						Case 3
							WebView(0).LoadUrl("https://apps.ika.gr/eAPDsso")
						Case 4
							WebView(0).LoadUrl("https://apps.ika.gr/eEmployerTransactions/faces/secure/index.xhtml")
						Case 5
							WebView(0).LoadUrl("https://apps.ika.gr/eClearanceCertEmp/faces/secureAll/index.xhtml")
						Case 6
							WebView(0).LoadUrl("https://apps.ika.gr/eEmployerInsStatement/faces/secureAll/index.xhtml")
						Case 7
							WebView(0).LoadUrl("https://apps.ika.gr/eDebtor/faces/secure/index.xhtml")
						Case 8
							WebView(0).LoadUrl("https://apps.ika.gr/eDebtorTransactions/faces/secure/index.xhtml")
						Case 9
							WebView(0).LoadUrl("https://apps.ika.gr/eDebtorRegulation/faces/secure/index.xhtml")
						Case 10
							WebView(0).LoadUrl("https://apps.ika.gr/eDebtorSettlement/faces/secure/index.xhtml")
						Case 11
							WebView(0).LoadUrl("https://apps.ika.gr/eInbox/faces/secure/index.xhtml")
						Case 13 'ΕΦΚΑ
							' Case 13 also needs Camka, which is entered on the last page of its
							' login chain.
							If Camka <> "" Then WebView(0).LoadUrl("https://www.idika.org.gr/EfkaServices/Account/GsisOAuth2Authenticate.aspx")
						Case 14 'ΕΤΕΑΕΠ
							WebView(0).LoadUrl("https://www.idika.org.gr/EteaepServices/Account/GsisOAuth2Authenticate.aspx")
						Case 17
							WebView(0).LoadUrl("https://apps.ika.gr/epidomaErgo")
						Case 18
							WebView(0).LoadUrl("https://apps.ika.gr/eAccess/login.xhtml")
						Case 19
							WebView(0).LoadUrl("https://apps.ika.gr/eCheckTEKA/secure/checkTEKA.xhtml")
						Case 20
							WebView(0).LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml")
					End Select
				End If
			Case 12
				' Case 12 needs both logins non-blank even though its form fill uses only index 0.
				If Trim(Tcode(0)) <> "" And Trim(Tpass(0)) <> "" And Trim(Tcode(1)) <> "" And Trim(Tpass(1)) <> "" Then WebView(0).LoadUrl("https://apps.sepenet.gr/portal/login")
			Case 16
				' Case 16 loads unconditionally; credentials are not checked here.
				WebView(0).LoadUrl("https://supportemployees.yeka.gr/")
		End Select
	End Sub
	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		' Shows the second (popup) control; StartBut below goes back to the first.
		Zord = 1 : FixOrder()
	End Sub
	
	Private Sub StartBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles StartBut.Click
		Zord = 0 : FixOrder()
	End Sub
	
	Private Function JsText(ByVal Txt As String) As String
		' Makes text safe inside a single-quoted JavaScript literal. Backslashes are doubled
		' first, so the backslash added before a quote is not doubled again: a'b\ becomes a\'b\\.
		Return Replace(Replace(Txt, "\", "\\"), "'", "\'")
	End Function
	
	Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView0.LoadCompleted, WebView1.LoadCompleted
		' Handles loads of both views, but only cases 13 and 14 test the address of the page just
		' loaded; the others read WebView(0).Url, so a load in the second view re-checks the first
		' view's address.
		Dim site As String = e.Url.ToString()
		' Any failure below, such as a missing element, jumps to L4 and is shown as a message box.
		On Error GoTo L4
		Select Case PopSelected
			Case 1
				' Prefix compare with the length of the literal (39), so a query string after the
				' login address still matches.
				If Microsoft.VisualBasic.Left(WebView(0).Url, 39) = "https://login.gsis.gr/mylogin/login.jsp" Then
					If FrstTm Then
						FrstTm = False
						WebView(0).EvalScript("document.getElementsByName('username')[0].value = '" & JsText(Trim(Tcode(0))) & "';")
						WebView(0).EvalScript("document.getElementsByName('password')[0].value = '" & JsText(Trim(Tpass(0))) & "';")
						ElemArr = WebView(0).GetDOMWindow.document.getElementsByName("btn_login")
						ElemArr(0).InvokeFunction("click")
					Else
						Me.Close()
						Exit Sub
					End If
				End If
			Case 2, 15, 16, 21
				If WebView(0).Url = "javascript:false" Then
					Exit Sub
				End If
				' Session login page: prefix up to "(S(" is 29 characters and the suffix is 27, so
				' the session token sits between them.
				If Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f" Then
					If YekaCod = 1 Then Exit Sub
					YekaCod = YekaCod + 1
					' Position 30 is the first character after the 29-character prefix; 24
					' characters are taken as the session segment.
					UniqeCon = Mid(WebView(0).Url, 30, 24)
					WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName')[0].value = '" & JsText(Trim(Tcode(1))) & "';")
					WebView(0).EvalScript("document.getElementsByName('ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password')[0].value = '" & JsText(Trim(Tpass(1))) & "';")
					Elem = WebView(0).GetDOMWindow.document.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_SiteLogin_Login")
					Elem.InvokeFunction("click")
				End If
				' Only case 21 goes on from the home page to the daily work-time search, reusing
				' the saved session segment.
				If Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 15) = "))/Default.aspx" And PopSelected = 21 Then
					WebView(0).LoadUrl("https://eservices.yeka.gr/(S(" & UniqeCon & "))/WTO/Workcard/DailyWorkTimesSearch.aspx")
				End If
				If WebView(0).Url = "https://eservices.yeka.gr/(S(" & UniqeCon & "))/WTO/Workcard/DailyWorkTimesSearch.aspx" And PopSelected = 21 Then
					' Each date is written into three elements (visible input, underlying control,
					' and the "_p" state field), with focus given first.
					Elem = WebView(0).GetDOMWindow.document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateFromEdit")
					Elem.InvokeFunction("focus")
					' Month is zero-padded: EntApo 3 gives "01/03/" followed by EntEtos(0); the
					' "_p" field gets year-03-01-0-0-0-0.
					WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateFromEdit').value = '01/" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "/" & CStr(EntEtos(0)) & "';")
					WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateFromEdit').value = '01/" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "/" & CStr(EntEtos(0)) & "';")
					WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateFromEdit_p').value = '" & CStr(EntEtos(0)) & "-" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "-" & "01" & "-0-0-0-0" & "';")
					' Lets pending messages run so the browser can process the From date before
					' the To date is set.
					System.Windows.Forms.Application.DoEvents()
					Elem = WebView(0).GetDOMWindow.document.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateToEdit")
					Elem.InvokeFunction("focus")
					' Day comes from GetMaxMonthDay for the same year and month, in the same three
					' elements as the From date.
					WebView(0).EvalScript("document.getElementById('igtxtctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateToEdit').value = '" & CStr(GetMaxMonthDay(CShort(Val(CStr(EntEtos(0)))), CShort(Val(CStr(EntApo))))) & "/" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "/" & CStr(EntEtos(0)) & "';")
					WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateToEdit').value = '" & CStr(GetMaxMonthDay(CShort(Val(CStr(EntEtos(0)))), CShort(Val(CStr(EntApo))))) & "/" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "/" & CStr(EntEtos(0)) & "';")
					WebView(0).EvalScript("document.getElementById('ctl00_ctl00_ContentHolder_ContentHolder_DailyWorkTimesSearchControl_DateToEdit_p').value = '" & CStr(EntEtos(0)) & "-" & IIf(EntApo <= 9, "0" & CStr(EntApo), CStr(EntApo)) & "-" & CStr(GetMaxMonthDay(CShort(Val(CStr(EntEtos(0)))), CShort(Val(CStr(EntApo))))) & "-0-0-0-0" & "';")
					System.Windows.Forms.Application.DoEvents()
				End If
				If Microsoft.VisualBasic.Left(WebView(0).Url, 40) = "https:  //supportemployees.services.gov.gr" Then
					System.Windows.Forms.Application.DoEvents()
					Elem = WebView(0).GetDOMWindow.document.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_UseGSISLink")
					Elem.InvokeFunction("click")
				End If
			Case 3 To 11, 20
				' FrstTm is cleared after the first load even if that load was not the login page,
				' so a later login page is not filled.
				If FrstTm Then
					If WebView(0).Url = "https://apps.ika.gr/eAccess/login.xhtml" Then
						WebView(0).EvalScript("document.getElementById('j_username').value = '" & JsText(Trim(Tcode(1))) & "';")
						WebView(0).EvalScript("document.getElementById('j_password').value = '" & JsText(Trim(Tpass(1))) & "';")
						ElemArr = WebView(0).GetDOMWindow.document.getElementsByTagName("button")
						' Clicks the first button element on the page.
						ElemArr(0).InvokeFunction("click")
					End If
					FrstTm = False
				End If
			Case 13 'ΕΦΚΑ
				If site = "https://www.idika.org.gr/EfkaServices/Account/GsisOAuth2Authenticate.aspx" Then
					' Case 13 walks a chain of pages: start button, tax login form, authorize
					' confirmation, then the AMKA entry, each matched by address.
					Elem = WebView(0).GetDOMWindow.document.getElementById("ContentPlaceHolder1_btnGGPSAuth_CD")
					Elem.InvokeFunction("click")
					System.Windows.Forms.Application.DoEvents()
				End If
				If Microsoft.VisualBasic.Left(site, 43) = "https://www1.gsis.gr/oauth2server/login.jsp" Then
					WebView(0).EvalScript("document.getElementsByName('j_username')[0].value = '" & JsText(Trim(Tcode(0))) & "';")
					WebView(0).EvalScript("document.getElementsByName('j_password')[0].value = '" & JsText(Trim(Tpass(0))) & "';")
					Elem = WebView(0).GetDOMWindow.document.getElementById("btn-login-submit")
					Elem.InvokeFunction("click")
				End If
				If Microsoft.VisualBasic.Left(site, 49) = "https://www1.gsis.gr/oauth2server/oauth/authorize" Then
					Elem = WebView(0).GetDOMWindow.document.getElementById("btn-submit")
					Elem.InvokeFunction("click")
				End If
				' AMKA step runs only when Camka is non-blank; otherwise the chain stops at that
				' page.
				If site = "https://www.idika.org.gr/EfkaServices/Account/SocSecAuthenticate.aspx" And Trim(Camka) <> "" Then
					WebView(0).EvalScript("document.getElementsByName('ctl00$ContentPlaceHolder1$ASPxFormLayout1$ASPxFormLayout1_E1AMKA')[0].value = '" & JsText(Trim(Camka)) & "';")
					Elem = WebView(0).GetDOMWindow.document.getElementById("ContentPlaceHolder1_ASPxFormLayout1_ASPxFormLayout1_E2btnEisodos_CD")
					Elem.InvokeFunction("click")
				End If
			Case 14 'ΕΤΕΑΕΠ
				If site = "https://www.idika.org.gr/EteaepServices/Account/GsisOAuth2Authenticate.aspx" Then
					Elem = WebView(0).GetDOMWindow.document.getElementById("ContentPlaceHolder1_btnGGPSAuth")
					Elem.InvokeFunction("click")
				End If
				If Microsoft.VisualBasic.Left(site, 43) = "https://www1.gsis.gr/oauth2server/login.jsp" Then
					WebView(0).EvalScript("document.getElementsByName('j_username')[0].value = '" & JsText(Trim(Tcode(0))) & "';")
					WebView(0).EvalScript("document.getElementsByName('j_password')[0].value = '" & JsText(Trim(Tpass(0))) & "';")
					Elem = WebView(0).GetDOMWindow.document.getElementById("btn-login-submit")
					Elem.InvokeFunction("click")
				End If
				If Microsoft.VisualBasic.Left(site, 49) = "https://www1.gsis.gr/oauth2server/oauth/authorize" Then
					Elem = WebView(0).GetDOMWindow.document.getElementById("btn-submit")
					Elem.InvokeFunction("click")
				End If
				If site = "https://www.idika.org.gr/EteaepServices/Account/SocSecAuthenticate.aspx" And Trim(Camka) <> "" Then
					WebView(0).EvalScript("document.getElementsByName('ctl00$ContentPlaceHolder1$ASPxFormLayout1$ASPxFormLayout1_E1AMKA')[0].value = '" & JsText(Trim(Camka)) & "';")
					Elem = WebView(0).GetDOMWindow.document.getElementById("ContentPlaceHolder1_ASPxFormLayout1_ASPxFormLayout1_E2btnEisodos_CD")
					Elem.InvokeFunction("click")
				End If
			Case 12
				If WebView(0).Url = "https://apps.sepenet.gr/portal/login" Then
					WebView(0).EvalScript("document.getElementsByName('username')[0].value = '" & JsText(Trim(Tcode(0))) & "';")
					WebView(0).EvalScript("document.getElementsByName('password')[0].value = '" & JsText(Trim(Tpass(0))) & "';")
					ElemArr = WebView(0).GetDOMWindow.document.getElementsByTagName("button")
					' Clicks the fourth button element. There is no one-shot guard here, so every
					' load of the login address refills and submits.
					ElemArr(3).InvokeFunction("click")
				End If
			Case 17, 18, 19
				' FrstTm is cleared only after a fill, unlike cases 3 to 11 and 20.
				If WebView(0).Url = "https://apps.ika.gr/eAccess/login.xhtml" And FrstTm Then
					WebView(0).EvalScript("document.getElementsByName('j_username')[0].value = '" & JsText(Trim(Tcode(1))) & "';")
					WebView(0).EvalScript("document.getElementsByName('j_password')[0].value = '" & JsText(Trim(Tpass(1))) & "';")
					ElemArr = WebView(0).GetDOMWindow.document.getElementsByTagName("button")
					ElemArr(0).InvokeFunction("click")
					FrstTm = False
				End If
		End Select
		Exit Sub
L4: 
		' Shows the error text and returns; the event handler ends after this.
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		On Error GoTo 0
	End Sub
	
	Private Sub FixOrder()
		' Only 0 and 1 change anything; other Zord values leave the order as is.
		Select Case Zord
			Case 0
				WebCtrl(0).BringToFront()
				WebCtrl(1).SendToBack()
			Case 1
				WebCtrl(0).SendToBack()
				WebCtrl(1).BringToFront()
		End Select
	End Sub
	
	Private Sub InterMyLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Any failure in the logout step jumps to L0, so the reset and disposal below still
		' happen.
		On Error GoTo L0
		If PopSelected = 2 Or PopSelected = 15 Or PopSelected = 16 Then
			' Logout is clicked only when the first view is not on either login page of the
			' session site, since those have no logout element.
			If Not (Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 13) = "))/login.aspx") And Not (Microsoft.VisualBasic.Left(WebView(0).Url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebView(0).Url, 27) = "))/login.aspx?ReturnUrl=%2f") Then
				Elem = WebView(0).GetDOMWindow.document.getElementById("ctl00_ctl00_ContentHolder_Logout")
				Elem.InvokeFunction("click")
				' Gives the logout request time to go out before the form goes away.
				Delay(3)
			End If
		End If
L0: 
		' Resets the global selection so the next open of this form starts from no portal.
		PopSelected = 0
		MyBase.Dispose()
		On Error GoTo 0
	End Sub

    Private Sub WebView_NewWindow(ByVal sender As Object, ByVal e As EO.WebBrowser.NewWindowEventArgs) Handles WebView0.NewWindow
        On Error GoTo L0
        ' Blanks the current second view before replacing it with the popup's view.
        WebView(1).LoadUrl("about:blank")
        Delay(5)
        ' The popup's WebView is hosted in the second control and stored as WebView(1), so later
        ' code that addresses WebView(1) uses the popup.
        WebCtrl(1).WebView = e.WebView
        WebView(1) = e.WebView
        ' Accepting lets the popup open in the view attached here instead of a separate window;
        ' then the second control is brought to the front.
        e.Accepted = True
        Zord = 1 : FixOrder()
        On Error GoTo 0
        Exit Sub
L0:
        ' Errors skip to the next step, so each later step is still attempted.
        Resume Next
    End Sub

    Private Sub WebView_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebView0.Closing
        ' When the first view raises Closing, the first control goes back on top and the second
        ' control is given WebView(1) and blanked.
        Zord = 0 : FixOrder()
        WebCtrl(1).WebView = WebView(1)
        WebView(1).LoadUrl("about:blank")
    End Sub
End Class
