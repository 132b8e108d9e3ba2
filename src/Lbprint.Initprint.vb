' Builds a paged print preview inside a form. InitTitles clears the line buffers and title layout,
' and FixTitles stores each title row with its optional column attributes. Initprint then records
' the print settings, splits "|"-marked title rows into field starts and lengths, sizes the form,
' builds fonts and resets the page-to-row map. Each PictPages call draws one page of buffered
' lines, records in PlstNo which buffer index each row came from, and advances PrtIndex so the
' next call continues from there. The expected order is InitTitles, FixTitles, Initprint, then
' PictPages, with all state kept in class-level fields.
Option Strict Off
Option Explicit On
Imports System.Drawing.Font
Imports System.Timers
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Drawing.Imaging

Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    Public Sub InitTitles(ByVal Frm As String, ByVal Desc As String)
        Dim N As Integer

        WinTitles.Initialize()
        PrtCount = 0
        For N = 0 To MaxPrtLines
            PrtLines(N) = ""
            PrtKeys(N) = ""
        Next
        ' Frm and Desc are read as ten fixed 10-character slots; slot 2, for example, takes
        ' characters 21 to 30, trimmed.
        For N = 0 To 9
            PrtFrm(N) = Trim(Mid(Frm, N * 10 + 1, 10))
            PrtDesc(N) = Trim(Mid(Desc, N * 10 + 1, 10))
        Next
        For I = 0 To 30
            WinTitles.VerLin(I) = 0
        Next
        For I = 0 To 9
            WinTitles.Tit(I) = ""
            WinTitles.Ekt(I) = False
            For J = 0 To 29
                WinTitles.Attr(I, J) = 0
                ' Only field 0 starts at position 1, because Initprint derives every later start
                ' from the previous "|" position.
                If J = 0 Then
                    WinTitles.FldStart(I, J) = 1
                Else
                    WinTitles.FldStart(I, J) = 0
                End If
                WinTitles.FldLen(I, J) = 0
            Next
        Next
        Duplex = 1
    End Sub

    Public Sub FixTitles(ByVal Tit As String, ByVal No As Byte, ByVal Ekt As Boolean, ByVal ParamArray Attr() As Object)
        Dim K As Integer
        Dim o As Object
        WinTitles.Tit(No) = Tit
        WinTitles.Ekt(No) = Ekt
        ' Attributes are stored only for rows marked Ekt, from column 0 in argument order, using
        ' the class-level counter I; with Option Strict Off each argument is converted implicitly
        ' to Integer.
        If Ekt Then
            I = 0
            For Each o In Attr
                K = o
                WinTitles.Attr(No, I) = K
                I = I + 1
            Next o
        End If
    End Sub

    ' Callers that set a plain title line omit No and Ekt (VB allows no Optional beside a ParamArray).
    Public Sub FixTitles(ByVal Tit As String, Optional ByVal No As Byte = 0, Optional ByVal Ekt As Boolean = False)
        ' Passing an empty array writes no attributes even when Ekt is True.
        FixTitles(Tit, No, Ekt, New Object() {})
    End Sub

    Private Sub CreateFonts()
        ' With no fixed size, the size comes from the preview width and line length. For example,
        ' width 1000 and Prtlen 100 give Int(954*15/130)=110, then Int(1100/100)=11, then 11/1.5,
        ' about 7.33 points.
        If PrtFontSize = 0 Then
            PictFont(0) = New Font(Pict.Font.Name, (Int(10 * Int((Pict.Width - 46) * 15 / 130) / Prtlen) / 1.5), FontStyle.Regular, Pict.Font.Unit)
            PictFont(1) = New Font(Pict.Font.Name, (Int(10 * Int((Pict.Width - 46) * 15 / 130) / Prtlen) / 1.5), FontStyle.Bold, Pict.Font.Unit)
            PictFont(2) = New Font(Pict.Font.Name, (Int(10 * Int((Pict.Width - 46) * 15 / 130) / Prtlen) / 1.5), FontStyle.Italic, Pict.Font.Unit)
            PictFont(3) = New Font(Pict.Font.Name, (Int(10 * Int((Pict.Width - 46) * 15 / 130) / Prtlen) / 1.5), FontStyle.Underline, Pict.Font.Unit)
        Else
            PictFont(0) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Regular, Pict.Font.Unit)
            PictFont(1) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Bold, Pict.Font.Unit)
            PictFont(2) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Italic, Pict.Font.Unit)
            PictFont(3) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Underline, Pict.Font.Unit)
        End If
        ' The size is capped at 10 points, and the oversized fonts are disposed before being
        ' replaced; indexes 0 to 3 are regular, bold, italic and underline.
        If PictFont(0).SizeInPoints > 10 Then
            DeleteFonts()
            PictFont(0) = New Font(Pict.Font.Name, 10, FontStyle.Regular, Pict.Font.Unit)
            PictFont(1) = New Font(Pict.Font.Name, 10, FontStyle.Bold, Pict.Font.Unit)
            PictFont(2) = New Font(Pict.Font.Name, 10, FontStyle.Italic, Pict.Font.Unit)
            PictFont(3) = New Font(Pict.Font.Name, 10, FontStyle.Underline, Pict.Font.Unit)
        End If
        PictChrWid = PictFont(0).SizeInPoints * 130 / 100
        ' With a fixed page line count, the usable height (74 pixels of margin removed) is divided
        ' evenly; height 1100 with 40 lines gives Int(1026/40)=25.
        If PrtPageLines <> 0 Then
            PictChrHei = Int((Pict.Height - 74) / PrtPageLines)
        Else
            PictChrHei = PictFont(0).Height + 5
        End If
    End Sub

    Private Sub DeleteFonts()
        If PictFont(0) IsNot Nothing Then PictFont(0).Dispose()
        If PictFont(1) IsNot Nothing Then PictFont(1).Dispose()
        If PictFont(2) IsNot Nothing Then PictFont(2).Dispose()
        If PictFont(3) IsNot Nothing Then PictFont(3).Dispose()
    End Sub

    Private Sub Lbprint_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        DeleteFonts()
    End Sub

    Public Sub Initprint(ByVal Plen As Short, ByRef Ptit As Short, Optional ByRef PfontSize As Single = 0, Optional ByRef PpageLines As Short = 0, Optional ByRef Pdate As Boolean = True, Optional ByRef Ppage As Boolean = True, Optional ByRef Pboxes As Boolean = False, Optional ByVal Pcode As String = "", Optional ByRef Pepon As String = "", Optional ByRef Picon As String = "")
        ' Any error shows message 10, clears the icon and resumes at the next statement, so a
        ' missing icon file leaves no icon while setup continues.
        On Error GoTo L0
        Prtlen = Plen
        ' Boxes widen Prtlen by two columns, while FlLen keeps the unadjusted Plen.
        If Pboxes Then Prtlen = Prtlen + 2
        PrtTit = Ptit
        PrtDate = Pdate
        PrtPage = Ppage
        PrtBoxes = Pboxes
        PrtCode = Pcode
        PrtEpon = Pepon
        PrtIcon = Picon
        PictPageNo = 0
        PrtFontSize = PfontSize
        PrtPageLines = PpageLines
        FlLen = Plen
        ZoomNo = 0
        If PrtIcon <> "" Then
            PrtIcon = My.Application.Info.DirectoryPath + "/" + PrtIcon
            Ipict.Image = Image.FromFile(PrtIcon)
        End If
        ' Each "|" found becomes a vertical line position, ends the current field and is blanked
        ' so that the next InStr finds the following one. For "ab|cde|f": field 0 has length 2 and
        ' field 1 starts at 4, field 1 has length 3 and field 2 starts at 8, and VerLin(2) goes
        ' from 7 to 8. The last field's length stays 0.
        For I = 0 To PrtTit - 1
            If WinTitles.Ekt(I) Then
                For J = 1 To 30
                    Dim Pos As Byte
                    Pos = InStr(1, WinTitles.Tit(I), "|")
                    If Pos = 0 Then
                        WinTitles.VerLin(J - 1) = WinTitles.VerLin(J - 1) + 1
                        Exit For
                    End If
                    WinTitles.VerLin(J) = Pos
                    WinTitles.FldLen(I, J - 1) = Pos - WinTitles.FldStart(I, J - 1)
                    If J < 30 Then WinTitles.FldStart(I, J) = Pos + 1
                    Mid(WinTitles.Tit(I), Pos, 1) = " "
                Next J
            End If
        Next
        ' CreateFonts reads Pict.Width and Pict.Height, so it runs after FixForm has sized the
        ' form and loaded the page image.
        FixForm()
        CreateFonts()
        PrtIndex = 0
        ' Every slot of the row map is reset to -1, matching PictPages' limits of 9999 pages and
        ' 99 rows.
        For I = 0 To 9999
            For J = 0 To 99
                PlstNo(I, J) = -1
            Next J
        Next I
        Me.Text = Trim(WinTitles.Tit(0))
        ' Small fonts select zoom level 1 (over 4 and up to 6 points) or 2 (4 or less), saving the
        ' current row height in OldHei first.
        If PictFont(0).SizeInPoints > 4 And PictFont(0).SizeInPoints <= 6 Then
            ZoomNo = 1
            OldHei = PictChrHei
            FixZoom(False)
        End If
        If PictFont(0).SizeInPoints <= 4 Then
            ZoomNo = 2
            OldHei = PictChrHei
            FixZoom(False)
        End If
        On Error GoTo 0
        Exit Sub
