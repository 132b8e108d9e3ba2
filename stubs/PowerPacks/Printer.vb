' Stands in for the Visual Basic PowerPacks VB6 Printer object (Microsoft.VisualBasic.PowerPacks.Printing.
' Compatibility.VB6.Printer): a page in twips on a PrintDocument, with the pen position, font and settings.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer
        Private ReadOnly Doc As New System.Drawing.Printing.PrintDocument
        ' The lines drawn on the current page, in twips; the page is printed only when a document is ended.
        Private ReadOnly PageLines As New List(Of RectangleF)

        Public Property CurrentX As Single
        Public Property CurrentY As Single
        Public Property Font As Font = New Font("Arial", 10)

        Public WriteOnly Property FontSize As Single
            Set(ByVal value As Single)
                Font = New Font(Font.FontFamily, value, Font.Style)
            End Set
        End Property

        Public WriteOnly Property Copies As Short
            Set(ByVal value As Short)
                Doc.PrinterSettings.Copies = value
            End Set
        End Property

        ''' <summary>A VB6 paper size code (vbPRPSA3 = 8, ...), the numbers of PaperKind: the printer's paper
        ''' of that kind (Mono names CUPS papers such as A3 without giving their kind).</summary>
        Public WriteOnly Property PaperSize As Short
            Set(ByVal value As Short)
                Dim Name As String = [Enum].GetName(GetType(System.Drawing.Printing.PaperKind), CInt(value))
                For Each P As System.Drawing.Printing.PaperSize In Doc.PrinterSettings.PaperSizes
                    If P.RawKind = value Or P.PaperName = Name Then Doc.DefaultPageSettings.PaperSize = P : Exit Property
                Next
                Throw New ArgumentException("Invalid property value", "PaperSize")
            End Set
        End Property

        ''' <summary>The page's width in twips (a hundredth of an inch is 14.4 twips).</summary>
        Public ReadOnly Property ScaleWidth As Single
            Get
                With Doc.DefaultPageSettings
                    Return CSng(If(.Landscape, .PaperSize.Height, .PaperSize.Width) * 14.4)
                End With
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Single
            Get
                With Doc.DefaultPageSettings
                    Return CSng(If(.Landscape, .PaperSize.Width, .PaperSize.Height) * 14.4)
                End With
            End Get
        End Property

        ''' <summary>Draws a line on the page; the pen ends at (x2, y2).</summary>
        Public Sub Line(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single)
            PageLines.Add(New RectangleF(x1, y1, x2 - x1, y2 - y1))
            CurrentX = x2
            CurrentY = y2
        End Sub
    End Class

End Namespace
