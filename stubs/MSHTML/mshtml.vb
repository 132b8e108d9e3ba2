' Stand-in for the Internet Explorer document library (mshtml): the page behind the AxWebBrowser
' stand-in. Nothing is rendered, so a page holds only the elements the program names (each made on
' first asking, by id or name) and keeps what the program sets on them: value, selected index,
' checked and disabled state, and HTML added to the body. Clicks and page events do nothing.

Namespace mshtml

    Public Interface IHTMLElement
        Property Value As Object
        Property Checked As Boolean
        Sub Focus()
        Sub click()
        Sub mouseover()
        Sub fireevent(ByVal EventName As String)
        Function Rows(ByVal Index As Object) As Object
    End Interface

    Public Interface HTMLInputElement
        Property value As Object
        ReadOnly Property name As String
        Sub click()
        Sub focus()
    End Interface

    Public Interface HTMLButtonElement
        ReadOnly Property id As String
        ReadOnly Property innerText As String
        ReadOnly Property tagName As String
        ReadOnly Property type As String
        Property disabled As Boolean
        Sub click()
    End Interface

    Public Interface HTMLAnchorElement
        ReadOnly Property tagName As String
        ReadOnly Property innerText As String
        ReadOnly Property outerHTML As String
        ReadOnly Property className As String
        Sub click()
    End Interface

    Public Interface HTMLTableCell
        ReadOnly Property innerText As String
    End Interface

    Public Interface HTMLTableRow
        ReadOnly Property className As String
        ReadOnly Property cells As IHTMLElementCollection
    End Interface

    Public Interface HTMLDivElement
        ReadOnly Property innerText As String
        ReadOnly Property outerHTML As String
    End Interface

    Public Interface HTMLTable
        ReadOnly Property id As String
    End Interface

    Public Interface HTMLSelectElement
    End Interface

    Public Interface HTMLTextElement
    End Interface

    Public Class HTMLDocument
        Private ReadOnly Elements As New List(Of HTMLPageElement)
        Private ReadOnly PageBody As New HTMLPageElement("", "")

        Public Function getElementById(ByVal id As String) As IHTMLElement
            Dim E As HTMLPageElement = Elements.Find(Function(X) X.id = id)
            If E Is Nothing Then E = New HTMLPageElement(id, "") : Elements.Add(E)
            Return E
        End Function

        Public Function getElementsByName(ByVal name As String) As IHTMLElementCollection
            Dim Found As List(Of HTMLPageElement) = Elements.FindAll(Function(X) X.name = name)
            If Found.Count = 0 Then Found.Add(New HTMLPageElement("", name)) : Elements.Add(Found(0))
            Return New IHTMLElementCollection(Found)
        End Function

        ' Elements are known by id and name only, never by tag, so no element is found by tag.
        Public Function getElementsByTagName(ByVal tagName As String) As IHTMLElementCollection
            Return New IHTMLElementCollection(New List(Of HTMLPageElement))
        End Function

        Public ReadOnly Property all As IHTMLElementCollection
            Get
                Return New IHTMLElementCollection(New List(Of HTMLPageElement)(Elements))
            End Get
        End Property

        Public ReadOnly Property body As HTMLPageElement
            Get
                Return PageBody
            End Get
        End Property

        ' The page is one form holding every element.
        Public Function Forms(ByVal Index As Object) As HTMLFormElement
            If CInt(Index) <> 0 Then Return Nothing
            Return New HTMLFormElement(Me)
        End Function
    End Class

    Public Class HTMLFormElement
        Private ReadOnly Page As HTMLDocument

        Friend Sub New(ByVal Page As HTMLDocument)
            Me.Page = Page
        End Sub

        Public Function All(ByVal Name As Object) As Object
            Return Page.getElementsByName(CStr(Name)).item(0)
        End Function
    End Class

    Public Class IHTMLElementCollection
        Implements IEnumerable
        Private ReadOnly List As List(Of HTMLPageElement)

        Friend Sub New(ByVal List As List(Of HTMLPageElement))
            Me.List = List
        End Sub

        Public ReadOnly Property length As Integer
            Get
                Return List.Count
            End Get
        End Property

        ' By position, or by id or name; Nothing when there is no such element. No argument: the first.
        Public Function item(Optional ByVal name As Object = Nothing) As Object
            If name Is Nothing Then name = 0
            If TypeOf name Is String Then
                Return List.Find(Function(X) X.id = CStr(name) OrElse X.name = CStr(name))
            End If
            Dim I As Integer = CInt(name)
            If I < 0 OrElse I >= List.Count Then Return Nothing
            Return List(I)
        End Function

        Public Function items(ByVal name As Object) As Object
            Return item(name)
        End Function

        ' Set on a whole collection, these act on its first element.
        Public WriteOnly Property selectedIndex As Integer
            Set(ByVal value As Integer)
                List(0).selectedIndex = value
            End Set
        End Property

        Public Sub Focus()
            List(0).focus()
        End Sub

        Public Sub click()
            List(0).click()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class HTMLPageElement
        Implements IHTMLElement, HTMLInputElement, HTMLButtonElement, HTMLAnchorElement, HTMLTableCell,
            HTMLTableRow, HTMLDivElement, HTMLTable, HTMLSelectElement, HTMLTextElement
        Private ReadOnly ElemId, ElemName As String
        Private ReadOnly Html As New System.Text.StringBuilder()

        Friend Sub New(ByVal Id As String, ByVal Name As String)
            ElemId = Id
            ElemName = Name
        End Sub

        Public ReadOnly Property id As String Implements HTMLButtonElement.id, HTMLTable.id
            Get
                Return ElemId
            End Get
        End Property

        Public ReadOnly Property name As String Implements HTMLInputElement.name
            Get
                Return ElemName
            End Get
        End Property

        Public Property value As Object = "" Implements IHTMLElement.Value, HTMLInputElement.value
        Public Property selectedIndex As Integer = -1
        Public Property Checked As Boolean Implements IHTMLElement.Checked
        Public Property disabled As Boolean Implements HTMLButtonElement.disabled

        ' Nothing is rendered, so an element has no tag, type, class or text of its own.
        Public ReadOnly Property tagName As String = "" Implements HTMLButtonElement.tagName, HTMLAnchorElement.tagName
        Public ReadOnly Property type As String = "" Implements HTMLButtonElement.type
        Public ReadOnly Property className As String = "" Implements HTMLAnchorElement.className, HTMLTableRow.className
        Public ReadOnly Property innerText As String = "" Implements HTMLButtonElement.innerText, HTMLAnchorElement.innerText, HTMLTableCell.innerText, HTMLDivElement.innerText
        Public ReadOnly Property outerHTML As String = "" Implements HTMLAnchorElement.outerHTML, HTMLDivElement.outerHTML

        ' HTML the program added (insertAdjacentHTML); the page's own markup is not known.
        Public ReadOnly Property innerHTML As String
            Get
                Return Html.ToString()
            End Get
        End Property

        ' The program adds only at the end ("BeforeEnd").
        Public Sub insertAdjacentHTML(ByVal where As String, ByVal html As Object)
            Me.Html.Append(Convert.ToString(html))
        End Sub

        ' No element is a table: there are no rows or cells.
        Public Function rows(ByVal Index As Object) As Object Implements IHTMLElement.Rows
            Throw New ArgumentOutOfRangeException("Index", "The page holds no table rows.")
        End Function

        Public ReadOnly Property cells As IHTMLElementCollection Implements HTMLTableRow.cells
            Get
                Return New IHTMLElementCollection(New List(Of HTMLPageElement))
            End Get
        End Property

        ' What the real page would do on these belongs to the page; the stand-in page does nothing.
        Public Sub click() Implements IHTMLElement.click, HTMLInputElement.click, HTMLButtonElement.click, HTMLAnchorElement.click
        End Sub

        Public Sub focus() Implements IHTMLElement.Focus, HTMLInputElement.focus
        End Sub

        Public Sub mouseover() Implements IHTMLElement.mouseover
        End Sub

        Public Sub onmouseover()
        End Sub

        Public Sub onchange()
        End Sub

        Public Sub fireevent(ByVal EventName As String) Implements IHTMLElement.fireevent
        End Sub
    End Class

End Namespace
