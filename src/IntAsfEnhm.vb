' Shows an embedded web view sized from the Main form, opens a secure page of a web portal and
' signs in automatically with the code and password held in Lbmodule. Load sizes and places the
' form and starts navigation. Each finished page load then runs LoadCompleted, which compares the
' exact page address: on the login page it fills both fields and clicks submit, and on the site
' root it moves on to the request page. Escape or the exit button closes the form, and any error
' shows a message and closes it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class IntAsfEnhm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Set in Load and cleared after the first auto-fill, so a later arrival at the login page is
	''' left alone rather than refilled and resubmitted.
	''' </summary>
	Dim FrstIn As Boolean
	Private ElemArr() As EO.WebBrowser.DOM.Element
	Private Elem As EO.WebBrowser.DOM.Element
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub IntAsfEnhm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Disposing here releases the form and its web control as the form closes.
		Dispose()
	End Sub
	
	Private Sub IntAsfEnhm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	
	Private Sub IntAsfEnhm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FrstIn = True
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(350)
		' Width is four fifths of Main's width. Height is four fifths of Main's height plus the
		' exit button's height and 40 twips, matching the strip reserved in Resize.
		Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
		Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
		Call SendData()
	End Sub
	
	Private Sub IntAsfEnhm_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		' Skips layout while minimized, where the small client height would give the web control a
		' negative height.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		WebCtrl.Top = 0
		WebCtrl.Left = 0
		WebCtrl.Width = Me.ClientRectangle.Width
		' The web control ends 40 twips above the button's height from the bottom, and the button
		' top sits 20 twips lower. This leaves a 20-twip gap above the button and 20 twips below
		' it.
		WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)
		ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
	End Sub
	
	
	Private Sub SendData()
		On Error GoTo AhErr
		
		' Only starts navigation; each page the browser ends up on is handled in
		' WebView_LoadCompleted.
		WebView.LoadUrl("https://apps.ika.gr/eClearanceCertEmp/faces/secureAll/index.xhtml")
		Exit Sub
		
AhErr: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Me.Close()
		Exit Sub
	End Sub
	
	Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
		On Error GoTo AhErr
		
		If WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" Then
			If FrstIn = True Then
				FrstIn = False
				' Backslashes are doubled before quotes are escaped, so the value fits inside a
				' single-quoted JavaScript string. Reversing the order would turn each added \'
				' into \\'. Example: a'b becomes a\'b.
				WebView.EvalScript("document.getElementById('j_username').value = '" & Replace(Replace(Trim(Lbmodule.WikaCode), "\", "\\"), "'", "\'") & "';")
				WebView.EvalScript("document.getElementById('j_password').value = '" & Replace(Replace(Trim(Lbmodule.WikaPass), "\", "\\"), "'", "\'") & "';")
				' The submit button is looked up by its name attribute. If nothing matches,
				' ElemArr(0) raises an error, which is shown before the form closes.
				ElemArr = WebView.GetDOMWindow.document.getElementsByName("j_idt31")
				ElemArr(0).InvokeFunction("click")
			Else
				Exit Sub
			End If
		End If
		' After sign-in lands on the site root, navigation continues to the request page.
		If WebView.Url = "https://apps.ika.gr/eClearanceCertEmp/" Then
			WebView.LoadUrl("https://apps.ika.gr/eClearanceCertEmp/faces/secureUser/insuranceRequestCommon.xhtml")
		End If
		Exit Sub
		
AhErr: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Me.Close()
		Exit Sub
		
	End Sub
	
End Class
