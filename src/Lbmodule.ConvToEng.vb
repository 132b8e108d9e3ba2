' Helper routines for a Windows Forms program. One refreshes a three-level menu's enabled and
' checked state. One edits a per-user Internet Explorer browser-emulation registry value through
' WMI. One loads filtered rows from an ADO table into 100-slot arrays. One counts leap days
' between two dates, and one transliterates Greek capitals to Latin letters.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports ADODB

Partial Module Lbmodule

    ''' <summary>
    ''' Walks the top menu's dropdown items and two further levels below them, so items nested more
    ''' than three levels deep are not touched. Every visited item is enabled.
    ''' </summary>
    Private Sub FixCtrls(ByVal MnuItem As ToolStripMenuItem)
        Dim II As Byte, JJ As Byte, KK As Byte
        Dim MnuItem1 As ToolStripMenuItem, MnuItem2 As ToolStripMenuItem, MnuItem3 As ToolStripMenuItem

        For II = 0 To MnuItem.DropDownItems.Count - 1
            MnuItem1 = MnuItem.DropDownItems(II)
            MnuItem1.Enabled = True
            ' Items whose names end in one of these three-digit codes keep their image and checked
            ' state. Every other item has its image cleared and is checked only when Param.MnuJobs
            ' returns 1 for Suser and that code.
            Select Case Right(MnuItem1.Name, 3)
                Case "213", "214", "216", "225", "226", "227", "230", "238", "239", "240", "448", "314", "400", "401", "404", "407", "606", "610"
                Case Else
                    MnuItem1.Image = Nothing
                    MnuItem1.Checked = Param.MnuJobs(Suser, Right(MnuItem1.Name, 3)) = 1
            End Select

            ' A nonzero Count converts to True, so the inner loop runs only for items that have
            ' children.
            If MnuItem1.DropDownItems.Count Then
                For JJ = 0 To MnuItem1.DropDownItems.Count - 1
                    MnuItem2 = MnuItem1.DropDownItems(JJ)
                    MnuItem2.Enabled = True
                    Select Case Right(MnuItem2.Name, 3)
                        Case "213", "214", "216", "225", "226", "227", "230", "238", "239", "240", "448", "314", "400", "401", "404", "407", "606", "610"
                        Case Else
                            MnuItem2.Image = Nothing
                            MnuItem2.Checked = Param.MnuJobs(Suser, Right(MnuItem2.Name, 3)) = 1
                    End Select

                    If MnuItem2.DropDownItems.Count Then
                        For KK = 0 To MnuItem2.DropDownItems.Count - 1
                            MnuItem3 = MnuItem2.DropDownItems(KK)
                            MnuItem3.Enabled = True
                            Select Case Right(MnuItem3.Name, 3)
                                Case "213", "214", "216", "225", "226", "227", "230", "238", "239", "240", "448", "314", "400", "401", "404", "407", "606", "610"
                                Case Else
                                    MnuItem3.Image = Nothing
                                    MnuItem3.Checked = Param.MnuJobs(Suser, Right(MnuItem3.Name, 3)) = 1
                            End Select
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the binary UserFilter value under HKEY_CURRENT_USER (&amp;H80000001) through the
    ''' StdRegProv WMI class. It flips one byte from "g" to "d" when RemoveComp is True, or from "d"
    ''' to "g" when it is False, and writes the array back.
    ''' </summary>
    Public Sub SetIntComp(ByVal RemoveComp As Boolean)
        Dim VB_Tmp As String = "."
        Dim email As String, KB As Short
        Dim EmailVals, wmi As Object
        wmi = GetObject("winmgmts:{impersonationLevel=impersonate}!\\" & VB_Tmp & "\root\default:StdRegProv")
        email = "Software\Microsoft\Internet Explorer\BrowserEmulation\ClearableListData"
        wmi.GetBinaryValue(&H80000001, email, "UserFilter", EmailVals)
        If Not IsDBNull(EmailVals) Then
            ' Stopping four bytes before the end keeps the KB + 2 and KB + 4 look-ahead reads
            ' inside the array.
            For KB = 0 To UBound(EmailVals) - 4
                If (Chr(EmailVals(KB)) = "g" And RemoveComp) Or (Chr(EmailVals(KB)) = "d" And Not RemoveComp) Then
                    ' The match needs "s" two bytes on and "i" four bytes on, so single-byte gaps
                    ' between the letters are skipped.
                    If Chr(EmailVals(KB + 2)) = "s" And Chr(EmailVals(KB + 4)) = "i" Then
                        If RemoveComp Then
                            ' 100 and 103 are the ASCII codes of "d" and "g". Only the first match
                            ' is changed, because the loop exits right after the write.
                            EmailVals(KB) = 100
                        Else
                            EmailVals(KB) = 103
                        End If
                        wmi.SetBinaryValue(&H80000001, email, "UserFilter", EmailVals)
                        Exit For
                    End If
                End If
            Next
        End If

        wmi = Nothing
    End Sub

    ''' <summary>
    ''' Every array passed in must have at least 100 slots (indexes 0 to 99). All four output arrays
    ''' are cleared first, but only Tcod and Tpers are filled from the query. Tnum and Tsum stay
    ''' zero.
    ''' </summary>
    Public Sub GetTameia(ByRef Tcod() As String, ByRef Tpers() As String, ByRef Tnum() As Byte, ByRef Tsum() As Integer, ByVal EidTam As String, ByRef T() As String)
        Dim Rs As Recordset, [aS] As String

        Rs = New ADODB.Recordset
        For I = 0 To 99
            Tcod(I) = "" : Tpers(I) = "" : Tsum(I) = 0 : Tnum(I) = 0
        Next
        ' Doubling single quotes keeps the filter values inside their SQL string literals. T(0)
        ' and T(1) give the inclusive Tcode range.
        [aS] = "Select Tcode,Tper,TtamEpik From Tam Where Ttameio='" & Replace(EidTam, "'", "''") & "'"
        [aS] = [aS] & " And Tcode>='" & Replace(T(0), "'", "''") & "' And Tcode<='" & Replace(T(1), "'", "''") & "'"
        ' A pattern of exactly four asterisks means no Like filter. Any other T(2) value is added
        ' as a Like pattern.
        If T(2) <> New String("*", 4) Then [aS] = [aS] & " And Tcode Like '" & Replace(T(2), "'", "''") & "'"
        [aS] = [aS] & " Order By Tper"
        ' A static, read-only cursor makes RecordCount usable.
        Rs.Open([aS], MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            I = 0
            ' Rows are copied in Tper order until the recordset ends or 100 rows are stored, so
            ' extra rows are dropped.
            Do
                Tcod(I) = Rs.Fields(0).Value
                Tpers(I) = Rs.Fields(1).Value
                I += 1
                Rs.MoveNext()
            Loop Until Rs.EOF Or I > 99
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Counts the 29 February dates from Adate through Edate, taking every year divisible by 4 as a
    ''' leap year.
    ''' </summary>
    Public Function CntDisek(ByVal Adate As Date, ByVal Edate As Date) As Byte
        Dim Ayear As Integer, Eyear As Integer, I As Integer
        Dim abyte As Byte

        abyte = 0
        Ayear = Year(Adate)
        Eyear = Year(Edate)
        ' For example, Adate 2023-05-01 and Edate 2024-03-10: 2023 is skipped, and 2024 is the end
        ' year with month 3, so the result is 1.
        For I = Ayear To Eyear
            If (I Mod 4) = 0 Then
                ' The start year counts only if Adate falls in January or February. When both
                ' dates share a year, only this test runs.
                If I = Year(Adate) Then
                    If Month(Adate) <= 2 Then abyte += 1
                Else
                    If I = Year(Edate) Then
                        ' A middle year always counts. The end year counts only if Edate is on or
                        ' after 29 February.
                        If ((Month(Edate) >= 3)) Or (Month(Edate) = 2 And DateAndTime.Day(Edate) = 29) Then abyte += 1
                    Else
                        abyte += 1
                    End If
                End If
            End If
        Next

        CntDisek = abyte
    End Function

    ''' <summary>
    ''' Upper-cases the text, then replaces each Greek capital with one Latin letter in place, so
    ''' the length never changes. Characters not listed, such as accented capitals, are left as they
    ''' are.
    ''' </summary>
    Public Function ConvToEng(ByVal S As String) As String
        Dim Str1 As String, I As Byte

        S = UCase(S)
        For I = 1 To Len(S)
            Str1 = Mid(S, I, 1)
            Select Case Str1
                Case "Α"
                    Mid(S, I, 1) = "A"
                Case "Β"
                    Mid(S, I, 1) = "B"
                Case "Γ"
                    Mid(S, I, 1) = "G"
                Case "Δ"
                    Mid(S, I, 1) = "D"
                Case "Ε"
                    Mid(S, I, 1) = "E"
                Case "Ζ"
                    Mid(S, I, 1) = "Z"
                Case "Η"
                    Mid(S, I, 1) = "H"
                Case "Θ"
                    ' Some letters map by keyboard position rather than by sound: Θ to U, Ξ to J,
                    ' Ψ to C and Ω to V.
                    Mid(S, I, 1) = "U"
                Case "Ι"
                    Mid(S, I, 1) = "I"
                Case "Κ"
                    Mid(S, I, 1) = "K"
                Case "Λ"
                    Mid(S, I, 1) = "L"
                Case "Μ"
                    Mid(S, I, 1) = "M"
                Case "Ν"
                    Mid(S, I, 1) = "N"
                Case "Ξ"
                    Mid(S, I, 1) = "J"
                Case "Ο"
                    Mid(S, I, 1) = "O"
                Case "Π"
                    Mid(S, I, 1) = "P"
                Case "Ρ"
                    Mid(S, I, 1) = "R"
                Case "Σ"
                    Mid(S, I, 1) = "S"
                Case "Τ"
                    Mid(S, I, 1) = "T"
                Case "Υ"
                    Mid(S, I, 1) = "Y"
                Case "Φ"
                    Mid(S, I, 1) = "F"
                Case "Χ"
                    Mid(S, I, 1) = "X"
                Case "Ψ"
                    Mid(S, I, 1) = "C"
                Case "Ω"
                    Mid(S, I, 1) = "V"
            End Select
        Next

        ConvToEng = S
    End Function

End Module
