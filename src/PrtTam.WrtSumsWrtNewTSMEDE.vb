' Writes fixed-width summary records to the text file opened as file number 1, using an ADODB
' recordset and running totals kept by the caller. PutCommon_WrtNewTSMEDE builds the leading part
' of a record in the shared field Lin from the current row. WrtSums_WrtNewTSMEDE steps back to the
' group's last row, calls it, appends the formatted totals, writes a 330-character line and zeroes
' the totals. Transfer_WrtNewTSMEDE closes file 1 and reports message 43.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form
#Region "WrtNewTSMEDE"
    ''' <summary>
    ''' Reads fields 2 to 4 by position, plus the fifth, fourth, third and second fields from the
    ''' end, so the query's column order must match. Each text value is left-aligned and padded with
    ''' spaces to a fixed width.
    ''' </summary>
    Private Sub PutCommon_WrtNewTSMEDE(ByRef RstRslt As ADODB.Recordset, ByRef ArMhtrCom As String)
        Lin = RstRslt.Fields(2).Value

        ' Codes 0, 6 and 8 turn field 3 into a two-digit code, and codes 1 to 3 use a fixed value.
        ' Any other code adds nothing, which shifts every later column.
        If RstRslt.Fields(4).Value = 0 Or RstRslt.Fields(4).Value = 6 Or RstRslt.Fields(4).Value = 8 Then
            Select Case RstRslt.Fields(3).Value
                Case 1, 2, 3, 4
                    Lin = Lin & "0" & RstRslt.Fields(3).Value
                Case 5, 6, 7
                    ' + binds tighter than &, so 7 becomes "0" & 8, giving "08", and 9 in the next
                    ' case gives "11".
                    Lin = Lin & "0" & RstRslt.Fields(3).Value + 1
                Case 8, 9
                    Lin = Lin & RstRslt.Fields(3).Value + 2
                Case 10, 11, 12
                    Lin = Lin & RstRslt.Fields(3).Value + 2
            End Select
        Else
            Select Case RstRslt.Fields(4).Value
                Case 1
                    Lin = Lin & "05"
                Case 2
                    Lin = Lin & "15"
                Case 3
                    Lin = Lin & "09"
            End Select
        End If

        Lin = Lin & "200" & ArMhtrCom

        ' Values must fit their widths of 40, 6 and 15 characters, because only the 25-character
        ' field is cut first with Mid.
        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 5).Value _
                    & New String(" ", 40 - Len(RstRslt.Fields(RstRslt.Fields.Count - 5).Value))

        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25) _
                    & New String(" ", 25 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 25)))

        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 2).Value _
                    & New String(" ", 6 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value))

        Lin = Lin & RstRslt.Fields(RstRslt.Fields.Count - 3).Value _
                    & New String(" ", 15 - Len(RstRslt.Fields(RstRslt.Fields.Count - 3).Value))
    End Sub
    Private Sub WrtSums_WrtNewTSMEDE(ByRef Lapods As Integer, ByRef Seisf(,) As Integer, ByRef Sapods As Integer, ByRef RstRslt As ADODB.Recordset, ByRef K As Byte, ByRef ArMhtrCom As String)
        ' The caller has already moved past the group, so the cursor goes back one row, or to the
        ' last row at end of file, to read the group's identifying fields.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        PutCommon_WrtNewTSMEDE(RstRslt, ArMhtrCom)
        ' Both positions lie inside the prefix built above, so they replace characters rather than
        ' extend the line.
        Mid(Lin, 7, 1) = "1"
        Mid(Lin, 9, 1) = " "
        Lin = Lin & New String(" ", 56)
        ' Amounts are held in hundredths: 12345 formats as "123.45" and is zero-filled to
        ' "0000123.45" for this 10-wide column, while the 9-wide columns below would give
        ' "000123.45".
        Wstr = Format((Sapods / 100), "######0.00")
        If Len(Wstr) < 10 Then
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(0, 0) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(0, 1) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(2, 0) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(1, 0) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(1, 1) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(3, 0) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(4, 0) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(4, 1) / 100), "#####0.00")
        If Len(Wstr) < 9 Then
            Wstr = New String("0", 9 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        ' Column 2 values use an 8-character width. Seisf(2,1) and Seisf(3,1) are never written on
        ' their own but still count in the grand total below.
        Wstr = Format((Seisf(0, 2) / 100), "#####0.00")
        If Len(Wstr) < 8 Then
            Wstr = New String("0", 8 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(2, 2) / 100), "#####0.00")
        If Len(Wstr) < 8 Then
            Wstr = New String("0", 8 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(1, 2) / 100), "#####0.00")
        If Len(Wstr) < 8 Then
            Wstr = New String("0", 8 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(3, 2) / 100), "#####0.00")
        If Len(Wstr) < 8 Then
            Wstr = New String("0", 8 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Wstr = Format((Seisf(4, 2) / 100), "#####0.00")
        If Len(Wstr) < 8 Then
            Wstr = New String("0", 8 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        ' Lapods is returned to the caller as the sum of all fifteen cells, rows 0 to 4 and
        ' columns 0 to 2, and Sapods is not part of it.
        Lapods = 0
        K = 0
        Do
            Lapods = Lapods + Seisf(K, 0) + Seisf(K, 1) + Seisf(K, 2)
            K = K + 1
        Loop While K <= 4
        Wstr = Format((Lapods / 100), "######0.00")
        If Len(Wstr) < 10 Then
            Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        End If
        Lin = Lin & Wstr
        Lin = Lin & Format(Sdate, "yyyyMMdd") _
                  & New String(" ", 18)
        Lin = Lin & Trim(VB6.GetItemString(Plhr, Plhr.SelectedIndex))
        ' Pads the line to exactly 330 characters before writing it to file 1, which must already
        ' be open.
        Lin = Lin & New String(" ", 330 - Len(Lin))
        PrintLine(1, Lin)

        ' All three columns are cleared for the next employer.
        Sapods = 0
        I = 0
        Do
            Seisf(I, 0) = 0
            Seisf(I, 1) = 0
            Seisf(I, 2) = 0
            I = I + 1
        Loop While I <= 4
        ' Returns the cursor to where it was on entry: the next group's row, or end of file again.
        RstRslt.MoveNext()
    End Sub
    ''' <summary>
    ''' Closing file 1 before clearing ComFnd means the caller sees the ByRef flag drop only after
    ''' output has ended.
    ''' </summary>
    Private Sub Transfer_WrtNewTSMEDE(ByRef ComFnd As Boolean)
        FileClose(1)
        Call ErrMess(43, "", "", 0)
        ComFnd = False
    End Sub
#End Region
End Class
