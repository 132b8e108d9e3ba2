' Stand-in for Excel automation (Microsoft.Office.Interop.Excel): a plain host that keeps the
' cells and values the program puts in. Worksheet.SaveAs writes the sheet as tab-separated UTF-8
' text to the file named; Workbooks.Open reads such a file back. In that file a text cell that
' would read back as a number or a date starts with an apostrophe, numbers are written with a
' point, dates as yyyy-MM-dd[ HH:mm:ss], and a cell holding a tab, line break or leading quote
' is put in double quotes (inner quotes doubled).

Namespace Microsoft.Office.Interop.Excel

    Public Enum Constants
        xlLeft = -4131
        xlRight = -4152
    End Enum

    <System.Runtime.InteropServices.ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()
        Public ReadOnly Property ErrorCheckingOptions As New ErrorCheckingOptions()

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ' The sheets of the active (last opened or added) workbook.
        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Workbooks.Active.Worksheets
            End Get
        End Property

        ' Everything is written when the program saves, so quitting only lets the workbooks go.
        Public Sub Quit()
            Workbooks.Close()
        End Sub
    End Class

    Public Class ErrorCheckingOptions
        Public Property NumberAsText As Boolean
    End Class

    Public Class Workbooks
        Private ReadOnly Books As New List(Of Workbook)

        Friend ReadOnly Property Active As Workbook
            Get
                If Books.Count = 0 Then Throw New InvalidOperationException("No workbook is open.")
                Return Books(Books.Count - 1)
            End Get
        End Property

        Public Function Add() As Workbook
            Books.Add(New Workbook(Me))
            Return Books(Books.Count - 1)
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Dim Book As New Workbook(Me)
            Book.Worksheets.First.Load(Filename)
            Books.Add(Book)
            Return Book
        End Function

        ' Closes every workbook without saving.
        Public Sub Close()
            Books.Clear()
        End Sub

        Friend Sub Remove(ByVal Book As Workbook)
            Books.Remove(Book)
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly Owner As Workbooks
        Friend ReadOnly Worksheets As New Sheets()

        Friend Sub New(ByVal Owner As Workbooks)
            Me.Owner = Owner
        End Sub

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return Worksheets.First
            End Get
        End Property

        ' Closes without saving (the program saves through Worksheet.SaveAs).
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Owner.Remove(Me)
        End Sub
    End Class

    ' A workbook has one sheet.
    Public Class Sheets
        Friend ReadOnly First As New Worksheet()

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                ' Only the number 1 is accepted here; a sheet name, which Excel also takes, makes
                ' CInt throw.
                If CInt(Index) <> 1 Then Throw New ArgumentOutOfRangeException("Index", "A workbook here has one sheet.")
                Return First
            End Get
        End Property
    End Class

    Public Class Worksheet
        Private ReadOnly Values As New Dictionary(Of Long, Object)
        Private LastRow, LastCol As Integer

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1)
            End Get
        End Property

        ' Columns("B:Z"): the range starting at the first named column.
        Public Function Columns(ByVal Index As Object) As Range
            ' Only the letters before the colon count, and the result is one cell in row 1 of that
            ' column, not whole columns as in Excel; "AA:AC" gives 1*26+1 = 27.
            Dim Letters As String = CStr(Index).Split(":"c)(0).ToUpperInvariant()
            Dim Col As Integer = 0
            For Each C As Char In Letters
                Col = Col * 26 + (AscW(C) - AscW("A"c) + 1)
            Next
            Return New Range(Me, 1, Col)
        End Function

        Friend Function GetValue(ByVal Row As Integer, ByVal Col As Integer) As Object
            Dim V As Object = Nothing
            ' Reading a cell outside the sheet, such as row 0, gives Nothing here, whereas Excel
            ' raises an error; only SetValue checks bounds.
            Values.TryGetValue(CLng(Row) << 20 Or Col, V)
            Return V
        End Function

        Friend Sub SetValue(ByVal Row As Integer, ByVal Col As Integer, ByVal V As Object)
            ' Columns up to 2^20 - 1 and any positive Integer row are taken, past Excel's sheet
            ' limits, because the key packs only the column into the low 20 bits.
            If Row < 1 OrElse Col < 1 OrElse Col >= 1 << 20 Then Throw New ArgumentOutOfRangeException("Row", "No such cell.")
            Values(CLng(Row) << 20 Or Col) = V
            LastRow = Math.Max(LastRow, Row)
            LastCol = Math.Max(LastCol, Col)
        End Sub

        Public Sub SaveAs(ByVal Filename As String)
            Dim Text As New System.Text.StringBuilder()
            For R As Integer = 1 To LastRow
                Dim Fields As New List(Of String)
                For C As Integer = 1 To LastCol
                    Fields.Add(CellText(GetValue(R, C)))
                Next
                ' Trailing empty cells of a row are dropped, but empty rows up to LastRow still
                ' give blank lines, so row numbers survive Open.
                Text.Append(String.Join(vbTab, Fields).TrimEnd(ChrW(9))).Append(vbCrLf)
            Next
            System.IO.File.WriteAllText(Filename, Text.ToString(), New System.Text.UTF8Encoding(False))
        End Sub

        Friend Sub Load(ByVal Filename As String)
            Dim Text As String = System.IO.File.ReadAllText(Filename, System.Text.Encoding.UTF8)
            If Text.IndexOf(ChrW(0)) >= 0 Then Throw New System.IO.InvalidDataException(Filename & " is not a tab-separated sheet.")
            Dim Row As Integer = 1, Col As Integer = 1, Pos As Integer = 0
            While Pos < Text.Length
                Dim Field As String
                If Text(Pos) = """"c Then
                    Dim Buf As New System.Text.StringBuilder()
                    Pos += 1
                    While Pos < Text.Length
                        If Text(Pos) = """"c Then
                            If Pos + 1 < Text.Length AndAlso Text(Pos + 1) = """"c Then Buf.Append(""""c) : Pos += 2 Else Pos += 1 : Exit While
                        Else
                            Buf.Append(Text(Pos)) : Pos += 1
                        End If
                    End While
                    Field = Buf.ToString()
                    If Field <> "" Then SetValue(Row, Col, Field)
                Else
                    Dim Stop_ As Integer = Text.IndexOfAny(New Char() {ChrW(9), ChrW(13), ChrW(10)}, Pos)
                    If Stop_ < 0 Then Stop_ = Text.Length
                    Field = Text.Substring(Pos, Stop_ - Pos)
                    Pos = Stop_
                    If Field <> "" Then SetValue(Row, Col, CellValue(Field))
                End If
                If Pos < Text.Length AndAlso Text(Pos) = ChrW(9) Then
                    Col += 1 : Pos += 1
                ElseIf Pos < Text.Length Then
                    If Text(Pos) = ChrW(13) AndAlso Pos + 1 < Text.Length AndAlso Text(Pos + 1) = ChrW(10) Then Pos += 1
                    Row += 1 : Col = 1 : Pos += 1
                End If
            End While
        End Sub

        Private Shared ReadOnly DateForms() As String = {"yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss"}

        ' Reads an unquoted field: 'text, a number, a date, or else text.
        Private Shared Function CellValue(ByVal Field As String) As Object
            If Field.StartsWith("'") Then Return Field.Substring(1)
            Dim D As Double, T As Date
            If Double.TryParse(Field, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, D) Then Return D
            If Date.TryParseExact(Field, DateForms, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, T) Then Return T
            Return Field
        End Function

        Private Shared Function CellText(ByVal V As Object) As String
            Dim S As String
            If V Is Nothing Then
                Return ""
            ElseIf TypeOf V Is Date Then
                ' Fractions of a second are dropped, so a saved date reads back only to the
                ' second.
                S = CDate(V).ToString(If(CDate(V).TimeOfDay.Ticks = 0, DateForms(0), DateForms(1)), System.Globalization.CultureInfo.InvariantCulture)
            ElseIf TypeOf V Is String OrElse TypeOf V Is Boolean OrElse TypeOf V Is Char Then
                ' A Boolean or Char is saved as text and reads back as a String, unlike an Excel
                ' workbook, which keeps the Boolean.
                S = V.ToString()
                If S <> "" AndAlso Not TypeOf CellValue(S) Is String OrElse S.StartsWith("'") Then S = "'" & S
            Else
                S = Convert.ToString(V, System.Globalization.CultureInfo.InvariantCulture)
            End If
            If S.IndexOfAny(New Char() {ChrW(9), ChrW(13), ChrW(10)}) >= 0 OrElse S.StartsWith("""") Then S = """" & S.Replace("""", """""") & """"
            Return S
        End Function
    End Class

    ' A cell, or the block of cells starting at one (whole sheet, columns). In an expression a
    ' Range stands for its value, an empty cell for an empty text.
    Public Class Range
        Implements IConvertible
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row, Col As Integer

        Friend Sub New(ByVal Sheet As Worksheet, ByVal Row As Integer, ByVal Col As Integer)
            Me.Sheet = Sheet
            Me.Row = Row
            Me.Col = Col
        End Sub

        Default Public ReadOnly Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                ' Each call makes a new Range, so Font, NumberFormat and HorizontalAlignment set
                ' through Cells(r, c) are gone for the next Cells(r, c); Excel keeps them on the
                ' cell.
                Return New Range(Sheet, Row + CInt(RowIndex) - 1, Col + CInt(ColumnIndex) - 1)
            End Get
        End Property

        Public Property Value As Object
            Get
                Return Sheet.GetValue(Row, Col)
            End Get
            Set(ByVal value As Object)
                Sheet.SetValue(Row, Col, value)
            End Set
        End Property

        ' Formatting is kept on the Range object only: the saved text has none.
        Public ReadOnly Property Font As New Font()
        Public Property NumberFormat As Object
        Public Property HorizontalAlignment As Object

        ' Column widths mean nothing in the saved text.
        Public Function AutoFit() As Object
            Return Nothing
        End Function

        Public Shared Narrowing Operator CType(ByVal R As Range) As String
            Return Convert.ToString(R.Value)
        End Operator

        Public Shared Operator +(ByVal A As Range, ByVal B As Range) As Object
            Return A.Value + B.Value
        End Operator

        Public Shared Operator +(ByVal A As Range, ByVal B As Object) As Object
            Return A.Value + B
        End Operator

        Public Shared Operator +(ByVal A As Object, ByVal B As Range) As Object
            Return A + B.Value
        End Operator

        Public Shared Operator -(ByVal A As Range, ByVal B As Range) As Object
            Return A.Value - B.Value
        End Operator

        Public Shared Operator -(ByVal A As Range, ByVal B As Object) As Object
            Return A.Value - B
        End Operator

        Public Shared Operator -(ByVal A As Object, ByVal B As Range) As Object
            Return A - B.Value
        End Operator

        Public Shared Operator *(ByVal A As Range, ByVal B As Range) As Object
            Return A.Value * B.Value
        End Operator

        Public Shared Operator *(ByVal A As Range, ByVal B As Object) As Object
            Return A.Value * B
        End Operator

        Public Shared Operator *(ByVal A As Object, ByVal B As Range) As Object
            Return A * B.Value
        End Operator

        Private ReadOnly Property Conv As IConvertible
            Get
                ' An empty cell converts as an empty string, so converting it to a number throws,
                ' where an empty Excel cell, whose value is Nothing, gives 0.
                Return If(TryCast(Value, IConvertible), "")
            End Get
        End Property

        Public Function GetTypeCode() As TypeCode Implements IConvertible.GetTypeCode
            Return Conv.GetTypeCode()
        End Function

        Public Function ToBoolean(ByVal provider As IFormatProvider) As Boolean Implements IConvertible.ToBoolean
            Return Conv.ToBoolean(provider)
        End Function

        Public Function ToByte(ByVal provider As IFormatProvider) As Byte Implements IConvertible.ToByte
            Return Conv.ToByte(provider)
        End Function

        Public Function ToChar(ByVal provider As IFormatProvider) As Char Implements IConvertible.ToChar
            Return Conv.ToChar(provider)
        End Function

        Public Function ToDateTime(ByVal provider As IFormatProvider) As Date Implements IConvertible.ToDateTime
            Return Conv.ToDateTime(provider)
        End Function

        Public Function ToDecimal(ByVal provider As IFormatProvider) As Decimal Implements IConvertible.ToDecimal
            Return Conv.ToDecimal(provider)
        End Function

        Public Function ToDouble(ByVal provider As IFormatProvider) As Double Implements IConvertible.ToDouble
            Return Conv.ToDouble(provider)
        End Function

        Public Function ToInt16(ByVal provider As IFormatProvider) As Short Implements IConvertible.ToInt16
            Return Conv.ToInt16(provider)
        End Function

        Public Function ToInt32(ByVal provider As IFormatProvider) As Integer Implements IConvertible.ToInt32
            Return Conv.ToInt32(provider)
        End Function

        Public Function ToInt64(ByVal provider As IFormatProvider) As Long Implements IConvertible.ToInt64
            Return Conv.ToInt64(provider)
        End Function

        Public Function ToSByte(ByVal provider As IFormatProvider) As SByte Implements IConvertible.ToSByte
            Return Conv.ToSByte(provider)
        End Function

        Public Function ToSingle(ByVal provider As IFormatProvider) As Single Implements IConvertible.ToSingle
            Return Conv.ToSingle(provider)
        End Function

        Public Overloads Function ToString(ByVal provider As IFormatProvider) As String Implements IConvertible.ToString
            Return Conv.ToString(provider)
        End Function

        Public Function ToType(ByVal conversionType As Type, ByVal provider As IFormatProvider) As Object Implements IConvertible.ToType
            Return Conv.ToType(conversionType, provider)
        End Function

        Public Function ToUInt16(ByVal provider As IFormatProvider) As UShort Implements IConvertible.ToUInt16
            Return Conv.ToUInt16(provider)
        End Function

        Public Function ToUInt32(ByVal provider As IFormatProvider) As UInteger Implements IConvertible.ToUInt32
            Return Conv.ToUInt32(provider)
        End Function

        Public Function ToUInt64(ByVal provider As IFormatProvider) As ULong Implements IConvertible.ToUInt64
            Return Conv.ToUInt64(provider)
        End Function
    End Class

    Public Class Font
        Public Property Name As Object
        Public Property Size As Object
        Public Property Bold As Object
        Public Property Italic As Object
        Public Property Underline As Object
        Public Property ColorIndex As Object
    End Class

    ' Declared by the program's upgrade module, which nothing uses.
    Public Interface [Global]
    End Interface

    Public Class GlobalClass
        Implements [Global]
    End Class

End Namespace
