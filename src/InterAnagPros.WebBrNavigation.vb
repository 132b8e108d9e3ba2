' Handles events from the two embedded browser controls: PDF addresses set Zord to 1 and call
' FixOrder, popups from the first open inside the second, and closing either sets Zord to 0 and
' blanks the second.
Imports ADODB
Imports EO.WebBrowser
Imports System.IO.Directory
Imports System.IO.Path
Imports System.Security.Cryptography
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports AxSHDocVw

Partial Public Class InterAnagPros
    Inherits System.Windows.Forms.Form

#Region "Web Printing"

    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr0.BeforeNavigate2, WebBr1.BeforeNavigate2
        Dim URL As String
        Dim Target, Cancel As String

        URL = eventArgs.uRL.ToString
        Target = eventArgs.targetFrameName
        Cancel = eventArgs.cancel

        ' Matches PDF or pdf anywhere in the address, including query strings.
        If InStr(1, URL, "PDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Or InStr(1, URL, "SygkentrwtikhPararthmatosPrintAnaggeliesPDF") <> 0 Then
            Zord = 1
            FixOrder()
        End If

    End Sub

    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2

        ' Each failing step is skipped by Resume Next.
        On Error GoTo F

        ' Blanking the second browser and waiting first lets its Application be returned through
        ' ppDisp, so the popup opens there.
        WebBr(1).Navigate("about:blank")
        Lbmodule.Delay(4)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
F:
        Resume Next
    End Sub

    Private Sub WebBr_WindowClosing(ByVal eventSender As Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing

        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")

    End Sub

#End Region

End Class
