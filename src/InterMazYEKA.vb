' Drives an embedded browser through a login to the eservices.yeka.gr site and on to its
' announcements XML page. Load sizes the form from Main and calls SendData to start navigation.
' From then on, each DocumentComplete event matches the current URL by fixed prefix and suffix and
' runs the next step: fill and submit the login with LbEktyp credentials, open the XML page, then
' set its list from CheckSel. The session token in UniqeCon and the counters YekaCod and Ones are
' shared between these steps so that each one runs once. On closing, a logged-in session is logged
' out once, guarded by DispOk.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class InterMazYEKA

    ''' <summary>
    ''' Filled from the login URL and reused to build the XML page address in the same session.
    ''' </summary>
    Dim UniqeCon As String 'μοναδικό κωδικό αλλαγής ΙΚΑ
    ''' <summary>
    ''' Zero until FormClosing starts a logout, then 255, so a second closing event skips the
    ''' logout.
    ''' </summary>
    Dim DispOk As Byte 'άν δόθηκαν τα διαπιστευτήρια
    ''' <summary>
    ''' Step counter: 0 at start, 1 once the login is submitted, 2 once the XML page is requested.
    ''' Each branch exits if its step is already done, so repeated DocumentComplete events for the
    ''' same page do not resubmit.
    ''' </summary>
    Dim YekaCod As Byte 'ο ΙΚΑ δουλεύει με 3...επιτρέπει μόνο 3 καταχωρήσεις δεδομένων ΙΚΑ σε μία σύνδεση?!
    Dim Ones As Boolean 'να μπει ΜΙΑ φορά στην XML Page

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click

        ''ΕΠΙΚΟΛΗΣΗ ΣΤΟ FORM
        Dim txt As Object
        txt = WebBr.Document.Body

        txt.insertAdjacentHTML("BeforeEnd", "")

        ''ΕΚΤΥΠΩΣΗ
        WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, _
        SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
    End Sub


    Private Sub InterMazYEKA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterMazYEKA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UniqeCon = ""
        YekaCod = 0
        DispOk = 0
        ' The form gets four fifths of Main's width. Values pass through twips so the arithmetic
        ' matches the VB6 layout units.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        ' Four fifths of Main's height, plus room for the print button and a 40-twip margin.
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        FileName.Text = FlExtName
        Ones = False
        FileName.AutoSize = False
        FileName.Height = 20
        ' Runs last because DocumentComplete relies on the state reset above.
        Call SendData()
    End Sub

    Private Sub InterMazYEKA_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Skipped when minimized, where the client height is too small for the subtractions below.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Return
        WebBr.Top = 0
        WebBr.Left = 0
        WebBr.Width = Me.ClientRectangle.Width
        ' The browser fills the client area above a strip of button height plus 40 twips. The
        ' button, label and file name sit 20 twips higher than the bottom of that strip.
        WebBr.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        Lbl.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        FileName.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

    Private Sub SendData()

        On Error GoTo ErrorHandler

        WebBr.Navigate("https://eservices.yeka.gr")

        Exit Sub
ErrorHandler:
        Call MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' A navigation error is shown and the form closes.
        Me.Close()
    End Sub

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim URL As String
        URL = eventArgs.uRL.ToString
        ' Events for script frames carry this URL and are ignored.
        If URL = "javascript:false" Then Exit Sub

        ' Any error, such as an element missing from the page, resumes at the next statement.
        On Error GoTo ErrHand
        Dim hd As mshtml.HTMLDocument
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ''ΜΠΕΣ ΣΤΗ ΣΥΝΔΕΣΗ
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            UniqeCon = Mid(WebBr.LocationURL, 30, 24)
            hd = WebBr.Document
            hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(LbEktyp.IkaCode)
            hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(LbEktyp.IkaPass)
            Dim dh As mshtml.HTMLInputElement
            ' When CodYeka is 1, the branch checkbox is ticked before Login is clicked.
            If LbEktyp.CodYeka = 1 Then
                dh = hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                dh.click()
            End If
            dh = hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            dh.click()
        End If
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 15) = "))/Default.aspx" Then
            ''ΜΠΕΣ ΣΤΗΝ ΑΡΧΙΚΗ
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            ' Reached after a successful login; reuses the token so the request stays in the same
            ' session.
            WebBr.Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggeliesxml.aspx")
        End If

        ' Ones limits the list selection to the first load of this page; later loads, such as
        ' postbacks, skip it.
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 32) = "))/Anaggelies/Anaggeliesxml.aspx" And Not Ones Then
            hd = WebBr.Document
            Select Case CheckSel
                Case 0
                    hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 8
                Case 1
                    hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 11
                Case 2
                    hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 18
                Case 3
                    hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).value = 54
            End Select

            ' Setting the value from code raises no change event, so onchange is fired explicitly
            ' for the page to react.
            hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").item(0).fireevent("onchange")
            Ones = True
        End If
        ' Tested against the event URL: a plain login.aspx with no ReturnUrl closes the form.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If

        Exit Sub
ErrHand:
        Resume Next
    End Sub

    Private Sub Exodos()
        ' BeginInvoke defers Close until the current key message has been processed.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Escape is caught here before the browser control consumes it; other keys return
            ' False.
            ProcessCmdKey = True
            Call Exodos()
        End If
        Return ProcessCmdKey
    End Function

    Private Sub InterMazYEKA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk <> 0 Then Exit Sub
        ' While the browser is still on either login page there is no session, so no logout is
        ' attempted.
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 13) = "))/login.aspx" _
         Or VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
        Else
            DispOk = 255
            Dim hd As MSHTML.HTMLDocument
            hd = WebBr.Document
            Dim dh As MSHTML.HTMLAnchorElement
            ' The null checks let closing go ahead when no document or logout link is present.
            If Not hd Is Nothing Then dh = hd.getElementById("ctl00_ctl00_ContentHolder_Logout")
            If Not dh Is Nothing Then dh.click()
            Delay(3)
        End If
        ' Dispose is queued so that it runs after this closing handler returns.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf MyBase.Dispose))
    End Sub
End Class
