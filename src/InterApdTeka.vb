' Drives an embedded browser to complete a submission on a web portal, using a period and type
' read from the first line of a local file. On load, the form sizes itself from Norneto.Main,
' SendData reads the file and opens the portal's index page. Each later LoadCompleted acts on the
' current URL and the flags LgnSnt, FrstPg and CntNo, so the steps run in order: login,
' submissions page, open-period dialog, first table row, upload page. Pop-ups are moved into the
' second browser control, and Zord picks which control is in front.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class InterApdTeka
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set from the digit at column 17 of the file line, with 4 folded into 2; later only 1 versus
	''' any other value matters.
	''' </summary>
	Dim ApdType As Byte
	Dim ApoMhn, EosMhn, Etos As Short
	Dim Zord As Byte
	Dim Buffer As String
	Dim CntNo As Byte
	Dim FrstPg, FrstTm, LgnSnt As Boolean
    Dim ElemArr() As EO.WebBrowser.DOM.Element
    Dim Elem As EO.WebBrowser.DOM.Element
	
	''' <summary>
	''' Only Zord values 0 and 1 change the stacking; any other value leaves it as it is.
	''' </summary>
	Private Sub FixOrder()
		Select Case Zord
			Case 0
                Me.WebCtrl.BringToFront()
                Me.WebCtrlApod.SendToBack()
			Case 1
                Me.WebCtrl.SendToBack()
                Me.WebCtrlApod.BringToFront()
		End Select
	End Sub
	
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub InterApdTeka_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Me.Dispose()
	End Sub
	
	Private Sub InterApdTeka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Me.Close()
		End Select
	End Sub
	
    Private Sub ChngPg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChngPg.Click
        If Zord = 0 Then
            Zord = 1
        Else
            Zord = 0
        End If

        FixOrder()
    End Sub

	
	Private Sub InterApdTeka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(350)
		' Four fifths of Norneto.Main's width, computed in twips and converted back; for example,
		' a 1000-pixel main form gives 800 pixels.
		Me.Width = VB6.TwipsToPixelsX(4 * (VB6.PixelsToTwipsX(Norneto.Main.Width)) / 5)
		' The extra height makes room for the button row plus a 40-twip margin.
		Me.Height = VB6.TwipsToPixelsY(4 * (VB6.PixelsToTwipsY(Norneto.Main.Height)) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
		FrstPg = False
		FrstTm = True
		LgnSnt = False
		CntNo = 0
		' These resets make the first LoadCompleted start from the login step.
		Zord = 0
		FixOrder()

        Me.WebCtrl.Focus()
		Call SendData()
	End Sub
	
	Private Sub InterApdTeka_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        Me.WebCtrl.Top = 0
        Me.WebCtrl.Left = 0
        Me.WebCtrl.Width = Me.ClientRectangle.Width
        ' Both browser controls fill the same area above a strip of button height plus 40 twips,
        ' so only the one FixOrder brings to front is visible.
        Me.WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Me.ExitBut.Height) - 40)

        Me.WebCtrlApod.Top = 0
        Me.WebCtrlApod.Left = 0
        Me.WebCtrlApod.Width = Me.ClientRectangle.Width
        Me.WebCtrlApod.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Me.ExitBut.Height) - 40)

		' ExitBut's bottom edge sits 20 twips above the client bottom, inside the 40-twip strip;
		' ChngPg reuses ExitBut's height so the two buttons line up.
		Me.ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Me.ExitBut.Height) - 20)
        Me.ChngPg.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(Me.ExitBut.Height) - 20)
	End Sub
	
	''' <summary>
	''' Reads only the first line of FlExtName; without OikApd, months come from columns 325 and 331
	''' and the year from 333, and with it, one month at 530 serves as both ends and the year comes
	''' from 532. Any error closes the file, shows the message and closes the form, so the portal
	''' never loads.
	''' </summary>
	Private Sub SendData()

        On Error GoTo errSendData
        FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        If OikApd = False Then
            Buffer = New String(CChar(" "), 414)
        Else
            Buffer = New String(CChar(" "), 614)
        End If
        Buffer = LineInput(1)
        ApdType = Val(Mid(Buffer, 17, 1))
        If ApdType = 4 Then
            ApdType = 2
        End If
        If OikApd = False Then
            ApoMhn = Val(Mid(Buffer, 325, 2))
            EosMhn = Val(Mid(Buffer, 331, 2))
            Etos = Val(Mid(Buffer, 333, 4))
        Else
            ApoMhn = Val(Mid(Buffer, 530, 2))
            EosMhn = ApoMhn
            Etos = Val(Mid(Buffer, 532, 4))
        End If
        FileClose(1)
        ' Every page load after this one is handled in WebView_LoadCompleted.
        Me.WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml")
        GoTo trylooopend
errSendData:
        FileClose(1)
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
trylooopend:

    End Sub

	
	Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted

        On Error GoTo errTry

        ' LgnSnt makes the credentials get filled in only once, even if the login page loads
        ' again.
        If Me.WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            ' Backslashes are doubled before quotes are escaped, so the added backslashes are not
            ' doubled too; for example, a\b'c becomes a\\b\'c inside the script string.
            Me.WebView.EvalScript("document.getElementsByName('j_username')[0].value = '" & Replace(Replace(Trim(OikIcode), "\", "\\"), "'", "\'") & "';")
            Me.WebView.EvalScript("document.getElementsByName('j_password')[0].value = '" & Replace(Replace(Trim(OikIpass), "\", "\\"), "'", "\'") & "';")
            ReDim Preserve ElemArr(0 To 0)
            ElemArr = Me.WebView.GetDOMWindow().document.getElementsByName("j_idt31")
            ElemArr(0).InvokeFunction("click")
        End If

        If Me.WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml" And FrstPg = False Then
            Me.WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml")
            FrstPg = True
        End If
        ' With CntNo at 0, this opens the dialog, fills its fields and confirms it; raising CntNo
        ' stops this block from repeating.
        If Me.WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml" And CntNo = 0 Then
            Me.Elem = Me.WebView.GetDOMWindow().document.getElementById("j_idt96")
            Me.Elem.InvokeFunction("click")
            Delay(2)
            If ApdType = 1 Then
                Me.WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '01';")
            Else
                Me.WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '04';")
            End If
            Me.WebView.EvalScript("document.getElementById('openPeriodForm:submissiontTypeDlg').value = '1';")
            ' Months up to 9 get a leading zero, so 3 becomes "03" and 11 stays "11", followed by
            ' "/" and Etos.
            Me.WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlg').value = '" & IIf(ApoMhn <= 9, "0" & CStr(ApoMhn), CStr(ApoMhn)) & "/" & CStr(Etos) & "';")
            Me.WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlgB').value = '" & IIf(EosMhn <= 9, "0" & CStr(EosMhn), CStr(EosMhn)) & "/" & CStr(Etos) & "';")
            Me.Elem = Me.WebView.GetDOMWindow().document.getElementById("openPeriodForm:j_idt149")
            Me.Elem.InvokeFunction("click")
            CntNo = CntNo + 1
        End If
        ' This block also runs in the same call, right after the block above raises CntNo to 1, if
        ' the URL is still the submissions page. Clearing FrstTm changes error handling from
        ' retrying the failing line to skipping it.
        If Me.WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml" And CntNo = 1 Then
            FrstTm = False
            Delay(3)
            Me.Elem = Me.WebView.GetDOMWindow().document.getElementById("submissionTable:0:j_idt69")
            Me.Elem.InvokeFunction("click")
            CntNo = CntNo + 1
            GoTo trylooopend
        End If
        ' Focuses the file input and sends Enter to whichever window has the focus.
        If Me.WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/uploadFile.xhtml" Then
            Me.Elem = Me.WebView.GetDOMWindow().document.getElementById("dsds:j_idt12_input")
            Me.Elem.InvokeFunction("focus")
            SendKeys.SendWait("{ENTER}")
        End If
        GoTo trylooopend
' While FrstTm is true, Resume retries the failing statement after DoEvents lets the page work;
' afterwards the failing statement is skipped.
errTry:
        Application.DoEvents()
        If FrstTm Then
            Resume
        End If
        Resume Next
trylooopend:

    End Sub

	
	''' <summary>
	''' Blanks the old pop-up view, then hosts the new window's view in WebCtrlApod and brings that
	''' control to the front; any error skips the failing statement.
	''' </summary>
	Private Sub WebView_NewWindow(ByVal sender As Object, ByVal e As EO.WebBrowser.NewWindowEventArgs) Handles WebView.NewWindow
	
	    On Error GoTo Errhnd
        Me.WebViewApod.LoadUrl("about:blank")

        Delay(2)
        Me.WebCtrlApod.WebView = e.WebView
        Me.WebViewApod = e.WebView
        e.Accepted = True
        Me.Zord = 1
        FixOrder()
        Exit Sub

Errhnd:
        Resume Next
	End Sub
End Class
