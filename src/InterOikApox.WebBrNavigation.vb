' Routes events from the two web browser controls: PDF navigations set Zord to 1 and window
' closing resets it to 0, each followed by FixOrder, while WebBr0's new-window requests open
' inside WebBr(1).
Imports EO.WebBrowser
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class InterOikApox
    Inherits System.Windows.Forms.Form

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim Url As String = eventArgs.uRL.ToString
        ' InStr is case-sensitive, so a URL ending "file.PDF" matches neither test.
        If InStr(1, Url, "PrintPDF") <> 0 Or InStr(1, Url, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub

    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        ' On error, Resume Next continues after the failing statement, so ppDisp is still
        ' assigned.
        On Error GoTo 1
        WebBr(1).Navigate("about:blank")
        Lbmodule.Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
1:
        Resume Next
    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub

End Class
