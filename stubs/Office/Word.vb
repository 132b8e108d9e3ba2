' Stand-in for Word automation (Microsoft.Office.Interop.Word): a plain host that keeps the text
' the program puts in a document, paragraph by paragraph. Document.SaveAs writes it as UTF-8 text
' to the file named, one line per paragraph, with a form feed before each paragraph that starts a
' page. Fonts, margins and orientation are kept on their objects only.

Namespace Microsoft.Office.Interop.Word

    Public Enum WdOrientation
        wdOrientPortrait = 0
        wdOrientLandscape = 1
    End Enum

    <System.Runtime.InteropServices.ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As New Documents()

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ' Everything is written when the program saves, so quitting only lets the documents go.
        Public Sub Quit()
            Documents.Clear()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly Docs As New List(Of Document)

        Public Function Add() As Document
            Docs.Add(New Document())
            Return Docs(Docs.Count - 1)
        End Function

        Friend Sub Clear()
            Docs.Clear()
        End Sub
    End Class

    Public Class Document
        Public ReadOnly Property Paragraphs As New Paragraphs()
        Public ReadOnly Property PageSetup As New PageSetup()

        ' The program's ranges start empty at the top and grow with each insert, so text is
        ' always added at the end of the document.
        Public Function Range(Optional ByVal Start As Object = Nothing, Optional ByVal [End] As Object = Nothing) As Range
            Return New Range(Paragraphs)
        End Function

        Public Sub SaveAs(ByVal FileName As Object)
            Dim Text As New System.Text.StringBuilder()
            For I As Integer = 1 To Paragraphs.Count
                Dim P As Paragraph = Paragraphs.Item(I)
                If I = Paragraphs.Count AndAlso P.Text.Length = 0 Then Exit For
                If P.PageBreakBefore AndAlso I > 1 Then Text.Append(vbFormFeed)
                Text.Append(P.Text.ToString()).Append(vbCrLf)
            Next
            System.IO.File.WriteAllText(CStr(FileName), Text.ToString(), New System.Text.UTF8Encoding(False))
        End Sub
    End Class

    Public Class PageSetup
        Public Property LeftMargin As Single
        Public Property RightMargin As Single
        Public Property TopMargin As Single
        Public Property BottomMargin As Single
        Public Property Orientation As WdOrientation
    End Class

    ' A document always has a last, possibly empty, paragraph.
    Public Class Paragraphs
        Private ReadOnly List As New List(Of Paragraph) From {New Paragraph()}

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Item(ByVal Index As Object) As Paragraph
            Return List(CInt(Index) - 1)
        End Function

        ' A line break ends the last paragraph; the new one takes its page-break setting.
        Friend Sub Append(ByVal Text As String)
            Dim I As Integer = 0
            While I < Text.Length
                Dim C As Char = Text(I)
                If C = vbCr OrElse C = vbLf Then
                    If C = vbCr AndAlso I + 1 < Text.Length AndAlso Text(I + 1) = vbLf Then I += 1
                    List.Add(New Paragraph() With {.PageBreakBefore = List(List.Count - 1).PageBreakBefore})
                Else
                    List(List.Count - 1).Text.Append(C)
                End If
                I += 1
            End While
        End Sub
    End Class

    Public Class Paragraph
        Friend ReadOnly Text As New System.Text.StringBuilder()
        Public Property PageBreakBefore As Boolean
    End Class

    Public Class Range
        Private ReadOnly Doc As Paragraphs

        Friend Sub New(ByVal Doc As Paragraphs)
            Me.Doc = Doc
        End Sub

        Public ReadOnly Property Font As New Font()

        Public Sub InsertAfter(ByVal Text As String)
            Doc.Append(Text)
        End Sub
    End Class

    Public Class Font
        Public Property Name As String
        Public Property Size As Single
    End Class

    ' Declared by the program's upgrade module, which nothing uses.
    Public Interface [Global]
    End Interface

    Public Class GlobalClass
        Implements [Global]
    End Class

End Namespace