L0:
        ErrMess(10, "", "", 0)
        PrtIcon = ""
        Resume Next
    End Sub

    Public Sub PictPages()
        ' With nothing buffered, the preview closes instead of drawing.
        If PrtCount = 0 Then GoTo L4
        If PictPageNo = 9999 Then
            ErrMess(9, "", "", 0)
            Exit Sub
        End If
        Dim A As Byte
        Dim SS As String
        Dim bg As Graphics

        ' The page image is cleared to white before titles and rows are drawn.
        bg = Graphics.FromImage(Pict.Image)
        bg.Clear(Color.White)
        bg.Dispose()
        PictLin = 0
        PictTitles(True)
        FirstLine = True
L1:
        PictLin = PictLin + 1
        ' Past 99 rows the page stops without drawing boxes.
        If PictLin > 99 Then
            PictLin = 0
            Pict.Refresh()
            Pict.Focus()
            Exit Sub
        End If
        ' Page numbers are 1-based here, so row r of page p is stored at (p-1, r-1).
        PlstNo(PictPageNo - 1, PictLin - 1) = PrtIndex
        PictOneLine(PrtIndex, False)
        ' The fourth character from the end of each buffered line is a control marker; for "*",
        ' the two characters before the last hold a row count.
        SS = Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 3, 1)
        Select Case SS
            Case "#"
                If PrtIndex <= PrtCount - 1 Then PrtIndex = PrtIndex + 1
                GoTo L5
            Case "@"
                ' "@" redraws the titles unless drawing is still at the title height.
                If CurrentY <> PictTitHei Then PictTitles(False)
            Case "*"
                ' "*" keeps a block together. With A=5, rows of 20, CurrentY 900 and height 1000:
                ' 926 < 1000, so the page ends before the block.
                A = Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 2, 2))
                If Pict.Height - 74 < (CurrentY + (A * PictChrHei)) Then
                    If PrtIndex < PrtCount - 1 Then PrtIndex = PrtIndex + 1
                    GoTo L5
                End If
            Case "^"
                ' A non-empty "^" line reserves an extra row, marked -1 in the map.
                If Trim(Strings.Left(PrtLines(PrtIndex), Prtlen)) <> "" Then
                    PictLin = PictLin + 1
                    PlstNo(PictPageNo - 1, PictLin - 1) = -1
                End If
        End Select
        ' The page ends when the next row would cross the 37-pixel bottom margin or the last
        ' buffered line has been drawn.
        If Pict.Height - 37 <= CurrentY + PictChrHei Or PrtIndex = PrtCount - 1 Then
            PrtIndex = PrtIndex + 1
            GoTo L5
        End If
        PrtIndex = PrtIndex + 1
        GoTo L1
