' Opens the login page of a web portal application in an embedded web view sized from the Main
' form. Once that page finishes loading, it fills the code and password from Lbmodule and clicks
' submit a single time. When the site root later loads, it goes to the submissions page. Errors in
' LoadCompleted are skipped with Resume Next instead of being reported, so the page stays open for
' manual use.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class IntEdoeap
    Inherits System.Windows.Forms.Form

    Private ElemArr() As EO.WebBrowser.DOM.Element
    ''' <summary>
    ''' One-time flag for the auto-fill, set True in Load and cleared after the first login attempt.
    ''' </summary>
    Private FrstTm As Boolean
    Private Sub IntEdoeap_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dispose()
    End Sub

    Private Sub IntEdoeap_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' Same layout as the other form: 40 twips plus the button height are reserved at the
        ' bottom, and the button sits 20 twips above the bottom edge.
        WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)
        ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)
    End Sub

    Private Sub IntEdoeap_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub IntEdoeap_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Four fifths of Main's size, plus room for the exit button and 40 twips in height.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        FrstTm = True
        WebView.LoadUrl("https://apps.ika.gr/EDOEAPeAPD/faces/login.xhtml")
    End Sub

    Private Sub WebView_LoadCompleted(ByVal sender As Object, ByVal e As EO.WebBrowser.LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo AhErr
        ' Both the login address and the flag must match, so reloading the login page later does
        ' not resubmit the credentials.
        If WebView.Url = "https://apps.ika.gr/EDOEAPeAPD/faces/login.xhtml" And FrstTm = True Then
            ' Backslashes are escaped before single quotes, so the value stays a valid
            ' single-quoted JavaScript string.
            WebView.EvalScript("document.getElementById('j_username').value = '" & Replace(Replace(Trim(Lbmodule.WikaCode), "\", "\\"), "'", "\'") & "';")
            WebView.EvalScript("document.getElementById('j_password').value = '" & Replace(Replace(Trim(Lbmodule.WikaPass), "\", "\\"), "'", "\'") & "';")
            ElemArr = WebView.GetDOMWindow.document.getElementsByName("j_idt21")
            ' If no button has this name, the error resumes at the next line. FrstTm is still
            ' cleared, so no second attempt follows.
            ElemArr(0).InvokeFunction("click")
            FrstTm = False
        End If
        ' After sign-in reaches the site root, navigation moves on to the submissions page.
        If WebView.Url = "https://apps.ika.gr/EDOEAPeAPD/" Then
            WebView.LoadUrl("https://apps.ika.gr/EDOEAPeAPD/faces/secureAdmin/submissions.xhtml")
        End If
        Exit Sub
AhErr:
        ' Any error skips only the failing statement, and the form stays open with no message
        ' shown.
        Resume Next
    End Sub
End Class
