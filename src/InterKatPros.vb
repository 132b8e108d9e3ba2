' Drives an embedded web browser through a remote e-services site. It logs in with stored
' credentials, opens a submission form page, fills that page's fields from values held in LbEktyp
' and PrtKatPros, and logs out when the form closes. Load builds the two-browser array, sizes the
' form and starts navigation in WebBr(0). From then on WebBr_DocumentComplete works as a state
' machine keyed on the page path and on YekaCod, FrstTm and AfmPressed, doing one step per
' completed page load, while pop-ups and PDF navigations go to WebBr(1). Option Strict Off is
' needed for the late-bound value, click, focus and fireevent calls on the DOM items.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class InterKatPros
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Session token cut out of the site's URL path at login and put back into the form page
    ''' address. Empty until the login page has loaded.
    ''' </summary>
    Dim UniqeCon As String
	''' <summary>
	''' Set to True once logout has started in FormClosing, so that a later close (for example from
	''' DocumentComplete after the logout reloads the login page) skips the logout and disposal
	''' block.
	''' </summary>
	Dim DispOk As Boolean
	Dim SelVal As Short
	''' <summary>
	''' Step counter for the form page. Each load of that page while FrstTm is at or below the
	''' threshold does one step and adds one. The fill runs only once the counter reaches the
	''' threshold plus one.
	''' </summary>
	Dim FrstTm As Short
	''' <summary>
	''' Which browser is in front: 0 shows WebBr(0) and enables printing, 1 shows WebBr(1) and
	''' disables it. FixOrder reads it, and PrtBut_Click prints only at 0.
	''' </summary>
	Dim Zord As Byte
	''' <summary>
	''' Progress through the site: 0 before login, 1 after the login form has been submitted, 2
	''' after the default page has redirected to the form page. Each step checks it first, so it
	''' runs at most once per value.
	''' </summary>
	Dim YekaCod As Byte
	''' <summary>
	''' Becomes True just before the representative check button is clicked, so the page load that
	''' the click may cause does not run the long fill again.
	''' </summary>
	Dim AfmPressed As Boolean
	''' <summary>
	''' Indexed view of the designer controls WebBr0 and WebBr1, filled in Load. Every handler that
	''' uses WebBr(n) depends on Load having run first.
	''' </summary>
	Dim WebBr() As AxSHDocVw.AxWebBrowser
	
	''' <summary>
	''' Logs out of the site before the form goes away, unless the browser already sits on the login
	''' page. Either way it then deletes the file named by FlExtName and disposes the form.
	''' </summary>
	Private Sub InterKatPros_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Doc As MSHTML.HTMLDocument
		Dim Anch As MSHTML.HTMLAnchorElement
		Dim dd As Object
		
		If DispOk = True Then Exit Sub
		' Both login-page forms (bare, or with the ReturnUrl suffix) mean no session is open, so
		' the logout click is skipped. The 29-character prefix plus the 13- or 27-character tail
		' must match exactly.
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx" Then GoTo Ok
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then GoTo Ok
		
		' Set before the click because the logout load can reach DocumentComplete, which calls
		' Me.Close and re-enters this handler. The flag makes that second pass return at once.
		DispOk = True
		
        Doc = WebBr(0).Document
		
		Anch = Doc.getElementById("ctl00_ctl00_ContentHolder_Logout")
		' The logout link is looked up by id. If the page has no such element, Anch stays Nothing
		' and nothing is clicked.
		If Not Anch Is Nothing Then Anch.click()
		' Waits through Delay(3) after the logout click, before the file deletion and Dispose that
		' follow.
		Delay(3)
Ok: 
        ' Dir returns an empty string when the file does not exist, so Kill is called only for a
        ' file that is present.
        If Dir(FlExtName) <> "" Then Kill(FlExtName)
		MyBase.Dispose()
    End Sub
    Private Sub Exodos()
        ' Posts Close through BeginInvoke so it runs after the current key handling has returned,
        ' not inside ProcessCmdKey.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
    End Sub
    ''' <summary>
    ''' Intercepts Escape at the command-key level and closes the form. The function's result is
    ''' left at its default False for every other key, and the base method is not called.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            Case Keys.Escape
                ProcessCmdKey = True
                Exodos()
        End Select

    End Function
	
	''' <summary>
	''' Brings the main browser (WebBr(0)) to the front and enables printing.
	''' </summary>
	Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click

		Zord = 0
		Call FixOrder()
		
	End Sub
	
	''' <summary>
	''' Brings the second browser, which holds pop-ups and PDFs, to the front and disables printing.
	''' </summary>
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click

        Zord = 1
		Call FixOrder()
		
	End Sub
	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		
		' Only acts while the main browser is in front (Zord = 0). It inserts an empty string at
		' the end of the body, then opens the browser's own print dialog with the prompt shown to
		' the user.
		If Zord = 0 Then WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
		If Zord = 0 Then WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
		
	End Sub
	
	Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
		
		' Selects the whole file name whenever the box gets focus, so the user can copy it in one
		' keystroke, as the tooltip set in Load tells them to.
		FileName.SelectionStart = 0
        FileName.SelectionLength = Len(FileName.Text)
		
	End Sub
	
	Private Sub InterKatPros_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		
		If KeyCode = Keys.Escape Then
			eventArgs.Handled = True
            Me.Close()
		End If
		
	End Sub
	
	''' <summary>
	''' Sets up the form and starts the automated session. Order matters: WebBr must be assigned
	''' before FixOrder and SendData index into it.
	''' </summary>
	Private Sub InterKatPros_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
		
		YekaCod = 0
		DispOk = False
		
		' The file-name box stays disabled until DocumentComplete reaches the site's default page
		' after login.
		FileName.Enabled = False
		FileName.Text = FlExtName
		
		FrstTm = 0
		
		FileName.AutoSize = False
		FileName.Height = 18
		
		ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")
		' The form gets 4/5 of Main's size, with extra height for the button row plus 40 twips. At
		' 96 DPI (15 twips per pixel), a Main of 1000x800 px gives a width of 800 px, and a height
		' of 640 px plus the button height plus about 3 px.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
		Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
		' 150 twips and 350 twips are about 10 and 23 pixels from the screen's top and left at 96
		' DPI.
		Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
		
		UniqeCon = ""
		SelVal = 0
		Zord = 0
		' Starts with the main browser in front, then SendData begins navigation. Every later step
		' is driven by browser events.
		Call FixOrder()
		Call SendData()
		
	End Sub
	
	''' <summary>
	''' Both browsers are stacked in the same place and fill the client area above the button row.
	''' Only the one in front, chosen by FixOrder, is visible.
	''' </summary>
	Private Sub InterKatPros_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

		' A minimized window has a client height near zero, which would make the browser heights
		' negative, so layout is skipped.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Browser height is the client height minus the button height minus 40 twips. Buttons and
        ' labels sit 20 twips above the bottom edge, leaving a 20-twip gap between the browser and
        ' the buttons.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)

        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Lbl.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)

    End Sub
	''' <summary>
	''' Opens the site's start page in WebBr(0). The redirect to the login page that follows is
	''' handled in DocumentComplete.
	''' </summary>
	Private Sub SendData()
		
		Dim KodErg As String
		Dim Cfp As String
		Dim Mis As String
		
		
		' A failure while starting navigation shows the error text in a critical message box and
		' closes the form.
		On Error GoTo Counter_Err
		AfmPressed = False
		
		WebBr(0).Navigate("https://eservices.yeka.gr")

		' Silent suppresses the browser's own dialog boxes, such as script error prompts, while
		' the page is driven from code.
		WebBr(0).Silent = True
		
		Exit Sub
