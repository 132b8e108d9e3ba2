' Stand-in for the PDFBuilderX control (PDFBuilderX / AxPDFBuilderX): a plain control that keeps
' the pages the program adds and the images placed on them, and SaveToFile writes them as a PDF
' file: one page per AddPage (A4 or A3 by DefaultPageSize, A4 otherwise), each placed image drawn
' from the top left, fitted to the page (the scale the program asks for is not applied).

Namespace PDFBuilderX

    Public Enum TxPageSize
        PageSize_A4 = 1
        PageSize_A3 = 2
    End Enum

End Namespace

Namespace AxPDFBuilderX

    Public Class AxPDFDoc
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Private Class Page
            Public Size As PDFBuilderX.TxPageSize
            Public ReadOnly Images As New List(Of Integer)
        End Class

        ' Pages by the numbers the program gives them; images as JPEG data.
        Private ReadOnly Pages As New SortedDictionary(Of Integer, Page)
        Private ReadOnly Images As New List(Of Byte())
        Private ReadOnly Sizes As New List(Of System.Drawing.Size)

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property DefaultPageSize As PDFBuilderX.TxPageSize = PDFBuilderX.TxPageSize.PageSize_A4
        Public Property ReleaseBMPHandle As Boolean

        Public Sub Clear()
            Pages.Clear()
            Images.Clear()
            Sizes.Clear()
        End Sub

        Public Sub AddPage(ByVal PageNo As Integer)
            Pages(PageNo) = New Page() With {.Size = DefaultPageSize}
        End Sub

        ' The image is read now: the program rewrites the same file for the next page.
        Public Function AddImageFile(ByVal FileName As String) As Integer
            Using Source As New System.IO.MemoryStream(System.IO.File.ReadAllBytes(FileName)), Img As System.Drawing.Image = System.Drawing.Image.FromStream(Source), Jpeg As New System.IO.MemoryStream()
                Img.Save(Jpeg, System.Drawing.Imaging.ImageFormat.Jpeg)
                Images.Add(Jpeg.ToArray())
                Sizes.Add(Img.Size)
            End Using
            Return Images.Count
        End Function

        ' Places image ImageNo on the page; returns its number on that page.
        Public Function ApplyResource(ByVal PageNo As Integer, ByVal ImageNo As Integer) As Integer
            If ImageNo < 1 OrElse ImageNo > Images.Count Then Throw New ArgumentOutOfRangeException("ImageNo")
            Pages(PageNo).Images.Add(ImageNo)
            Return Pages(PageNo).Images.Count
        End Function

        ' Images are fitted to the page whole, so the scale is not applied.
        Public Sub ScaleObject(ByVal PageNo As Integer, ByVal ObjectNo As Integer, ByVal Scale As Double)
            If ObjectNo < 1 OrElse ObjectNo > Pages(PageNo).Images.Count Then Throw New ArgumentOutOfRangeException("ObjectNo")
        End Sub

        Public Sub SaveToFile(ByVal FileName As String)
            Dim Pdf As New System.IO.MemoryStream()
            Dim Offsets As New List(Of Long)
            Dim Put As Action(Of String) = Sub(S) Pdf.Write(System.Text.Encoding.ASCII.GetBytes(S), 0, S.Length)
            Dim PutObj As Action(Of String) = Sub(S)
                                                  Offsets.Add(Pdf.Position)
                                                  Put(Offsets.Count & " 0 obj" & vbLf & S & vbLf & "endobj" & vbLf)
                                              End Sub
            Put("%PDF-1.4" & vbLf)
            ' 1: catalog, 2: page tree, then one object per image, then page and content per page.
            Dim Kids As New System.Text.StringBuilder()
            For I As Integer = 0 To Pages.Count - 1
                Kids.Append(3 + Images.Count + 2 * I).Append(" 0 R ")
            Next
            PutObj("<< /Type /Catalog /Pages 2 0 R >>")
            PutObj("<< /Type /Pages /Kids [" & Kids.ToString() & "] /Count " & Pages.Count & " >>")
            For I As Integer = 0 To Images.Count - 1
                Offsets.Add(Pdf.Position)
                Put(Offsets.Count & " 0 obj" & vbLf & "<< /Type /XObject /Subtype /Image /Width " & Sizes(I).Width & " /Height " & Sizes(I).Height &
                    " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " & Images(I).Length & " >>" & vbLf & "stream" & vbLf)
                Pdf.Write(Images(I), 0, Images(I).Length)
                Put(vbLf & "endstream" & vbLf & "endobj" & vbLf)
            Next
            Dim Inv As System.Globalization.CultureInfo = System.Globalization.CultureInfo.InvariantCulture
            For Each P As Page In Pages.Values
                Dim W As Double = If(P.Size = PDFBuilderX.TxPageSize.PageSize_A3, 842, 595)
                Dim H As Double = If(P.Size = PDFBuilderX.TxPageSize.PageSize_A3, 1191, 842)
                Dim Draw As New System.Text.StringBuilder()
                Dim Res As New System.Text.StringBuilder()
                For Each N As Integer In P.Images
                    Dim Fit As Double = Math.Min(W / Sizes(N - 1).Width, H / Sizes(N - 1).Height)
                    Dim IW As Double = Sizes(N - 1).Width * Fit, IH As Double = Sizes(N - 1).Height * Fit
                    Draw.Append(String.Format(Inv, "q {0:0.##} 0 0 {1:0.##} 0 {2:0.##} cm /Im{3} Do Q" & vbLf, IW, IH, H - IH, N))
                    Res.Append("/Im").Append(N).Append(" ").Append(2 + N).Append(" 0 R ")
                Next
                PutObj(String.Format(Inv, "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /XObject << {2}>> >> /Contents {3} 0 R >>", W, H, Res, Offsets.Count + 2))
                PutObj("<< /Length " & Draw.Length & " >>" & vbLf & "stream" & vbLf & Draw.ToString() & "endstream")
            Next
            Dim XRef As Long = Pdf.Position
            Put("xref" & vbLf & "0 " & (Offsets.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
            For Each O As Long In Offsets
                Put(O.ToString("0000000000") & " 00000 n " & vbLf)
            Next
            Put("trailer" & vbLf & "<< /Size " & (Offsets.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & XRef & vbLf & "%%EOF" & vbLf)
            System.IO.File.WriteAllBytes(FileName, Pdf.ToArray())
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
