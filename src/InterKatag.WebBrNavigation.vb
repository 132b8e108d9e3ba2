' Hosts pop-ups from WebBr0 in WebBr(1) and tracks Zord: a URL containing PDF sets it to 1, WebBr1
' closing sets it to 0, and each change is followed by FixOrder.
Partial Public Class InterKatag
    Inherits System.Windows.Forms.Form

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString
        ' The match is case-sensitive, so only "PDF" or "pdf" match, and "Pdf" does not.
        If InStr(1, URL, "PDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub

    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        On Error GoTo x
        WebBr(1).Navigate("about:blank")
        Delay(4)
        ' Returning WebBr(1)'s Application makes the new window open inside that control.
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0

        Exit Sub
x:
        Resume Next
    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr1.WindowClosing

        Zord = 0
        FixOrder()
        ' Blanking the control afterwards clears the closed pop-up's page.
        WebBr(1).Navigate("about:blank")

    End Sub
End Class