Counter_Err: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
	End Sub
	
    ''' <summary>
    ''' Puts one of the two stacked browsers in front and enables the print button only for the main
    ''' one. Zord values other than 0 or 1 change nothing.
    ''' </summary>
    Private Sub FixOrder()

        Select Case Zord
            Case Is = 0
                WebBr(0).BringToFront()
                WebBr(1).SendToBack()
                PrtBut.Enabled = True
            Case Is = 1
                WebBr(0).SendToBack()
                WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select

    End Sub
	''' <summary>
	''' One-shot click of the representative check button. The timer disables itself first, so the
	''' click is not repeated on later ticks.
	''' </summary>
	Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
		
		' If the document or the button is missing, the error handler resumes at the next
		' statement, so the tick never raises an error.
		On Error GoTo Counter_Err
		Dim Doc As MSHTML.HTMLDocument
		Dim Wba0 As MSHTML.HTMLInputElement
		
		Doc = WebBr(0).Document
		Tmr.Enabled = False

		' Finds the button by its form name and takes the first match.
		Wba0 = Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsEkproswpou$StoixeiaKatastashsEkproswpouView$CheckAfmProswpoyButton").item(0)
		Wba0.click()
		System.Windows.Forms.Application.DoEvents()
		Exit Sub
		
Counter_Err: 
		Resume Next
	End Sub
	
	''' <summary>
	''' Runs once per completed document in either browser, including frames, and advances the
	''' automated session. The path tail and the counters decide which step applies. Any failing DOM
	''' access jumps to Counter_Err, which resumes at the next statement, so a missing field skips
	''' only that one assignment.
	''' </summary>
	Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
		
		On Error GoTo Counter_Err
		Dim URL As String
		Dim Doc As MSHTML.HTMLDocument
		Dim Wbs0 As MSHTML.HTMLSelectElement
		Dim Wbs00 As MSHTML.HTMLSelectElement
		Dim Wba0 As MSHTML.HTMLInputElement
		Dim Wbt0 As MSHTML.HTMLInputElement
		Dim Wbt1 As MSHTML.HTMLTextElement
		Dim Hrs As String
        URL = eventArgs.uRL.ToString()
		' Frames that load javascript:false are ignored, so they neither advance nor reset any
		' step.
		If URL = "javascript:false" Then Exit Sub
		
		' Loads whose URL carries showapodoxes=0, and any load while WebBr(1) shows a
		' showapodoxes=1 page, are ignored entirely.
		If InStr(1, URL, "showapodoxes=0") <> 0 Or InStr(1, WebBr(1).LocationURL, "showapodoxes=1") <> 0 Then
			Exit Sub
		End If
		
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
			
			' Login is filled only while YekaCod is 0. A second load of the login page afterwards
			' leaves the form alone.
			If YekaCod = 1 Then Exit Sub
			YekaCod = YekaCod + 1
			' The session token starts right after the 29-character prefix and is taken as 24
			' characters, which are positions 30 to 53 of the URL.
			UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
			Doc = WebBr(0).Document
			
            ' Credentials come from LbEktyp and are trimmed before being written into the login
            ' form's user and password inputs.
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(LbEktyp.IkaCode)
            Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(LbEktyp.IkaPass)
			
			' When CodYeka is 1, the extra login check box is clicked before the login button is
			' pressed.
			If LbEktyp.CodYeka = 1 Then
				Wbt0 = Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
				Wbt0.click()
			End If
			
			Wbt0 = Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
			Wbt0.click()
		End If
		
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
			
			' The default page is handled once, when YekaCod moves from 1 to 2. This step also
			' enables the file-name box for copying.
			If YekaCod = 2 Then Exit Sub
			YekaCod = YekaCod + 1
			FileName.Enabled = True
            ' Rebuilds the form page address from the stored UniqeCon, so the request stays inside
            ' the same session path.
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/SK/SygkentrwtikhPararthmatos.aspx")

		End If
		
		If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 36) = "))/SK/SygkentrwtikhPararthmatos.aspx" Then
			
			' Step threshold: CheckState.Checked is 1 and Unchecked is 0, so each checked box adds
			' 2. With both unchecked, loads at FrstTm 0 to 3 are steps and the fill waits for
			' FrstTm 4. With one box checked, steps run to FrstTm 5 and the fill waits for 6.
			If FrstTm <= 3 + ((PrtKatPros.SymplPin(0).CheckState + PrtKatPros.SymplPin(1).CheckState) * 2) Then 