L5:
        ' Boxes are drawn over the finished page, after all rows.
        If PrtBoxes Then PictAllLines()
        Pict.Refresh()
        Pict.Focus()
        Exit Sub
L4:
        Me.Close()
    End Sub

    Private Sub FixForm()
        ' Lines up to 132 columns use a portrait page image and longer lines a landscape one. The
        ' form aims at the page size plus scrollbars, toolbar and 16 pixels, but shrinks to the
        ' main client area less twice its offset.
        If Prtlen <= 132 Then
            If MainClWid > 762.3333333333334 + Vert.Width + 2 * Me.Left + 16 Then
                Me.Width = CInt(762.3333333333334 + Vert.Width + 16)
            Else
                Me.Width = MainClWid - 2 * Me.Left
            End If
            If MainClHei > 1090 + Oriz.Height + Tools.Height + 2 * Me.Top + 16 Then
                Me.Height = CInt(1090 + Oriz.Height + Tools.Height + 16)
            Else
                Me.Height = MainClHei - 2 * Me.Top
            End If
            Pict.Load(My.Application.Info.DirectoryPath & "/Images/A4Pnew.Jpg")
        Else
            If MainClWid > 1090 + Vert.Width + 2 * Me.Left + 16 Then
                Me.Width = CInt(1090 + Vert.Width + 16)
            Else
                Me.Width = MainClWid - 2 * Me.Left
            End If
            If MainClHei > 762.3333333333334 + Oriz.Height + Tools.Height + 2 * Me.Top + 16 Then
                Me.Height = CInt(762.3333333333334 + Oriz.Height + Tools.Height + 16)
            Else
                Me.Height = MainClHei - Me.Top * 2
            End If
            Pict.Load(My.Application.Info.DirectoryPath & "/Images/A4Lnew.Jpg")
        End If
        ' The form is finally kept at least 20 pixels smaller than the main client area in each
        ' direction.
        If Me.Width >= MainClWid Then
            Me.Width = MainClWid - 20
        End If
        If Me.Height >= MainClHei Then
            Me.Height = MainClHei - 20
        End If
        FixColors(Me)
        Pict.Focus()
    End Sub

End Class
