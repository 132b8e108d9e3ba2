''' <summary>
''' Mono's Visual Basic run-time gives FileOpen's Output, Append and Input files a UTF-8 writer or
''' reader (hard-wired in its VB6OutputFile/VB6InputFile.OpenFile), where VB on Greek Windows uses
''' the ANSI code page 1253, which the program's files count on: ConvStrUtf's two characters a
''' Greek capital, the XML writers' BOM as Chr(239) &amp; Chr(187) &amp; Chr(191), the fixed-width
''' records of one byte a character. The program's FileOpen calls find this FileOpen before the
''' run-time's: it hands them on and gives such a file a writer or reader in 1253 (as .NET's own,
''' Encoding.Default, is on Greek Windows). Random and Binary files are left as the run-time opens them.
''' </summary>
Module TextFiles
    Public Sub FileOpen(ByVal FileNumber As Integer, ByVal FileName As String, ByVal Mode As OpenMode, Optional ByVal Access As OpenAccess = OpenAccess.Default, Optional ByVal Share As OpenShare = OpenShare.Default, Optional ByVal RecordLength As Integer = -1)
        FileSystem.FileOpen(FileNumber, FileName, Mode, Access, Share, RecordLength)
        If Mode = OpenMode.Random Or Mode = OpenMode.Binary Then Exit Sub
        Dim Flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Static
        Dim VbFile As Object = GetType(FileSystem).GetMethod("GetStream", Flags, Nothing, {GetType(Reflection.Assembly), GetType(Integer)}, Nothing).Invoke(Nothing, {GetType(TextFiles).Assembly, FileNumber})
        Dim Field As Func(Of String, Reflection.FieldInfo) = Function(Name) VbFile.GetType().BaseType.GetField(Name, Flags)
        Dim Enc As Text.Encoding = Text.Encoding.GetEncoding(1253)
        Field("m_Encoding").SetValue(VbFile, Enc)
        If Mode = OpenMode.Input Then
            Field("m_sr").SetValue(VbFile, New IO.StreamReader(CType(Field("m_file").GetValue(VbFile), IO.Stream), Enc, False, 128))
        Else
            Field("m_sw").SetValue(VbFile, New IO.StreamWriter(CType(Field("m_file").GetValue(VbFile), IO.Stream), Enc) With {.AutoFlush = True, .NewLine = vbCrLf})
        End If
    End Sub
End Module
