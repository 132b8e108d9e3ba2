' Automates signing in to the e-services site in an embedded browser, then opens its announcements
' XML page, and shows any PDF or popup in a second browser stacked under the first. Navigation
' starts in Load through SendData, and WebBr_DocumentComplete then drives each next step by
' matching the address of every page that finishes loading. WebBr_BeforeNavigate2,
' Webbr_NewWindow2 and WebBr_WindowClosing set Zord and call FixOrder to choose which browser is
' on top. On closing, the form clicks the site's logout link unless it is already on a login page.
Option Strict Off
Option Explicit On

Imports SHDocVw
Imports MSHTML
Imports Microsoft.Office.Interop.Outlook
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class InterOikodom
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Session token cut from the login address in WebBr_DocumentComplete and used to rebuild site
	''' addresses; it stays empty until the ReturnUrl login page has loaded.
	''' </summary>
	Private UniqeCon As String
	Private FrstTm As Byte
	''' <summary>
	''' 0 puts WebBr1 in front and enables printing; 1 puts WebBr0 in front.
	''' </summary>
	Private Zord As Byte
	''' <summary>
	''' Set before the logout click so that the close reached again through DocumentComplete exits
	''' early instead of logging out twice.
	''' </summary>
	Dim DispOk As Boolean
	
	Private Sub InterOikodom_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If DispOk Then Exit Sub
        ' The session segment varies, so both login addresses are matched by their fixed
        ' 29-character start and their end rather than by equality; on a login page there is no
        ' session to end.
        If Not ((Microsoft.VisualBasic.Left(WebBr1.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr1.LocationURL, 13) = "))/login.aspx") Or (Microsoft.VisualBasic.Left(WebBr1.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr1.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f")) Then
			DispOk = True
			Dim pDoc As MSHTML.HTMLDocument : pDoc = WebBr1.Document
			Dim EventTarget As HTMLAnchorElement
			EventTarget = pDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
			If Not EventTarget Is Nothing Then
				EventTarget.click()
				Delay(3)
			End If
		End If
		' Runs on every path where DispOk was false, whether or not logout was clicked.
		MyBase.Dispose()
	End Sub
	
	Private Sub FrstBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FrstBut.Click
		Zord = 0
		FixOrder()
	End Sub
	
	Private Sub EktBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EktBut.Click
		Zord = 1
		FixOrder()
	End Sub

	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		' Printing only applies to WebBr1; PrtBut is also disabled by FixOrder while Zord is 1.
		If Zord = 0 Then
			WebBr1.Document.Body.insertAdjacentHTML("BeforeEnd", "")
			WebBr1.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
		End If
	End Sub
	
	Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
		FileName.SelectionStart = 0
		FileName.SelectionLength = Len(FileName.Text)
	End Sub

	Private Sub InterOikodom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = Keys.Escape Then
			eventArgs.Handled = True
            Me.Close()
		End If
	End Sub

	Private Sub Exodos()
		BeginInvoke(New MethodInvoker(AddressOf Me.Close))
	End Sub

	''' <summary>
	''' Escape is caught here before any control can use it, and the close is posted with
	''' BeginInvoke so it runs after the key message is finished.
	''' </summary>
	Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
		If keyData = Keys.Escape Then
			ProcessCmdKey = True
			Exodos()
		End If
	End Function
	
	Private Sub InterOikodom_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		FrstTm = 0
		Zord = 0
		FixOrder()
		DispOk = False
		' Twips are converted to pixels and back, so the result is 4/5 of Main apart from
		' rounding: a 1000 px wide Main gives an 800 px wide form.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(FileName.Height) + 40)
        ' At 96 DPI (15 twips per pixel) these are 10 px from the top and about 23 px from the
        ' left.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        FileName.Text = FlExtName
        SendData()
		
	End Sub
	
	Private Sub InterOikodom_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		' Skipped when minimized, where the client height would be zero and the browser heights
		' below would go negative.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		WebBr1.Top = 0
		WebBr1.Left = 0
		WebBr1.Width = Me.ClientRectangle.Width
		' Both browsers take the same rectangle so that FixOrder's z-order alone decides which one
		' shows; 120 twips (8 px at 96 DPI) stay free for the bottom row.
		WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 120)

		WebBr0.Top = 0
		WebBr0.Left = 0
		WebBr0.Width = Me.ClientRectangle.Width
		WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 120)
		Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)
		FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(FileName.Height) - 20)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		FrstBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		EktBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
	End Sub
	
	Private Sub SendData()
        On Error GoTo errHandler
        ' Only the first request is made here; each later page is handled when DocumentComplete
        ' fires for it.
        WebBr1.Navigate("https://eservices.yeka.gr")
		WebBr1.Silent = True
		GoTo Ex1
errHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Me.Close()
Ex1:
		On Error GoTo 0
	End Sub
	
	
	'UPGRADE_WARNING: Event WebBr1.DocumentComplete may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete
        Dim url As String = eventArgs.uRL.ToString
		Dim sParams(1) As String
		
        ' These documents are skipped before the error handler is set.
        If url = "javascript:false" Then
            Exit Sub
        End If
        ' With Resume Next, a missing element or a failed call only skips that statement, and the
        ' remaining address checks still run.
        On Error GoTo errHandler

        If Microsoft.VisualBasic.Left(url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(url, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ' The 29-character prefix ends at the opening "(S(", so Mid takes 24 characters from
            ' position 30, the start of the session token.
            UniqeCon = Mid(url, 30, 24)
            Dim MSHTMLDoc As MSHTML.HTMLDocument
            Dim htmlInputElement As mshtml.HTMLInputElement
            MSHTMLDoc = WebBr1.Document

            ' Unchecked fills in ProjCode and ProjPass here and submits; checked follows the
            ' external tax-credentials login link instead.
            If PrtOikOraria.TaxisCod.CheckState = CheckState.Unchecked Then
                MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(ProjCode)
                MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(ProjPass)
                htmlInputElement = MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UseErgoBox").item(0)
                htmlInputElement.click()
                htmlInputElement = MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
                htmlInputElement.click()
            Else

                htmlInputElement = MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$UseGSISLink").item(0)
                htmlInputElement.click()
            End If


        End If
		  ' The external login and OAuth confirm pages are handled only in the checked case, and
		  ' each one ends the handler after its click.
		  If PrtOikOraria.TaxisCod.CheckState = CheckState.Checked
				If Microsoft.VisualBasic.Left(url,50) = "https://www1.gsis.gr/gsisapps/soasgsisws/login.jsp" Then
				    Dim MSHTMLDoc As MSHTML.HTMLDocument
				    Dim htmlInputElement As mshtml.HTMLInputElement
                    MSHTMLDoc = WebBr1.Document
				 
				    MSHTMLDoc.getElementsByName("j_username").item(0).Value = Trim(ProjCode)
				    MSHTMLDoc.getElementsByName("j_password").item(0).Value = Trim(ProjPass)
				    ' The submit control has no name to look it up by, so every element is scanned
				    ' for an input whose trimmed value is the Είσοδος caption, and the first match
				    ' is clicked.
				    For DumrCont As Integer =0 To MSHTMLDoc.all.length -1
				    If MSHTMLDoc.all.item(DumrCont).GetType().Name = "HTMLInputElementClass" Then
					    htmlInputElement = MSHTMLDoc.all.item(DumrCont)
					    If Trim(htmlInputElement.value) = "Είσοδος" Then
						    htmlInputElement.click()
						    Exit For
					    End If
				    End If
			    Next DumrCont
				Exit Sub
			    End If
			
				If Microsoft.VisualBasic.Left(url,61) = "https://www1.gsis.gr/gsisapps/soasgsisws/oauth/confirm_access" Then
                    Dim MSHTMLDoc As MSHTML.HTMLDocument
                    Dim htmlInputElement As mshtml.HTMLInputElement
                    MSHTMLDoc = WebBr1.Document
					htmlInputElement = MSHTMLDoc.getElementsByName("authorize").item(0)
					htmlInputElement.click()
					Exit Sub
				End If
		End If  
            ' This check and the next match on 28 characters, without the final "(", and the
            ' default.aspx end is compared without regard to case; after sign-in the announcements
            ' page is opened in the same session.
            If Microsoft.VisualBasic.Left(url, 28) = "https://eservices.yeka.gr/(S" And UCase(Microsoft.VisualBasic.Right(url, 13)) = UCase("/default.aspx") Then
                WebBr1.Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/AnaggeliesXML.aspx")
            End If
            If Microsoft.VisualBasic.Left(url, 28) = "https://eservices.yeka.gr/(S" And Microsoft.VisualBasic.Right(url, 30) = "/Anaggelies/AnaggeliesXML.aspx" Then
                Dim MSHTMLDoc As MSHTML.HTMLDocument
                MSHTMLDoc = WebBr1.Document

                ' Sets the list to 64 or 65 depending on EpilEnt.
                If PrtOikOraria.EpilEnt.CheckState = CheckState.Checked Then
                    MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 64
                Else
                    MSHTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 65
                End If


            End If

            ' The bare login page, without ReturnUrl, is what the site shows after logout, so
            ' reaching it closes the form.
            If Microsoft.VisualBasic.Left(url, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(url, 13) = "))/login.aspx" Then
                Me.Close()
            End If
            GoTo Ex1

errHandler:
        Resume Next
Ex1:
        On Error GoTo 0
	End Sub
	
	Private Sub FixOrder()
		Select Case Zord
			Case 0
				WebBr1.BringToFront()
				WebBr0.SendToBack()
				PrtBut.Enabled = True
			Case 1
				WebBr1.SendToBack()
				WebBr0.BringToFront()
				PrtBut.Enabled = False
		End Select
	End Sub
	
	'UPGRADE_WARNING: Event WebBr1.BeforeNavigate2 may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
		Dim url As String = eventArgs.uRL.ToString
		' InStr compares case-sensitively by default, so "PrintPDF" and lower-case "pdf" are
		' tested separately; either one brings WebBr0 forward before the load begins.
		If InStr(1, url, "PrintPDF") <> 0 Or InStr(1, url, "pdf") <> 0 Then
			Zord = 1 : FixOrder()
		End If
	End Sub
	
	'UPGRADE_WARNING: Event Webbr.NewWindow2 may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr1.NewWindow2
		On Error GoTo errHandler
		' WebBr0 is given a blank page and Delay(4) is called before its Application object is
		' handed back as ppDisp, so the new window opens inside WebBr0 instead of a separate
		' window.
		WebBr0.Navigate("about:blank")
        Delay(4)
		eventArgs.ppDisp = WebBr0.Application
		On Error GoTo 0
		Exit Sub
errHandler: 
		Resume Next
	End Sub
	
	'UPGRADE_WARNING: Event WebBr1.WindowClosing may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr1.WindowClosing
		' A script closing the popup window returns the view to WebBr1 and clears WebBr0 for the
		' next popup.
		Zord = 0 : FixOrder()
		WebBr0.Navigate("about:blank")
	End Sub
End Class
