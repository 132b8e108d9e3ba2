' Stands in for the Visual Basic PowerPacks PrintForm component (Microsoft.VisualBasic.PowerPacks.Printing):
' prints an image of a form's client area, as the screen shows it, on one page through System.Drawing.Printing.
Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits System.ComponentModel.Component

        Public Enum PrintOption
            CompatibleModeClientAreaOnly = 3
        End Enum

        Public Property PrinterSettings As New System.Drawing.Printing.PrinterSettings
        Public Property DocumentName As String = "document"
        Public Property Form As Form
        Public Property PrintAction As System.Drawing.Printing.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Public Property PrintFileName As String

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        ''' <summary>Prints the client area of printForm, scaled down to the page's margins if it is larger.</summary>
        Public Sub Print(ByVal printForm As Form, ByVal printFormOption As PrintOption)
            Dim Client As Size = printForm.ClientSize
            Using Img As New Bitmap(Math.Max(Client.Width, 1), Math.Max(Client.Height, 1)), Doc As New System.Drawing.Printing.PrintDocument
                printForm.Refresh()
                Using g As Graphics = Graphics.FromImage(Img)
                    g.CopyFromScreen(printForm.PointToScreen(Point.Empty), Point.Empty, Client)
                End Using
                Doc.DocumentName = DocumentName
                Doc.PrinterSettings = PrinterSettings
                If PrintAction = System.Drawing.Printing.PrintAction.PrintToFile Then
                    Doc.PrinterSettings.PrintToFile = True
                    Doc.PrinterSettings.PrintFileName = PrintFileName
                End If
                AddHandler Doc.PrintPage,
                    Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                        ' The page is in hundredths of an inch; the image has the screen's 96 pixels an inch.
                        Dim Area As Rectangle = e.MarginBounds
                        Dim Scale As Double = Math.Min(100 / 96, Math.Min(Area.Width / Img.Width, Area.Height / Img.Height))
                        e.Graphics.DrawImage(Img, New Rectangle(Area.X, Area.Y, CInt(Img.Width * Scale), CInt(Img.Height * Scale)))
                    End Sub
                Doc.Print()
            End Using
        End Sub
    End Class

End Namespace
