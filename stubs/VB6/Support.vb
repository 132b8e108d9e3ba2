' Stand-in for the support functions, FixedLengthString and constants of Microsoft.VisualBasic.Compatibility.VB6:
' twips/pixels from the screen's resolution, font changes, combo box item text, and VB6 Format for numbers and dates.

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ' A Module, so its members answer both as VB6.X (VB6 = the namespace) and as Support.X.
    Public Module Support

        Private DpiX As Single
        Private DpiY As Single

        ' The screen's dots per inch; 96 where no display can be asked.
        Private Sub LoadDpi()
            If DpiX > 0 Then Return
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    DpiX = g.DpiX
                    DpiY = g.DpiY
                End Using
            Catch
            End Try
            If DpiX <= 0 OrElse DpiY <= 0 Then DpiX = 96 : DpiY = 96
        End Sub

        Public Function TwipsPerPixelY() As Single
            LoadDpi()
            Return 1440.0F / DpiY
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            LoadDpi()
            Return X * DpiX / 1440.0
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            LoadDpi()
            Return Y * DpiY / 1440.0
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            LoadDpi()
            Return X * 1440.0 / DpiX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            LoadDpi()
            Return Y * 1440.0 / DpiY
        End Function

        ' The font changes keep the rest of the font (family, style, character set) as it was.
        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, GraphicsUnit.Point, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Return ChangeStyle(CurrentFont, FontStyle.Bold, Bold)
        End Function

        Public Function FontChangeItalic(ByVal CurrentFont As Font, ByVal Italic As Boolean) As Font
            Return ChangeStyle(CurrentFont, FontStyle.Italic, Italic)
        End Function

        Public Function FontChangeUnderline(ByVal CurrentFont As Font, ByVal Underline As Boolean) As Font
            Return ChangeStyle(CurrentFont, FontStyle.Underline, Underline)
        End Function

        Private Function ChangeStyle(ByVal CurrentFont As Font, ByVal Part As FontStyle, ByVal IsOn As Boolean) As Font
            Dim Style As FontStyle = If(IsOn, CurrentFont.Style Or Part, CurrentFont.Style And Not Part)
            Return New Font(CurrentFont.FontFamily, CurrentFont.Size, Style, CurrentFont.Unit, CurrentFont.GdiCharSet, CurrentFont.GdiVerticalFont)
        End Function

        Public Function GetItemString(ByVal LB As ComboBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

        Public Sub SetItemString(ByVal LB As ComboBox, ByVal Index As Integer, ByVal Item As String)
            LB.Items(Index) = Item
        End Sub

        ' VB6 Format for the code's styles: numbers with digit placeholders ("###,##0.00", "####"), in the current
        ' culture's separators, rounded half away from zero; dates with d, m, y and "/" ("dd/MM/yyyy", "yyyyMMdd").
        ' A Null or empty value gives "", a text that is no number comes back as it is.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Expression Is Nothing OrElse TypeOf Expression Is DBNull Then Return ""
            If TypeOf Expression Is Date Then Return FormatDate(CDate(Expression), Style)
            If TypeOf Expression Is String AndAlso Not Information.IsNumeric(Expression) Then Return CStr(Expression)
            If Style = "" Then Return CStr(Expression)
            Dim Num As Decimal
            Try
                ' A Double gives its 15 significant digits, a Single its 7, as VB6 shows them.
                Num = CDec(Expression)
            Catch ex As OverflowException
                Return CDbl(Expression).ToString(Style, CultureInfo.CurrentCulture)
            End Try
            Dim Point As Integer = Style.IndexOf("."c)
            Dim Decimals As Integer = 0
            If Point >= 0 Then
                For Each c As Char In Style.Substring(Point + 1)
                    If c = "0"c OrElse c = "#"c Then Decimals += 1
                Next
            End If
            Num = Math.Round(Num, Decimals, MidpointRounding.AwayFromZero)
            If Num = 0D Then Num = 0D ' no "-0,00"
            Return Num.ToString(Style, CultureInfo.CurrentCulture)
        End Function

        Private Function FormatDate(ByVal Value As Date, ByVal Style As String) As String
            If Style = "" Then Return CStr(Value)
            Dim NetStyle As New System.Text.StringBuilder
            For Each c As Char In Style
                Select Case c
                    Case "d"c, "D"c : NetStyle.Append("d"c)
                    Case "m"c, "M"c : NetStyle.Append("M"c)
                    Case "y"c, "Y"c : NetStyle.Append("y"c)
                    Case "/"c : NetStyle.Append("/"c)
                    Case Else : NetStyle.Append("\"c).Append(c)
                End Select
            Next
            Return Value.ToString(NetStyle.ToString(), CultureInfo.CurrentCulture)
        End Function

    End Module

    ' A string of a fixed number of characters: what is set is cut or padded with spaces to that length.
    Public Class FixedLengthString
        Private ReadOnly Length As Integer
        Private Text As String

        Public Sub New(ByVal MaxChars As Integer)
            Length = MaxChars
            Text = New String(ChrW(0), MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return Text
            End Get
            Set(ByVal NewValue As String)
                If NewValue Is Nothing Then NewValue = ""
                If NewValue.Length >= Length Then
                    Text = NewValue.Substring(0, Length)
                Else
                    Text = NewValue & New String(" "c, Length - NewValue.Length)
                End If
            End Set
        End Property
    End Class

    Public Enum MouseButtonConstants
        RightButton = 2
    End Enum

    Public Enum ShiftConstants
        ShiftMask = 1
    End Enum

End Namespace
