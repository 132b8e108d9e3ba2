Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Signs in to ΕΡΓΑΝΗ with the company's LbEktyp.IkaCode/IkaPass (and the branch box when
''' LbEktyp.CodYeka is 1) and opens the XML submissions page, where the work-card file that
''' PrtMazKart has just written (FlExtName, shown at the bottom) is uploaded. Same steps as
''' InterMazYEKA and InterMazSynB. The code names no list value for the work-card submissions,
''' so the kind is chosen on the page itself.
''' </summary>
Public Class InterMazKart

    Dim UniqeCon As String 'μοναδικό κωδικό σύνδεσης
    Dim DispOk As Byte 'αν έγινε η αποσύνδεση
    Dim YekaCod As Byte 'βήμα σύνδεσης

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        Dim txt As Object
        txt = WebBr.Document.Body
        txt.insertAdjacentHTML("BeforeEnd", "")
        WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, _
        SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
    End Sub

    Private Sub InterMazKart_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterMazKart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        UniqeCon = ""
        YekaCod = 0
        DispOk = 0
        ' The form takes 4/5 of Main's size, as InterMazYEKA does.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        FileName.Text = FlExtName
        FileName.AutoSize = False
        FileName.Height = 20
        Call SendData()
    End Sub

    Private Sub InterMazKart_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Return
        WebBr.Top = 0
        WebBr.Left = 0
        WebBr.Width = Me.ClientRectangle.Width
        WebBr.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        Lbl.Top = PrtBut.Top
        FileName.Top = PrtBut.Top
    End Sub

    Private Sub SendData()
        On Error GoTo ErrorHandler
        WebBr.Navigate("https://eservices.yeka.gr")
        Exit Sub
ErrorHandler:
        Call MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
    End Sub

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim URL As String
        URL = eventArgs.uRL.ToString
        If URL = "javascript:false" Then Exit Sub

        On Error GoTo ErrHand
        Dim hd As mshtml.HTMLDocument
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ''ΣΥΝΔΕΣΗ
            ' The login step runs once, so a login page returned after a failed attempt is not
            ' resubmitted.
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            UniqeCon = Mid(WebBr.LocationURL, 30, 24)
            hd = WebBr.Document
            hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(LbEktyp.IkaCode)
            hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(LbEktyp.IkaPass)
            Dim dh As mshtml.HTMLInputElement
            If LbEktyp.CodYeka = 1 Then
                dh = hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                dh.click()
            End If
            dh = hd.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            dh.click()
        End If
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 15) = "))/Default.aspx" Then
            ''ΑΡΧΙΚΗ ΣΕΛΙΔΑ
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            WebBr.Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggeliesxml.aspx")
        End If
        ' A login page without ReturnUrl means the session has ended, so the form closes.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If

        Exit Sub
ErrHand:
        ' A missing element skips only that statement.
        Resume Next
    End Sub

    Private Sub Exodos()
        ' BeginInvoke delays the close until key processing has returned.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Call Exodos()
        End If
        Return ProcessCmdKey
    End Function

    Private Sub InterMazKart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' DispOk is set before the logout click, so a later closing returns here at once.
        If DispOk <> 0 Then Exit Sub
        ' On a login page (or before any page) there is no session, so no logout is attempted.
        If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 13) = "))/login.aspx" _
         Or VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" _
         Or VB.Left(WebBr.LocationURL, 29) <> "https://eservices.yeka.gr/(S(" Then
        Else
            DispOk = 255
            Dim hd As mshtml.HTMLDocument
            hd = WebBr.Document
            Dim dh As mshtml.HTMLAnchorElement
            dh = hd.getElementById("ctl00_ctl00_ContentHolder_Logout")
            If dh IsNot Nothing Then dh.click()
            Delay(3)
        End If
        Call MyBase.Dispose()
    End Sub
End Class
