' Stand-in for the Internet Explorer browser control (SHDocVw / AxSHDocVw): a plain control that
' records and shows the address it is asked to navigate to, raises BeforeNavigate2 and
' DocumentComplete for it, and hands out an empty page (mshtml.HTMLDocument) that keeps what the
' program fills in. It renders nothing and reaches no network or address.

Namespace SHDocVw

    Public Enum OLECMDID
        OLECMDID_PRINT = 6
    End Enum

    Public Enum OLECMDEXECOPT
        OLECMDEXECOPT_PROMPTUSER = 1
        OLECMDEXECOPT_DONTPROMPTUSER = 2
    End Enum

End Namespace

Namespace AxSHDocVw

    Public Class AxWebBrowser
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly History As New List(Of String)
        Private HistPos As Integer = -1
        Private CurUrl As String = ""
        Private CurDoc As mshtml.HTMLDocument
        Private WithEvents LoadTimer As New System.Windows.Forms.Timer() With {.Interval = 1}

        Public Event BeforeNavigate2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_BeforeNavigate2Event)
        Public Event DocumentComplete(ByVal sender As Object, ByVal e As DWebBrowserEvents2_DocumentCompleteEvent)
        Public Event NewWindow2(ByVal sender As Object, ByVal e As DWebBrowserEvents2_NewWindow2Event)
        Public Event WindowClosing(ByVal sender As Object, ByVal e As DWebBrowserEvents2_WindowClosingEvent)

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property Silent As Boolean

        Public ReadOnly Property LocationURL As String
            Get
                Return CurUrl
            End Get
        End Property

        ' The page of the last completed navigation (Nothing before the first one).
        Public ReadOnly Property Document As Object
            Get
                Return CurDoc
            End Get
        End Property

        Public ReadOnly Property Application As Object
            Get
                Return Me
            End Get
        End Property

        Public Sub Navigate(ByVal URL As String)
            If Go(URL) Then
                History.RemoveRange(HistPos + 1, History.Count - HistPos - 1)
                History.Add(URL)
                HistPos = History.Count - 1
            End If
        End Sub

        Public Sub GoBack()
            If HistPos <= 0 Then Throw New InvalidOperationException("There is no earlier page.")
            If Go(History(HistPos - 1)) Then HistPos -= 1
        End Sub

        Public Sub GoForward()
            If HistPos >= History.Count - 1 Then Throw New InvalidOperationException("There is no later page.")
            If Go(History(HistPos + 1)) Then HistPos += 1
        End Sub

        ' BeforeNavigate2 may cancel; otherwise the address is recorded and shown at once, and
        ' DocumentComplete follows, with a fresh empty page, once the caller has returned to the
        ' message loop (a later navigation replaces a pending one).
        Private Function Go(ByVal URL As String) As Boolean
            Dim Before As New DWebBrowserEvents2_BeforeNavigate2Event(URL, "", False)
            RaiseEvent BeforeNavigate2(Me, Before)
            If Before.cancel Then Return False
            CurUrl = URL
            Text = URL
            LoadTimer.Stop()
            LoadTimer.Start()
            Return True
        End Function

        Private Sub LoadTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles LoadTimer.Tick
            LoadTimer.Stop()
            CurDoc = New mshtml.HTMLDocument()
            RaiseEvent DocumentComplete(Me, New DWebBrowserEvents2_DocumentCompleteEvent(CurUrl))
        End Sub

        ' Nothing is rendered, so there is no page to print.
        Public Sub ExecWB(ByVal cmdID As SHDocVw.OLECMDID, ByVal cmdexecopt As SHDocVw.OLECMDEXECOPT, Optional ByRef pvaIn As Object = Nothing, Optional ByRef pvaOut As Object = Nothing)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then LoadTimer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    Public Class DWebBrowserEvents2_BeforeNavigate2Event
        Public uRL As Object
        Public targetFrameName As Object
        Public cancel As Boolean

        Public Sub New(ByVal uRL As Object, ByVal targetFrameName As Object, ByVal cancel As Boolean)
            Me.uRL = uRL
            Me.targetFrameName = targetFrameName
            Me.cancel = cancel
        End Sub
    End Class

    Public Class DWebBrowserEvents2_DocumentCompleteEvent
        Public uRL As Object

        Public Sub New(ByVal uRL As Object)
            Me.uRL = uRL
        End Sub
    End Class

    ' Raised by no page: the stand-in page opens no windows and runs no script that closes one.
    Public Class DWebBrowserEvents2_NewWindow2Event
        Public ppDisp As Object
    End Class

    Public Class DWebBrowserEvents2_WindowClosingEvent
    End Class

End Namespace
