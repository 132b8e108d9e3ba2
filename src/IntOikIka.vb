' A form that shows an embedded browser sized from the main form, loads a login page when it
' opens, and fills the username and password fields from WikaCode and WikaPass on the first
' completed page load. After filling, it clicks the element with id j_idt31. FrstTm is set in Load
' and cleared after the fill, so later page loads do not repeat it. Escape or the exit button
' closes the form.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Public Class IntOikIka
    Dim ElemArr() As EO.WebBrowser.DOM.Element
    Dim Elem As EO.WebBrowser.DOM.Element
    Dim FrstTm As Boolean

    Private Sub IntOikIka_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        MyBase.Dispose()
    End Sub

    Private Sub ExitBut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitBut.Click
        Exodos()
    End Sub

    Private Sub Exodos()
        ' Close is posted with BeginInvoke, so it runs after the current key or click handler has
        ' returned rather than inside it.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Only Escape is reported as handled; for any other key the function returns its
            ' default False.
            ProcessCmdKey = True
            Exodos()
        End If
    End Function

    Private Sub IntOikIka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim Keycode As Short = eventArgs.KeyCode

        If Keycode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub IntOikIka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The conversion to twips and back keeps the result at four fifths of the main form, so a
        ' main form 1000 px wide gives 800 px.
        Me.Width = TwipsToPixelsX(4 * PixelsToTwipsX(My.Forms.Main.Width) / 5)
        ' The extra height makes room for the exit button plus a 40-twip margin below the browser
        ' area.
        Me.Height = TwipsToPixelsY(4 * PixelsToTwipsY(My.Forms.Main.Height) / 5 + PixelsToTwipsY(ExitBut.Height) + 40)
        Me.Top = TwipsToPixelsY(150)
        Me.Left = TwipsToPixelsX(350)
        FrstTm = True
        Call SendData()
    End Sub

    Private Sub IntOikIka_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize

        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' The browser fills the client area except a bottom strip of button height plus 40 twips,
        ' and the button sits 20 twips above the bottom edge.
        WebCtrl.Height = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(ExitBut.Height) - 40)

        ExitBut.Top = TwipsToPixelsY(PixelsToTwipsY(Me.ClientRectangle.Height) - PixelsToTwipsY(ExitBut.Height) - 20)

    End Sub

    Private Sub SendData()
        On Error GoTo L0

        WebView.LoadUrl("https://apps.ika.gr/eAPDsso/faces/secureAll/index.xhtml")
        GoTo 1
' If LoadUrl raises an error, its message is shown and the form closes.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
1:
        On Error GoTo 0

    End Sub

    Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo L0

        If FrstTm = True Then

            WebView.EvalScript("document.getElementById('j_username').value = '" & JsEscape(Trim$(WikaCode)) & "';")
            WebView.EvalScript("document.getElementById('j_password').value = '" & JsEscape(Trim$(WikaPass)) & "';")
            Elem = WebView.GetDOMWindow().document.getElementById("j_idt31")
            Elem.InvokeFunction("click")

            FrstTm = False

        End If

        GoTo 1
L0:
        ' Any error in the fill skips only the failing line, so FrstTm is still cleared even if an
        ' element is missing.
        Resume Next
1:
        On Error GoTo 0

    End Sub

End Class
