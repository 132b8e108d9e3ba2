' Stand-in for the EO.WebBrowser / EO.WinForm browser library: a plain view that records the address
' it is asked to load, reports the load as completed, and keeps the elements the program names and
' fills. It renders nothing and reaches no network or address.

Namespace EO.WebBrowser

    Public Class WebView
        Private CurUrl As String = ""
        Private CurWindow As New DOM.Window()
        Private WithEvents LoadTimer As New System.Windows.Forms.Timer() With {.Interval = 1}

        Public Event LoadCompleted(ByVal sender As Object, ByVal e As LoadCompletedEventArgs)
        Public Event NewWindow(ByVal sender As Object, ByVal e As NewWindowEventArgs)
        Public Event Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Friend Event UrlChanged As EventHandler

        Public Property Title As String
        Public Property InputMsgFilter As Object
        Public Property ObjectForScripting As Object

        Public ReadOnly Property Url As String
            Get
                Return CurUrl
            End Get
        End Property

        ' The address is recorded at once; the load completes, on a fresh empty page, once the
        ' caller has returned to the message loop (a later LoadUrl replaces a pending one).
        Public Sub LoadUrl(ByVal Url As String)
            CurUrl = Url
            RaiseEvent UrlChanged(Me, EventArgs.Empty)
            LoadTimer.Stop()
            LoadTimer.Start()
        End Sub

        Private Sub LoadTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles LoadTimer.Tick
            LoadTimer.Stop()
            CurWindow = New DOM.Window()
            RaiseEvent LoadCompleted(Me, New LoadCompletedEventArgs(CurUrl))
        End Sub

        Friend Sub StopLoading()
            LoadTimer.Stop()
        End Sub

        Public Sub Dispose()
            LoadTimer.Dispose()
        End Sub

        Public Function GetDOMWindow() As DOM.Window
            Return CurWindow
        End Function

        ' The program's scripts all set a field's value:
        '   document.getElementById('id').value = '...';
        '   document.getElementsByName('name')[n].value = '...';
        ' The value is kept on that element and returned, as the assignment's result. No other script runs.
        Public Function EvalScript(ByVal Script As String) As Object
            Dim M As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(CStr(Script),
                "^\s*document\.(?:getElementById\('((?:[^'\\]|\\.)*)'\)|getElementsByName\('((?:[^'\\]|\\.)*)'\)\[(\d+)\])\.value\s*=\s*'((?:[^'\\]|\\.)*)'\s*;?\s*$")
            If Not M.Success Then Return Nothing
            Dim Target As DOM.Element
            If M.Groups(1).Success Then
                Target = CurWindow.document.getElementById(JsUnescape(M.Groups(1).Value))
            Else
                Dim Found() As DOM.Element = CurWindow.document.getElementsByName(JsUnescape(M.Groups(2).Value))
                Dim N As Integer = CInt(M.Groups(3).Value)
                If N >= Found.Length Then Return Nothing
                Target = Found(N)
            End If
            Target.Value = JsUnescape(M.Groups(4).Value)
            Return Target.Value
        End Function

        Private Shared Function JsUnescape(ByVal S As String) As String
            Return System.Text.RegularExpressions.Regex.Replace(S, "\\(u[0-9a-fA-F]{4}|.)",
                Function(E) If(E.Groups(1).Value.Length = 5, ChrW(Convert.ToInt32(E.Groups(1).Value.Substring(1), 16)),
                    If(E.Groups(1).Value = "n", vbLf, If(E.Groups(1).Value = "r", vbCr, E.Groups(1).Value))))
        End Function

        ' Nothing is rendered, so there is no page to print.
        Public Sub Print()
        End Sub
    End Class

    Public Class LoadCompletedEventArgs
        Inherits EventArgs
        Private ReadOnly LoadedUrl As String

        Public Sub New(ByVal Url As String)
            LoadedUrl = Url
        End Sub

        Public ReadOnly Property Url As String
            Get
                Return LoadedUrl
            End Get
        End Property
    End Class

    Public Class NewWindowEventArgs
        Inherits EventArgs
        Private ReadOnly NewView As WebView

        Public Sub New(ByVal View As WebView)
            NewView = View
        End Sub

        Public ReadOnly Property WebView As WebView
            Get
                Return NewView
            End Get
        End Property

        Public Property Accepted As Boolean
    End Class

    Public Class JSObject
        ' The page's own functions (click, focus, onchange, ...) belong to the real page; the
        ' stand-in page has none, so the call does nothing.
        Public Function InvokeFunction(ByVal Name As String, ByVal ParamArray Args() As Object) As Object
            Return Nothing
        End Function
    End Class

    Public NotInheritable Class Runtime
        Private Sub New()
        End Sub

        ' The stand-in has no licence of its own to check; the call is accepted.
        Public Shared Sub AddLicense(ByVal LicenseKey As String)
        End Sub
    End Class

End Namespace

Namespace EO.WebBrowser.DOM

    Public Class Window
        Public ReadOnly Property document As New Document()
    End Class

    ' The page holds the elements the program names, each made on first asking, by id or name.
    Public Class Document
        Private ReadOnly Elements As New List(Of Element)

        Public Function getElementById(ByVal id As String) As Element
            Dim E As Element = Elements.Find(Function(X) X.id = id)
            If E Is Nothing Then E = New Element(id, "") : Elements.Add(E)
            Return E
        End Function

        Public Function getElementsByName(ByVal name As String) As Element()
            Dim Found As List(Of Element) = Elements.FindAll(Function(X) X.Name = name)
            If Found.Count = 0 Then Found.Add(New Element("", name)) : Elements.Add(Found(0))
            Return Found.ToArray()
        End Function

        ' Elements are known by id and name only, never by tag, so no element is found by tag.
        Public Function getElementsByTagName(ByVal tagName As String) As Element()
            Return New Element() {}
        End Function
    End Class

    Public Class Element
        Inherits EO.WebBrowser.JSObject
        Private ReadOnly ElemId As String
        Friend ReadOnly Name As String
        Friend Value As String = ""

        Friend Sub New(ByVal Id As String, ByVal Name As String)
            ElemId = Id
            Me.Name = Name
        End Sub

        Public ReadOnly Property id As String
            Get
                Return ElemId
            End Get
        End Property

        ' Nothing is rendered, so an element has no text, markup or class of its own.
        Public ReadOnly Property innerText As String = ""
        Public ReadOnly Property outerHTML As String = ""
        Public ReadOnly Property className As String = ""
    End Class

End Namespace

Namespace EO.WinForm

    ' Shows the address its view was asked to load.
    Public Class WebControl
        Inherits System.Windows.Forms.Label
        Private View As EO.WebBrowser.WebView

        Public Property WebView As EO.WebBrowser.WebView
            Get
                Return View
            End Get
            Set(ByVal value As EO.WebBrowser.WebView)
                If View IsNot Nothing Then RemoveHandler View.UrlChanged, AddressOf ShowUrl
                View = value
                If View IsNot Nothing Then
                    AddHandler View.UrlChanged, AddressOf ShowUrl
                    If View.Url <> "" Then Text = View.Url
                End If
            End Set
        End Property

        Private Sub ShowUrl(ByVal sender As Object, ByVal e As EventArgs)
            Text = View.Url
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso View IsNot Nothing Then
                RemoveHandler View.UrlChanged, AddressOf ShowUrl
                View.StopLoading()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
