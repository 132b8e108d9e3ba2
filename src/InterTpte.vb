' Drives an embedded EO.WebBrowser view through a portal's login and submissions pages, reads a
' value into the shared WcmpTpte, then logs out and closes the form. Load opens the first page.
' Each LoadCompleted checks the current URL and takes the matching step, which triggers the next
' navigation. Boolean fields persist between these calls, and errors skip the failing statement.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class InterTpte
    Dim ElemArr() As EO.WebBrowser.DOM.Element
    ''' <summary>
    ''' Set once the credentials are submitted, so a later load of the login page does not fill in
    ''' the fields and click again in a loop.
    ''' </summary>
    Dim LgnSnt As Boolean
    Dim Elem As EO.WebBrowser.DOM.Element

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub InterTpte_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Dispose()
    End Sub


    Private Sub InterTpte_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterTpte_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres the form horizontally and places it a quarter of the free height from the top.
        ' For example, a 1080-pixel screen and a 400-pixel form give Top = (1080-400)/4 = 170.
        Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 4)
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
        WebView.LoadUrl("https://apps.ika.gr/eAPD/faces/login.xhtml")
    End Sub


    Private Sub WebView_LoadCompleted(sender As Object, e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        ' Any error, such as a missing element, jumps to Frwrd, which pumps messages and resumes
        ' after the failing statement, so later steps still run.
        On Error GoTo Frwrd
        If WebView.Url = "https://apps.ika.gr/eAPD/faces/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            ' Backslashes are doubled before quotes are escaped. Swapping the order would double
            ' the backslash added before each quote and break the script string.
            WebView.EvalScript("document.getElementById('j_username').value = '" & Replace(Replace(Trim(WikaCode), "\", "\\"), "'", "\'") & "';")
            WebView.EvalScript("document.getElementById('j_password').value = '" & Replace(Replace(Trim(WikaPass), "\", "\\"), "'", "\'") & "';")
            ElemArr = WebView.GetDOMWindow.document.getElementsByName("j_idt21")
            CType(ElemArr(0), EO.WebBrowser.JSObject).InvokeFunction("click")
        End If
        If WebView.Url = "https://apps.ika.gr/eAPD/" Then
            WebView.LoadUrl("https://apps.ika.gr/eAPD/faces/secureAdmin/submissions.xhtml")
        End If

        If WebView.Url = "https://apps.ika.gr/eAPD/faces/secureAdmin/submissions.xhtml" Then
            Elem = WebView.GetDOMWindow.document.getElementById("resultTpte")
            ' Characters 13 to 21 of the result text must equal WcmpAfm. Otherwise ErrMess is
            ' called and WcmpTpte is left unchanged.
            If Mid(Elem.innerText, 13, 9) <> WcmpAfm Then
                ErrMess(119, "", "", 0)
            Else
                ' Joins the first 11 characters, characters 13 to 21 and the last 10. For a
                ' 31-character text this drops only character 12.
                WcmpTpte = Strings.Left(Elem.innerText, 11) & Mid(Elem.innerText, 13, 9) & Strings.Right(Elem.innerText, 10)
            End If
            Elem = WebView.GetDOMWindow.document.getElementById("backBtn")
            CType(Elem, EO.WebBrowser.JSObject).InvokeFunction("click")
        End If

        If WebView.Url = "https://apps.ika.gr/eAPD/faces/secureAll/index.xhtml" Then
            Elem = WebView.GetDOMWindow.document.getElementById("j_idt11:logout")
            CType(Elem, EO.WebBrowser.JSObject).InvokeFunction("click")
            ' The close is queued with BeginInvoke so it runs after this handler returns, not
            ' while the view is still raising its event.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
        On Error GoTo 0
        Exit Sub
Frwrd:
        Application.DoEvents()
        Resume Next
    End Sub
End Class

Public Class InterTpteTeka
    Dim ElemArr() As EO.WebBrowser.DOM.Element
    Dim Elem As EO.WebBrowser.DOM.Element
    Dim FrstTm As Boolean
    Dim LgnSnt As Boolean


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub InterTpteTeka_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.Dispose()
    End Sub

    Private Sub InterTpteTeka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub InterTpteTeka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 4)
        Me.Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)
        ' Separates the first arrival at the index page, which moves on to submissions, from the
        ' return through backBtn, which logs out.
        FrstTm = True
        WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml")
    End Sub

    Private Sub WebView_LoadCompleted(sender As Object, e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo Frwrd

        If WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            WebView.EvalScript("document.getElementById('j_username').value = '" & Replace(Replace(Trim(WikaCode), "\", "\\"), "'", "\'") & "';")
            WebView.EvalScript("document.getElementById('j_password').value = '" & Replace(Replace(Trim(WikaPass), "\", "\\"), "'", "\'") & "';")
            ElemArr = WebView.GetDOMWindow.document.getElementsByName("j_idt31")
            CType(ElemArr(0), EO.WebBrowser.JSObject).InvokeFunction("click")
        End If

        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml" And FrstTm Then
            WebView.LoadUrl("https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml")
            FrstTm = False
            ' Exit Sub keeps the last check from also matching this same load, since FrstTm is now
            ' False and the URL is still the index page.
            Exit Sub
        End If

        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAdmin/submissions.xhtml" Then
            Elem = WebView.GetDOMWindow.document.getElementById("resultTpte")
            ' Unlike InterTpte, the whole text is stored without any check against WcmpAfm.
            WcmpTpte = Elem.innerText
            Elem = WebView.GetDOMWindow.document.getElementById("backBtn")
            CType(Elem, EO.WebBrowser.JSObject).InvokeFunction("click")
        End If

        If WebView.Url = "https://apps.ika.gr/eAPDssoTEKA/faces/secureAll/index.xhtml" And FrstTm = False Then
            Elem = WebView.GetDOMWindow.document.getElementById("j_idt11:j_idt16")
            CType(Elem, EO.WebBrowser.JSObject).InvokeFunction("click")
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

        End If
        On Error GoTo 0
        Exit Sub
Frwrd:
        Application.DoEvents()
        Resume Next
    End Sub
End Class
