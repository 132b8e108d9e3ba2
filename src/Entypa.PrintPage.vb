' Draws pre-rendered page images for printing, XOR-encodes the first 1000 characters of the file
' named by FlExtName, and merges runs of matching RstRslt1 records into Kin. PrintPage runs once
' per printed page. It draws Pict(J+1) over the printable area and uses Lsel, the shared counter J
' or the RstRslt1 cursor to decide whether another page follows. CryptPdf builds a five-digit key
' from the current RstRslt1 record. SumOik moves RstRslt1 forward through one group of records and
' reads Oik and Epi rows through RstRslt2, using queries built by ParamCmd.
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per page, and J keeps its value between calls. Every branch draws the image into
    ''' a rectangle at the origin. When the page is landscape, width and height of the printable
    ''' area are swapped, because PrintableArea keeps the portrait measurements.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' Lsel picks how many pages follow. Some branches count pages with J, some follow the
        ' RstRslt1 cursor, and the rest print a single page.
        Select Case Lsel
            Case 10, 12 To 14, 20, 22 To 24
                ' J is advanced before drawing. Starting from J=0, the first call sets J to 1 and
                ' draws Pict(2), then sets HasMorePages to True. The second call sets J to 2,
                ' draws Pict(3) and ends the job.
                J = J + 1
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                If J < 2 Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Case 19, 44 'Prwtokollo apos.grammwn
                J = J + 1
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                ' With J starting at 0, this gives one page only: J becomes 1, so HasMorePages is
                ' False on the first call.
                If J < 1 Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Case 31, 42 '...Apodoxes stous symm.pano ston Ap.Fouo/Pro_
                J = J + 1
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                ' Same two-page rule as the first branch: pages stop once J reaches 2.
                If J < 2 Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Case 39, 40 '...Apodoxes stous symm.pano ston Ap.Epistol/Erg_
                J = J + 1
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                ' While J is below 4, a further page follows only if ApodSums(J) is true for the
                ' new J. For example, after the first page J=1, so ApodSums(1) decides whether
                ' Pict(3) is printed next.
                If J < 4 Then
                    If ApodSums(J) Then
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = False
                    End If
                End If
            ' J is not advanced here, so each page draws the same Pict(J+1). The page content
            ' changes through NextPage, which runs while the record cursor is not at EOF.
            Case 43
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                If RstRslt1.EOF Then
                    e.HasMorePages = False
                Else
                    ' NextPage is called before HasMorePages is set to True, so its work is done
                    ' before the next PrintPage call draws the picture again.
                    NextPage()
                    e.HasMorePages = True
                End If
            Case 143
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                If RstRslt1.EOF Then
                    e.HasMorePages = False
                Else
                    NextPage()
                    e.HasMorePages = True
                End If
            ' Single-page layouts: one image is drawn and the job ends.
            Case 6, 7, 36
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                e.HasMorePages = False
            Case 8
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                e.HasMorePages = False
            Case Else
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
                Else
                    e.Graphics.DrawImage(Pict(J + 1).Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
                End If
                e.HasMorePages = False
        End Select
    End Sub

    ''' <summary>
    ''' Rewrites the file named by FlExtName in place, through file number 1. That number must not
    ''' be open elsewhere while this runs.
    ''' </summary>
    Private Sub CryptPdf()

        '*** Kwdikopoihsh Arxeiou PDF ***
        Dim BufBase As New VB6.FixedLengthString(1000)
        Dim Ccod As String
        Ccod = ""

        '(1) Parodseftikos Arithmos + Password.
        For I = 2 To 6
            Dim L As Byte
            L = Val(Mid(RstRslt1.Fields(43).Value, I, 1)) + Val(Mid(RstRslt1.Fields(62).Value, I, 1))
            If L > 9 Then L = Int(L / 10) + (L Mod 10)
            Ccod = Ccod & L
        Next
        FileOpen(1, FlExtName, OpenMode.Binary, OpenAccess.ReadWrite)
        ' Reads the first 1000 characters from position 1 into the fixed-length buffer.
        FileGet(1, BufBase.Value, 1, False)

        '(2) Kwdikopoihse to periexomeno tou arxeiou me to Password poy tou
        '    antistoixei.
        For I = 1 To 1000 Step 5
            Mid(BufBase.Value, I, 1) = Chr(Asc(Mid(BufBase.Value, I, 1)) Xor Val(Mid(Ccod, 1, 1)))
            Mid(BufBase.Value, I + 1, 1) = Chr(Asc(Mid(BufBase.Value, I + 1, 1)) Xor Val(Mid(Ccod, 2, 1)))
            Mid(BufBase.Value, I + 2, 1) = Chr(Asc(Mid(BufBase.Value, I + 2, 1)) Xor Val(Mid(Ccod, 3, 1)))
            Mid(BufBase.Value, I + 3, 1) = Chr(Asc(Mid(BufBase.Value, I + 3, 1)) Xor Val(Mid(Ccod, 4, 1)))
            Mid(BufBase.Value, I + 4, 1) = Chr(Asc(Mid(BufBase.Value, I + 4, 1)) Xor Val(Mid(Ccod, 5, 1)))
        Next
        ' Writes the buffer back at position 1, so only the head of the file changes.
        FilePut(1, BufBase.Value, 1, False)
        FileClose(1)

    End Sub

    ''' <summary>
    ''' Merges consecutive RstRslt1 records into Kin when they share field 0, field 1, and the
    ''' fields at Count-7 and Count-3. The cursor must be on the first record of a group when this
    ''' is called.
    ''' </summary>
    Private Sub SumOik()
        Kin.Ccode = RstRslt1.Fields(0).Value
        Kin.Pcode = RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value
        Kin.Jcode = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value
        Kin.Ecode = RstRslt1.Fields(1).Value
        Kin.Ketos = RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value
        Kin.Kmonth = RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value
        Kin.Kapod = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value
        ' The first record of the group is loaded into Kin. The year and month (Ketos, Kmonth)
        ' come only from this record: later records are not compared on them.
        LoadOikKin(Kin, 0, False, True, False)
        Kin.Koikodom = 1

        RstRslt1.MoveNext()
        Do
            ' At EOF the cursor moves back to the last record. On a mismatch it steps back one
            ' record. Either way it stops on the group's last record, so a caller's MoveNext
            ' reaches the next group.
            If RstRslt1.EOF Then
                RstRslt1.MoveLast()
                Exit Do
            End If
            If ((Kin.Ccode <> RstRslt1.Fields(0).Value) Or
                (Kin.Pcode <> RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) Or
                (Kin.Ecode <> RstRslt1.Fields(1).Value) Or
                (Kin.Kapod <> RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value)) Then
                RstRslt1.MovePrevious()
                Exit Do
            End If

            ' Each record in the group adds the Oik rows for its own Jcode, taken from field
            ' Count-6 and turned into a string with & "". All other keys come from Kin, and CInt
            ' is applied because ParamCmd sends any non-string value as an integer.
            RstRslt2.Open(ParamCmd("Select * From Oik Where Ccode=? And Pcode=? And Jcode=? And Ecode=? And Oetos=? And Omonth=? And Oapod=?", Kin.Ccode, Kin.Pcode, RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value & "", Kin.Ecode, CInt(Kin.Ketos), CInt(Kin.Kmonth), CInt(Kin.Kapod)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt2.RecordCount > 0 Then
                AddOikKin(Kin, RstRslt2)
            End If
            RstRslt2.Close()
            RstRslt1.MoveNext()
        Loop

        If Not Lprokat Then
            CalcKinSums(Kin)
            ' Khmeres is checked first so zero is never divided. Worked example: Sapod 1000, Syper
            ' 100, Kprim 0, Kaxia3 0 and Khmeres 25000 give 900 / 25 = 36.
            If Kin.Khmeres Then
                Apodoxes = RoundNum((Kin.Sapod - Kin.Syper - Kin.Kprim - Kin.Kaxia3) / (Kin.Khmeres / 1000), 0)
            End If
        End If
        ' For each of the five slots that has a code but no text, the text is filled from
        ' Epi.Epper. If no Epi row matches, the text stays empty.
        For I = 0 To 4
            If (Kin.KepidCod(I) <> "") And (Kin.KepidLekt(I) = "") Then
                RstRslt2.Open(ParamCmd("Select Epper From Epi Where Epcode=?", Kin.KepidCod(I)), , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    Kin.KepidLekt(I) = RstRslt2.Fields(0).Value
                End If
                RstRslt2.Close()
            End If
        Next
        LoadApod()
    End Sub

    ''' <summary>
    ''' The ? placeholders in Sql are filled in order from Prms, so the argument order must match
    ''' the placeholder order.
    ''' </summary>
    Private Function ParamCmd(ByVal Sql As String, ByVal ParamArray Prms() As Object) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Prm As Object In Prms
            ' Nothing and strings both become wide-character input. CStr(Nothing) & "" gives an
            ' empty string, and its size is raised to 1 because a size of zero is not accepted for
            ' variable-length parameters.
            If Prm Is Nothing OrElse TypeOf Prm Is String Then
                Dim S As String = CStr(Prm) & ""
                Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(S), 1), S))
            Else
                ' Every other value is sent as adInteger, so callers convert numbers with CInt
                ' before passing them.
                Cmd.Parameters.Append(Cmd.CreateParameter("", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, Prm))
            End If
        Next
        Return Cmd
    End Function

End Class
