' Hosts two embedded browsers that log in to the e-services site, open its announcements page and
' show any PDF in a second browser. SendData starts navigation, and WebBr_DocumentComplete then
' moves through the login, home and announcements pages, using YekaCod so each step runs once per
' page. The session segment read from the login URL is kept in UniqeCon and reused to build later
' addresses. Zord and FixOrder choose which browser is in front. On closing, the form clicks the
' site's logout link once, guarded by DispOk.
Imports MSHTML
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class InterAdiaFl
    ''' <summary>
    ''' Session segment cut from the login URL and put back into later page addresses.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Which browser is in front: 0 for the main page with printing on, 1 for the PDF or popup
    ''' view.
    ''' </summary>
    Dim Zord As Byte
    ''' <summary>
    ''' Counts the steps done so far: 1 after the login form is submitted and 2 after leaving the
    ''' home page, so repeated load events do not repeat a step.
    ''' </summary>
    Dim YekaCod As Byte
    ''' <summary>
    ''' Set once logout has run, so a second closing pass skips it.
    ''' </summary>
    Dim DispOk As Boolean
    Dim WebBr() As AxSHDocVw.AxWebBrowser

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            ' The page-break header is added only if its id is not already present, so repeated
            ' prints do not stack headers.
            If WebBr(0).Document.getElementById("PrtPageBrk") Is Nothing Then
                WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "<THEAD style='display: table-header-group;'><TR><TD><DIV id='PrtPageBrk' style='page-break-before: always; height: 5mm'></DIV></TD></TR></THEAD>")
            End If

            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean

        ' Only Escape is handled here and reported as processed with True; for other keys the
        ' function returns its default value.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If

    End Function
    Private Sub Exodos()
        ' Close is queued with BeginInvoke so it runs after key processing has finished, not
        ' inside it.
        BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    Private Sub InterAdiaFl_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then eventArgs.Handled = True : Me.Close()
    End Sub
    Private Sub InterAdiaFl_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Logout is done at most once, so a later closing pass goes straight to Dispose.
        If DispOk = True Then Exit Sub
        ' And binds tighter than Or, so this matches the prefix with either login ending; on a
        ' login page there is no session, so no logout is tried.
        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx" Or _
          Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
        Else
            DispOk = True
            Dim docAmk As MSHTML.HTMLDocument = WebBr(0).Document
            Dim objAElement As MSHTML.HTMLAnchorElement = docAmk.getElementById("ctl00_ctl00_ContentHolder_Logout")
            If Not objAElement Is Nothing Then
                objAElement.click()
                ' Waits so the logout request can run before the form is disposed.
                Delay(3)
            End If
        End If

        Me.Dispose()

    End Sub

    Private Sub InterAdiaFl_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The array must exist before FixOrder, which indexes it.
        WebBr = {WebBr0, WebBr1}
        UniqeCon = ""
        YekaCod = 0
        DispOk = False
        Zord = 0
        FixOrder()

        ' Makes the form four fifths of Main's size, plus room for the button row: its height and
        ' 40 twips.
        Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Top = VB6.TwipsToPixelsY(50)
        Left = VB6.TwipsToPixelsX(1000)

        FileName.Text = FlExtName
        FileName.AutoSize = False
        FileName.Height = 18

        SendData()
    End Sub

    Private Sub InterAdiaFl_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' The browsers fill the client area apart from a strip of button height plus 40 twips at
        ' the bottom.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        ' Each control in the button row is placed 20 twips above the bottom edge, less the button
        ' height.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub
    Private Sub SendData()
        On Error GoTo ErrHandler

        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True

        GoTo Debug
' If navigation fails to start, the message is shown and the form closes.
ErrHandler: MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ") : Me.Close()
Debug:
        On Error GoTo 0
    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim URL As String = eventArgs.uRL.ToString()
        ' Skips the placeholder documents that frames report.
        If URL = "javascript:false" Then Exit Sub

        On Error GoTo ErrHandler
        If InStr(1, URL, "/ET/YearHolidayPrintPDF") Then GoTo Debug

        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ' The login form is filled only on the first load of this page.
            If 1 * YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' Example: the prefix is 29 characters, so the 24-character session segment starts at
            ' character 30.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)

            Dim docAmk As MSHTML.HTMLDocument = WebBr(0).Document
            docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(IkaCode)
            docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(IkaPass)

            ' When CodYeka is 1 the form's branch checkbox is ticked before submitting.
            If CodYeka = 1 Then
                Dim htmlElemsame As HTMLInputElement = docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                htmlElemsame.click()
            End If

            Dim htmlElem As HTMLInputElement = docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            htmlElem.click()
        End If

        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then

            ' After login, moves on once to the announcements page at the same session address.
            If 1 * YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggeliesxml.aspx")
        End If

        If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 32) = "))/Anaggelies/Anaggeliesxml.aspx" Then
            Dim docAmk As MSHTML.HTMLDocument = WebBr(0).Document
            ' The list value depends on the check state of PrtAdEidSk in PrtBibAd.
            If PrtBibAd.PrtAdEidSk.CheckState = CheckState.Checked Then
                docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 91 'αυτη πεσ
            Else
                docAmk.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 34
            End If
        End If

        ' Tests the event URL, not LocationURL: a plain login page loading means the session has
        ' ended, so the form closes.
        If Strings.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If

        GoTo Debug
ErrHandler: MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        ' Errors are shown, then the next statement runs, so the later page checks still happen.
        Resume Next
Debug:
        On Error GoTo 0
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString()
        Dim sTargetFrameName As String = eventArgs.targetFrameName
        ' A URL containing PDF or pdf brings the second browser to the front before the document
        ' loads.
        If InStr(1, URL, "PDF") Or InStr(1, URL, "pdf") Then
            Zord = 1
            FixOrder()
        End If

    End Sub
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo ErrorHandler

        ' Popups from the main browser open in WebBr(1): it is cleared, given time to load, and
        ' its Application object is handed back as the new window; any error is skipped.
        WebBr(1).Navigate("about:blank")
        Delay(5)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
ErrorHandler:
        Resume Next
    End Sub
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When a popup closes, the main browser comes back to the front and the second one is
        ' cleared.
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub
    Private Sub FixOrder()
        ' Printing is enabled only while the main page is in front.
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

End Class
