Namespace My
    Partial Friend Class MyApplication
        ' The VB run-time reads and writes the strings of binary files (FileGet/FilePut: Appl.Bt,
        ' BackRest's copy of the database) in the culture's ANSI code page, 1253 here. Windows reads
        ' every byte of it as a character of its own and writes it back; Mono reads &HD2 and &HFF,
        ' which 1253 leaves undefined, as "?", so a file copied through strings is damaged. They get
        ' Windows' private-use characters U+F8FA and U+F8FB instead; .NET needs nothing.
        Friend Shared Sub UseWindowsGreek()
            Dim Mono As System.Text.Encoding = System.Text.Encoding.GetEncoding(1253)
            If Mono.GetString(New Byte() {&HD2}) = "?" Then System.Text.Encoding.RegisterProvider(New Greek1253Provider With {.Greek = New Greek1253(Mono)})
        End Sub

        Private Class Greek1253Provider
            Inherits System.Text.EncodingProvider
            Friend Greek As Greek1253

            Public Overrides Function GetEncoding(ByVal CodePage As Integer) As System.Text.Encoding
                Return If(CodePage = 1253, Greek, Nothing)
            End Function

            Public Overrides Function GetEncoding(ByVal Name As String) As System.Text.Encoding
                Return Nothing
            End Function
        End Class

        Private Class Greek1253
            Inherits System.Text.Encoding
            Private ReadOnly Chars(255) As Char
            Private ReadOnly Bytes As New System.Collections.Generic.Dictionary(Of Char, Byte)

            Friend Sub New(ByVal Mono As System.Text.Encoding)
                MyBase.New(1253)
                For B As Integer = 0 To 255
                    Chars(B) = If(B = &HD2, ChrW(&HF8FA), If(B = &HFF, ChrW(&HF8FB), Mono.GetChars({CByte(B)})(0)))
                    Bytes(Chars(B)) = CByte(B)
                Next
            End Sub

            Public Overrides Function GetBytes(ByVal Cs() As Char, ByVal CharIndex As Integer, ByVal CharCount As Integer, ByVal Bs() As Byte, ByVal ByteIndex As Integer) As Integer
                For I As Integer = 0 To CharCount - 1
                    If Not Bytes.TryGetValue(Cs(CharIndex + I), Bs(ByteIndex + I)) Then Bs(ByteIndex + I) = 63
                Next
                Return CharCount
            End Function

            Public Overrides Function GetChars(ByVal Bs() As Byte, ByVal ByteIndex As Integer, ByVal ByteCount As Integer, ByVal Cs() As Char, ByVal CharIndex As Integer) As Integer
                For I As Integer = 0 To ByteCount - 1
                    Cs(CharIndex + I) = Chars(Bs(ByteIndex + I))
                Next
                Return ByteCount
            End Function

            Public Overrides Function GetByteCount(ByVal Cs() As Char, ByVal Index As Integer, ByVal Count As Integer) As Integer
                Return Count
            End Function

            Public Overrides Function GetCharCount(ByVal Bs() As Byte, ByVal Index As Integer, ByVal Count As Integer) As Integer
                Return Count
            End Function

            Public Overrides Function GetMaxByteCount(ByVal CharCount As Integer) As Integer
                Return CharCount
            End Function

            Public Overrides Function GetMaxCharCount(ByVal ByteCount As Integer) As Integer
                Return ByteCount
            End Function
        End Class
    End Class
End Namespace