Xarkod: 
				Doc = WebBr(0).Document
				
				If FrstTm = 0 Then
					' Step 0 selects the branch list entry. Val reads the leading number from
					' YpoPar, so a value starting "12" gives 12 and an empty string gives 0.
					Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$PararthmaSelection$PararthmaListEdit").item(0).value = VB.Val(LbEktyp.YpoPar)
                End If

                ' Step 1 chooses the submission type in the list. Inside the Else block the
                ' assignments run in order, so a later matching condition overrides an earlier
                ' one. For example, SymplPin(0) checked together with PinEid index 2 leaves the
                ' value 81.
                If FrstTm = 1 Then
					
					If PrtKatPros.SymplPin(0).CheckState = System.Windows.Forms.CheckState.Unchecked And PrtKatPros.SymplPin(1).CheckState = System.Windows.Forms.CheckState.Unchecked And PrtKatPros.PinEid.SelectedIndex = 1 Then
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 1
                    Else

                        If PrtKatPros.SymplPin(0).CheckState = System.Windows.Forms.CheckState.Checked Then Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 4
                        If PrtKatPros.SymplPin(1).CheckState = System.Windows.Forms.CheckState.Checked Then Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 3

                        If PrtKatPros.PinEid.SelectedIndex = 2 Then Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 81
                        If PrtKatPros.PinEid.SelectedIndex = 4 Then Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 83
                        If PrtKatPros.PinEid.SelectedIndex = 5 Then Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).value = 84

                    End If
                    If PrtKatPros.SymplPin(0).CheckState = System.Windows.Forms.CheckState.Checked Or PrtKatPros.SymplPin(1).CheckState = System.Windows.Forms.CheckState.Checked Then
                        ' Setting value from code does not raise the page's onchange handler, so
                        ' it is fired by hand when a check box is ticked. These are the cases in
                        ' which the threshold allows two more loads.
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$SKYpobolesList").item(0).fireevent("onchange")
                    End If
                End If

                ' Step 2 fills the protocol number and the date, but only for the check-box or
                ' PinEid cases listed in the condition.
                If FrstTm = 2 Then

                    Doc = WebBr(0).Document
                    If PrtKatPros.SymplPin(0).CheckState = System.Windows.Forms.CheckState.Checked Or PrtKatPros.SymplPin(1).CheckState = System.Windows.Forms.CheckState.Checked Or PrtKatPros.PinEid.SelectedIndex = 2 Or PrtKatPros.PinEid.SelectedIndex = 3 Or PrtKatPros.PinEid.SelectedIndex = 4 Or PrtKatPros.PinEid.SelectedIndex = 5 Then
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$CorrectiveProtocolBox").item(0).value = Trim(LbEktyp.ProtPin)
                        Doc.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_SygkentrwtikhPararthmatosView_CorrectiveDateYpovolisEdit").value = Trim(LbEktyp.DatPin)
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$SygkentrwtikhPararthmatosView$CorrectiveDateYpovolisEdit").item(0).value = Trim(LbEktyp.DatPin)
                        ' DatPin is read as dd/mm/yyyy at positions 1, 4 and 7 and rewritten for
                        ' the hidden field as yyyy-mm-dd-0-0-0-0. For example, DD/MM/YYYY becomes
                        ' YYYY-MM-DD-0-0-0-0.
                        Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_SygkentrwtikhPararthmatosView_CorrectiveDateYpovolisEdit_p").item(0).value = Mid(LbEktyp.DatPin, 7, 4) & "-" & Mid(LbEktyp.DatPin, 4, 2) & "-" & Mid(LbEktyp.DatPin, 1, 2) & "-0-0-0-0"
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_SygkentrwtikhPararthmatosView_CorrectiveDateYpovolisEdit").item(0).focus()

                    End If
                End If
				
				' Every stepping load, including those past step 2 that do nothing, adds one and
				' returns. The fill below therefore runs only on a load after the threshold.
				FrstTm = FrstTm + 1
				Exit Sub
			End If
			
			
			' The fill runs once per session: it needs the counter past the threshold and
			' AfmPressed still False.
			If FrstTm >= 4 + ((PrtKatPros.SymplPin(0).CheckState + PrtKatPros.SymplPin(1).CheckState) * 2) And Not AfmPressed Then
				Doc = WebBr(0).Document
				' Refills only when the men, women and minors boxes are all blank, so a page
				' already carrying values is not overwritten.
				If VB.Trim((Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MenEdit").item(0).value)) = "" And VB.Trim((Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_WomenEdit").item(0).value)) = "" And VB.Trim((Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MinorsEdit").item(0).value)) = "" Then
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$KODSelection$KodikosEdit").item(0).value = LbEktyp.CkadEfor
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$KODSelection$KodikosEdit").item(0).focus()
                    ' After each field is set and focused, DoEvents lets the page's scripts handle
                    ' the focus before the next field is touched.
                    System.Windows.Forms.Application.DoEvents()

                    ' Each number is written three times: to the visible igtxt box, to the named
                    ' form field, and to the hidden _p field. The pattern ####0 gives a plain
                    ' integer, so 7 becomes "7" and 0 stays "0".
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MenEdit").item(0).value = VB.Format(LbEktyp.Serg(0), "####0")
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$MenEdit").item(0).value = VB.Format(LbEktyp.Serg(0), "####0")
                    Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MenEdit_p").item(0).value = VB.Format(LbEktyp.Serg(0), "####0")
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MenEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_WomenEdit").item(0).value = VB.Format(LbEktyp.Serg(1), "####0")
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$WomenEdit").item(0).value = VB.Format(LbEktyp.Serg(1), "####0")
                    Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_WomenEdit_p").item(0).value = VB.Format(LbEktyp.Serg(1), "####0")
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_WomenEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MinorsEdit").item(0).value = VB.Format(LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$MinorsEdit").item(0).value = VB.Format(LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MinorsEdit_p").item(0).value = VB.Format(LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_MinorsEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()
                    ' The sum is computed here from the three Serg values, not read back from the
                    ' page. For example, 3 + 2 + 0 is written as "5".
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_SumEdit").item(0).value = VB.Format(LbEktyp.Serg(0) + LbEktyp.Serg(1) + LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsPararthmatos$StoixeiaKatastashsPararthmatosView$SumEdit").item(0).value = VB.Format(LbEktyp.Serg(0) + LbEktyp.Serg(1) + LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_SumEdit_p").item(0).value = VB.Format(LbEktyp.Serg(0) + LbEktyp.Serg(1) + LbEktyp.Serg(2), "####0")
                    Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsPararthmatos_StoixeiaKatastashsPararthmatosView_SumEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Clicks the tab element so that the fields below are active before they are
                    ' filled.
                    Doc.getElementsByName("StoixeiaKatastashsIatrosTexnikosTabId").item(0).Click()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$EponymoTexnikosBox").item(0).value = LbEktyp.Tepon
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$EponymoTexnikosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$OnomaTexnikosBox").item(0).value = LbEktyp.Tonoma
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$OnomaTexnikosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$CheckAfmProswpoyEdit").item(0).value = Trim(LbEktyp.Tafm)
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$CheckAfmProswpoyEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Hours are filled only when Thour converts to True, which means nonzero.
                    ' Otherwise the hours boxes keep whatever the page had.
                    If LbEktyp.Thour Then
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursTexnikosEdit").item(0).focus()

                        ' The stored value is divided by 10 and given one decimal place, so 125
                        ' becomes 12.5. The visible box gets the locale-formatted text, which may
                        ' use a comma.
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursTexnikosEdit").item(0).value = VB.Format(LbEktyp.Thour / 10, "###0.0")
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$YearHoursTexnikosEdit").item(0).value = VB.Format(LbEktyp.Thour / 10, "###0.0")
                        Hrs = VB.Format(LbEktyp.Thour / 10, "###0.0")
                        ' The hidden _p field gets the same text with the comma replaced by a dot.
                        ' For example, "12,5" becomes "12.5".
                        Mid(Hrs, InStr(1, Hrs, ","), 1) = "."
                        Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursTexnikosEdit_p").item(0).value = Hrs
                    End If

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$WrarioTexnikosBox").item(0).value = LbEktyp.Torario
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$WrarioTexnikosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$ProtocolTexnikosBox").item(0).value = LbEktyp.Tkepek
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$ProtocolTexnikosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    If LbEktyp.Tlhxh <> "" Then
                        ' Tlhxh is read as ddmmyyyy with no separators (positions 1, 3 and 5),
                        ' unlike DatPin. ddmmyyyy becomes dd/mm/yyyy for the visible box and
                        ' yyyy-mm-dd-0-0-0-0 for the hidden field. An empty Tlhxh leaves the date
                        ' untouched.
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisTexnikosEdit").item(0).Value = Mid(LbEktyp.Tlhxh, 1, 2) & "/" & Mid(LbEktyp.Tlhxh, 3, 2) & "/" & Mid(LbEktyp.Tlhxh, 5, 4)
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$DateYpovolisTexnikosEdit").item(0).Value = Mid(LbEktyp.Tlhxh, 1, 2) & "/" & Mid(LbEktyp.Tlhxh, 3, 2) & "/" & Mid(LbEktyp.Tlhxh, 5, 4)
                        Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisTexnikosEdit_p").item(0).Value = Mid(LbEktyp.Tlhxh, 5, 4) & "-" & Mid(LbEktyp.Tlhxh, 3, 2) & "-" & Mid(LbEktyp.Tlhxh, 1, 2) & "-0-0-0-0"
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisTexnikosEdit").item(0).Focus()
                        System.Windows.Forms.Application.DoEvents()

                    End If

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$EponymoGiatrosBox").item(0).value = LbEktyp.Iepon
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$EponymoGiatrosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$OnomaGiatrosBox").item(0).value = LbEktyp.Ionoma
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$OnomaGiatrosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$AfmGiatrosEdit").item(0).value = Trim(LbEktyp.Iafm)
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$AfmGiatrosEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Same nonzero test, tenths conversion and comma-to-dot rewrite as the block
                    ' above, applied to Ihour and the second set of hours fields.
                    If LbEktyp.Ihour Then
                        System.Windows.Forms.Application.DoEvents()

                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursGiatrosEdit").item(0).focus()
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursGiatrosEdit").item(0).value = VB.Format(LbEktyp.Ihour / 10, "###0.0")
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$YearHoursGiatrosEdit").item(0).value = VB.Format(LbEktyp.Ihour / 10, "###0.0")
                        Hrs = VB.Format(LbEktyp.Ihour / 10, "###0.0")
                        Mid(Hrs, InStr(1, Hrs, ","), 1) = "."
                        Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_YearHoursGiatrosEdit_p").item(0).value = Hrs


                    End If

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$WrarioGiatrosBox").item(0).value = LbEktyp.Iorario
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$WrarioGiatrosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$ProtocolGiatrosBox").item(0).value = LbEktyp.Ikepek
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$ProtocolGiatrosBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Same ddmmyyyy conversion as the block above, skipped when Ilhxh is empty.
                    If LbEktyp.Ilhxh <> "" Then

                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisGiatrosEdit").item(0).Value = Mid(LbEktyp.Ilhxh, 1, 2) & "/" & Mid(LbEktyp.Ilhxh, 3, 2) & "/" & Mid(LbEktyp.Ilhxh, 5, 4)
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsIatrosTexnikos$StoixeiaKatastashsIatrosTexnikosView$DateYpovolisGiatrosEdit").item(0).Value = Mid(LbEktyp.Ilhxh, 1, 2) & "/" & Mid(LbEktyp.Ilhxh, 3, 2) & "/" & Mid(LbEktyp.Ilhxh, 5, 4)
                        Doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisGiatrosEdit_p").item(0).Value = Mid(LbEktyp.Ilhxh, 5, 4) & "-" & Mid(LbEktyp.Ilhxh, 3, 2) & "-" & Mid(LbEktyp.Ilhxh, 1, 2) & "-0-0-0-0"
                        Doc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SygkentrwtikhPararthmatosControl_StoixeiaKatastashsIatrosTexnikos_StoixeiaKatastashsIatrosTexnikosView_DateYpovolisGiatrosEdit").item(0).Focus()
                        System.Windows.Forms.Application.DoEvents()

                    End If


                    Doc.getElementsByName("StoixeiaKatastashsBebaiwnTabId").item(0).Click()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$EponymoBebaiwnBox").item(0).value = LbEktyp.Lepon
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$EponymoBebaiwnBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$OnomaBebaiwnBox").item(0).value = LbEktyp.Lonoma
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$OnomaBebaiwnBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' The capacity field gets one of two fixed titles, chosen by PutLog.
                    If LbEktyp.PutLog Then
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$IdiothtaBebaiwnBox").item(0).value = "ΛΟΓΙΣΤΗΣ"
                    Else
                        Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$IdiothtaBebaiwnBox").item(0).value = "ΝΟΜΙΜΟΣ ΕΚΠΡΟΣΩΠΟΣ"
                    End If
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$IdiothtaBebaiwnBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$OdosBebaiwnBox").item(0).value = LbEktyp.Laddr
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$OdosBebaiwnBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$TilBebaiwnBox").item(0).value = LbEktyp.Lthl
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$TilBebaiwnBox").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$AfmBebaiwnEdit").item(0).value = Trim(LbEktyp.Lafm)
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsBebaiwn$StoixeiaKatastashsBebaiwnView$AfmBebaiwnEdit").item(0).focus()
                    System.Windows.Forms.Application.DoEvents()

                    ' Set before the click below, so any load the click causes fails the
                    ' AfmPressed test and does not refill the page.
                    AfmPressed = True
                    Doc.getElementsByName("StoixeiaKatastashsEkproswpouTabId").item(0).click()
                    ' Switches to the representative tab and writes the trimmed Eafm, then clicks
                    ' that tab's check button, the same button Tmr_Tick clicks.
                    Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsEkproswpou$StoixeiaKatastashsEkproswpouView$CheckAfmProswpoyEdit").item(0).value = Trim(LbEktyp.Eafm)
                    System.Windows.Forms.Application.DoEvents()


                    Wba0 = Doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SygkentrwtikhPararthmatosControl$StoixeiaKatastashsEkproswpou$StoixeiaKatastashsEkproswpouView$CheckAfmProswpoyButton").item(0)
                    Wba0.click()

                End If
			End If
		End If
		
		' A completed bare login page (no ReturnUrl) closes the form. Here the completed URL is
		' tested, not WebBr(0)'s location. FormClosing sees the login page and skips the logout.
		If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx" Then
			Me.Close()
		End If
		Exit Sub
Counter_Err: 
		Resume Next
	End Sub
	
	
	''' <summary>
	''' Any navigation in either browser whose URL contains "PrintPDF" or "pdf" brings WebBr(1) to
	''' the front. Under the default binary comparison InStr is case-sensitive, so only those exact
	''' spellings match.
	''' </summary>
	Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
		Dim URL As String
		
		URL = eventArgs.uRL.ToString()
		
		If InStr(1, URL, "PrintPDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
			Zord = 1
			Call FixOrder()
		End If
	End Sub
	
	''' <summary>
	''' Sends a pop-up from WebBr(0) into WebBr(1). The second browser is first loaded with
	''' about:blank and given Delay(4), then its Application object is handed back as ppDisp so the
	''' new page opens inside it.
	''' </summary>
	Private Sub Webbr_NewWindow2(ByVal ppdisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
		
		' Any error in this handoff is resumed past, so the event always returns.
		On Error GoTo Counter_Err
		WebBr(1).Navigate("about:blank")
		Delay(4)
		eventArgs.ppDisp = WebBr(1).Application
		Exit Sub
Counter_Err: 
		Resume Next
	End Sub
	
	''' <summary>
	''' When page script closes a window, the main browser returns to the front and WebBr(1) is
	''' cleared to about:blank, ready for the next pop-up.
	''' </summary>
	Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
		Zord = 0
		Call FixOrder()
		WebBr(1).Navigate("about:blank")
	End Sub
End Class
