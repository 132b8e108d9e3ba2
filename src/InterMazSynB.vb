' Runs an automated browser session on a web portal inside a form. Loading the form opens the
' portal. Each DocumentComplete event then advances a small state machine: it fills in the stored
' credentials and logs in, opens the announcements XML page with the session token taken from the
' URL, and preselects a list entry there. YekaCod counts the finished steps so each one runs once,
' and UniqeCon carries the session token between steps. On closing, the form clicks the logout
' link unless the browser is already on a login page, and DispOk stops that from running twice.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.compatibility

Partial Public Class InterMazSynB
    Inherits System.Windows.Forms.Form
    Dim DispOk As String
    Dim UniqeCon As String
    ''' <summary>
    ''' Step counter: 0 before login, 1 once the login form has been submitted, and 2 once the
    ''' announcements page has been requested.
    ''' </summary>
    Dim YekaCod As Byte
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        WebBr.Document.Body.insertAdjacentHTML("BeforeEnd", "")
        WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, _
            SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
    End Sub
    Private Sub InterMazYEKA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyAscii As Short = eventArgs.KeyCode

        If KeyAscii = 27 Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub
    Private Sub InterMazYEKA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UniqeCon = ""
        YekaCod = 0
        DispOk = False
        ' The form takes four fifths of Main's size. The height also adds the button height plus
        ' 40 twips, so the browser area itself stays at four fifths of Main.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        SendData()
    End Sub
    Private Sub InterMazYEKA_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr.Top = 0
        WebBr.Left = 0
        WebBr.Width = ClientRectangle.Width
        ' The 40-twip gap under the browser and the button's 20-twip bottom margin match the extra
        ' height added in Load.
        WebBr.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub
    Private Sub SendData()
        ' If the initial navigation fails, the error is shown and the form closes.
        On Error GoTo ErrHand
        WebBr.Navigate("https://eservices.yeka.gr")
        Exit Sub
ErrHand:
        MsgBox(Err.Description, MsgBoxStyle.Critical,"ΠΡΟΣΟΧΗ")
        Me.Close()
    End Sub
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim URL As String = eventArgs.uRL.ToString
        ' Completions reporting "javascript:false" come from blank frames and are ignored before
        ' any page checks.
        If URL = "javascript:false" Then Exit Sub
        ' Resume Next means a missing element or failed call skips only that one statement, not
        ' the rest of the checks.
        On Error GoTo ErrHand
        Dim WinD As MSHTML.HTMLDocument
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ' If the login page appears again after the first submission, it is left alone instead
            ' of being resubmitted in a loop.
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' The address prefix is 29 characters long, so the token starts at character 30 and
            ' takes 24 characters, which is the text inside "(S(" and "))".
            UniqeCon = Mid(WebBr.LocationURL, 30, 24)
            WinD = WebBr.Document
            WinD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(LbEktyp.IkaCode)
            WinD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(LbEktyp.IkaPass)
            ' When CodYeka is 1, the extra checkbox is clicked before logging in.
            If LbEktyp.CodYeka = 1 Then
                Dim UsePar As MSHTML.HTMLInputElement
                UsePar = WinD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                UsePar.click()
            End If
            Dim Logon As MSHTML.HTMLInputElement
            Logon = WinD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            Logon.click()
        End If

        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 15) = "))/Default.aspx" Then
            ' Default.aspx can finish loading more than once, but the jump to the announcements
            ' page happens only on the first time.
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr.Navigate("https://eservices.yeka.gr/(S(" + UniqeCon + "))/Anaggelies/Anaggeliesxml.aspx")
        End If

        ' Either casing of the page name is accepted. The list entry with value 98 is set again
        ' every time this page completes.
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And (VB.Right(WebBr.LocationURL, 32) = "))/Anaggelies/AnaggeliesXML.aspx" Or VB.Right(WebBr.LocationURL, 32) = "))/Anaggelies/Anaggeliesxml.aspx") Then
            WinD = WebBr.Document
            WinD.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).Value = 98
        End If
        ' This uses the completed document's own URL. Reaching the plain login page without
        ' ReturnUrl, for example after the logout click, closes the form.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If
        Exit Sub
ErrHand:
        Resume Next
    End Sub
    Private Sub Exodos()
        ' BeginInvoke delays Close until the key message has been fully processed.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal KeyData As System.Windows.Forms.Keys) As Boolean
        If KeyData = System.Windows.Forms.Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
    Private Sub InterMazYEKA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The logout below sets DispOk, so a second closing pass skips straight past it.
        If DispOk Then Exit Sub
        ' Logout is attempted only when the browser is not on either login page, meaning a session
        ' is likely active.
        If Not (VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 13) = "))/login.aspx") And Not (VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            DispOk = True
            Dim WinD As MSHTML.HTMLDocument
            WinD = WebBr.Document
            Dim Logoff As MSHTML.HTMLAnchorElement
            If Not WinD Is Nothing Then Logoff = WinD.getElementById("ctl00_ctl00_ContentHolder_Logout")
            If Not Logoff Is Nothing Then
                Logoff.click()
                ' Delay(3) gives the logout click time to take effect before the form is disposed.
                Delay(3)
            End If
        End If
        MyBase.Dispose()
    End Sub

End Class
