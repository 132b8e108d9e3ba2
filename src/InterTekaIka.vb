Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports EO.WebBrowser.DOM

Public Class InterTekaIka

	Dim Buffer As String 'Buffer for header File
	Dim CntNo As Byte 'Counter for Fngrs
	Dim FrstPg As Boolean 'First time function executed
	Dim FrstTm As Boolean 'checking if it is the firs Time of function execution
	Dim LgnSnt As Boolean
    Dim ElemArr() As EO.WebBrowser.DOM.Element 'Diff Input items
    Dim Elem As EO.WebBrowser.DOM.Element 'A single input item

    Dim Zord As Byte 'Z-order of Browser

    'Variables related to header Info
    Dim ApdType As Byte, ApoMhn, EosMhn As Short, Etos As Short

    Private Sub FixOrder()
        'Procedure for Fixing the Z for the WebCtrl and WebCtrlApod
        Select Case Zord
            ' Both panes have the same bounds, so only the front one is visible. Values other than
            ' 0 and 1 leave the order unchanged.
            Case 0
                WebCtrl.BringToFront()
                WebCtrlApod.SendToBack()
            Case 1
                WebCtrl.SendToBack()
                WebCtrlApod.BringToFront()
        End Select

    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub InterTekaIka_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub InterTekaIka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub ChngPg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChngPg.Click
        If Zord = 0 Then
            Zord = 1
        Else
            Zord = 0
        End If
        FixOrder()
    End Sub

    Private Sub InterTekaIka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        ' The form takes 4/5 of Main's width. Its height is 4/5 of Main's height plus room for the
        ' buttons.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
        FrstPg = False
        FrstTm = True
        LgnSnt = False
        CntNo = 0
        Zord = 0
        FixOrder()
        WebCtrl.Focus()
        SendData()
    End Sub

    Private Sub InertTekaIka_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' The puspose of this function is to position and size the controls in "proportion" to the size of the Form
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' The pane ends 20 twips above the buttons, which sit 20 twips above the bottom edge.
        WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)

        WebCtrlApod.Top = 0
        WebCtrlApod.Left = 0
        WebCtrlApod.Width = Me.ClientRectangle.Width
        WebCtrlApod.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)

        ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)

        ChngPg.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
    End Sub

    Private Sub SendData()
        ' Any error while reading the header shows the message and closes the form before any page
        ' is loaded.
        On Error GoTo Err_Handler
        'Read header file
        FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
        ' OikApd selects both the record length and the field offsets used below. Mid is 1-based.
        If Not OikApd Then
            Buffer = New String(" "c, 414) 'A ΑΠΔ
        Else
            Buffer = New String(" "c, 614) 'Αποδοχές
        End If
        Buffer = LineInput(1)
        ' Find if the declaration is (ΑΠΔ) and not authoritative (ΤΡΟΠΟΠΟΙ?????)
        ApdType = Val(Mid(Buffer, 17, 1))
        ' Types 2 and 4 are treated alike. Only type 1 selects statement type '01'; any other
        ' value selects '04'.
        If ApdType = 4 Then ApdType = 2

        If Not OikApd Then
            Etos = Val(Mid(Buffer, 333, 4))
            ApoMhn = Val(Mid(Buffer, 325, 2))
            EosMhn = Val(Mid(Buffer, 331, 2))
        Else
            Etos = Val(Mid(Buffer, 532, 4))
            ApoMhn = Val(Mid(Buffer, 530, 2))
            ' This record has a single month, so the period starts and ends in the same month.
            EosMhn = ApoMhn
        End If
        FileClose(1)
        WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml")

        Exit Sub
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        FileClose(1)
        Me.Close()
        Exit Sub
    End Sub

    Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo Err_Handler
        'Make the javascript calls to fill the User and Password and submit
        If WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            ' Backslashes must be escaped before quotes; reversing the order would double the
            ' backslash added for each quote and break the script string.
            WebView.EvalScript("document.getElementsByName('j_username')[0].value = '" & Trim(IIf(Not OikApd, IkaCode, OikIcode)).Replace("\", "\\").Replace("'", "\'") & "';")
            WebView.EvalScript("document.getElementsByName('j_password')[0].value = '" & Trim(IIf(Not OikApd, IkaPass, OikIpass)).Replace("\", "\\").Replace("'", "\'") & "';")
            ElemArr = WebView.GetDOMWindow().document.getElementsByName("j_idt31")
            ElemArr(0).InvokeFunction("click")
        End If

        'Now that the URL is correct.. Go to web site.. load this web page.
        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml" And FrstPg = False Then
            WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml")
            FrstPg = True
        End If


        ' CntNo steps 0 to 1 to 2, so the declaration dialog is filled only once and the first
        ' table row is clicked only once. At 2, later loads of this page do nothing.
        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml" And CntNo = 0 Then
            'When this web page loaded, check the Create Declaration item input
            Elem = WebView.GetDOMWindow().document.getElementById("j_idt96")
            Elem.InvokeFunction("click")
            'Now that it is clicked.. just wait for a while and then get the drowndowns for the statement type and the
            ' statement choice for ΑΠΔ or Αποδοχές and complete the appropriate action
            Delay(2)
            If ApdType = 1 Then
                WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '01';")
            Else
                WebView.EvalScript("document.getElementById('openPeriodForm:statementTypeDlg').value = '04';")
            End If
            WebView.EvalScript("document.getElementById('openPeriodForm:submissiontTypeDlg').value = '1';") '1 for new statement
            ' A month of 9 or less gets a leading zero: 3 gives "03/" followed by Etos, while 11
            ' gives "11/".
            WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlg').value = '" & IIf(ApoMhn <= 9, "0" & ApoMhn, ApoMhn) & "/" & Etos & "';")
            WebView.EvalScript("document.getElementById('openPeriodForm:submissionPeriodDlgB').value = '" & IIf(EosMhn <= 9, "0" & EosMhn, EosMhn) & "/" & Etos & "';")
            Elem = WebView.GetDOMWindow().document.getElementById("openPeriodForm:j_idt149")
            Elem.InvokeFunction("click")
            ' No Exit Sub follows, so the CntNo = 1 block below runs in this same call while the
            ' URL is still the submissions page.
            CntNo = CntNo + 1
        End If


        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml" And CntNo = 1 Then
            'looks like it did.. load next page to wait for the missing page to load
            FrstTm = False
            Delay(3)
            Elem = WebView.GetDOMWindow().document.getElementById("submissionTable:0:j_idt69")
            Elem.InvokeFunction("click")
            CntNo = CntNo + 1
            Exit Sub
        End If


        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/uploadFile.xhtml" Then
            ' It surely did!!. we are at the last page.. get the file to upload here and do what it takes!!!
            Elem = WebView.GetDOMWindow().document.getElementById("dsds:j_idt12_input")
            Elem.InvokeFunction("focus")
            ' Enter on the focused file input opens the file chooser, so the user picks the file
            ' to upload.
            SendKeys.SendWait("{ENTER}")

        End If
        Exit Sub
Err_Handler:
        System.Windows.Forms.Application.DoEvents()
        If FrstTm = True Then
            ' While FrstTm is True, any error pumps messages and leaves the handler to wait for the
            ' next page load, while the user can go on by hand. Retrying the same statement would
            ' reuse the element already looked up and never end.
            Exit Sub 'If this is the first execution of function the code fails to Load the proper page.. it should stay idle waiting for this to happen
        Else
            ' Once FrstTm is False, a failing statement is skipped instead of retried.
            Resume Next 'If not it will Ignore the LoadCompleted call of other components.. the web page has been loaded and we are still in function
        End If

    End Sub

    Private Sub WebView_NewWindow(ByVal sender As Object, ByVal e As EO.WebBrowser.NewWindowEventArgs) Handles WebView.NewWindow
        'Fires when SIGN APOD triggers new window, and thus time to  display it on Web Ctrl Apod
        On Error GoTo Err_Handler
        WebViewApod.LoadUrl("about:blank")
        Delay(2)
        WebCtrlApod.WebView = e.WebView
        ' Later calls on WebViewApod go to the new window's view, not the designer one.
        WebViewApod = e.WebView
        e.Accepted = True
        Zord = 1
        FixOrder()

        Exit Sub
Err_Handler:
        Resume Next
    End Sub

End Class
