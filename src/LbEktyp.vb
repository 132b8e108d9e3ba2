' Holds module-wide settings, tables and counters, normalises a from/to range with its mask for
' filtering, and prints an earnings-history report from an ADO recordset. FixOria rewrites its
' bounds and mask in place so they can be compared as fixed-width strings. PrtErgApod walks the
' recordset once. At each change of company and employee it runs a lookup on MisCon to print a
' name header, then formats one fixed-width detail line per row, and finally sets the titles and
' shows the pages.
Imports ADODB

Partial Module LbEktyp
    Public CompCode As String
    Public IkaCode As String
    Public IkaPass As String
    Public CodYeka As String
    Public ProtPin As String
    Public DatPin As String
    Public TaxisCode As String
    Public TaxisPass As String
    Public NomMorf As String
    Public OrMon As Byte
    Public TypSend As Byte
    Public TypAfm As String
    Public YpoPar As String
    Public CkadEfor As String
    Public Tepon As String
    Public Tonoma As String
    Public Tafm As String
    Public Torario As String
    Public Tkepek As String
    Public Tlhxh As String
    Public Iepon As String
    Public Ionoma As String
    Public Iafm As String
    Public Iorario As String
    Public Ikepek As String
    Public Ilhxh As String
    Public Lepon As String
    Public Lonoma As String
    Public Lafm As String
    Public Laddr As String
    Public Lthl As String
    Public PutLog As Boolean
    Public Thour As Short
    Public Ihour As Short
    Private DatKin As String
    Private LektKin As String
    Private GetFile As Boolean
    ''' <summary>
    ''' Lin(0) is the scratch buffer where PrtErgApod assembles each detail line.
    ''' </summary>
    Private Lin(1) As String
    Public OrSum(2, 7) As Integer
    Public OrDim(11, 4) As Integer
    Public OrDimNo(11) As String
    Public OrDimDate(11) As String
    Public PrSum(3, 10) As Integer
    Public Serg(2) As Integer

    ''' <summary>
    ''' Pads Apo with spaces and Eos with Chr(255) to Mlen characters, swapping them if reversed.
    ''' The trimmed bounds must not exceed Mlen, since the pad count is Mlen minus their length.
    ''' </summary>
    Public Sub FixOria(ByRef Apo As String, ByRef Eos As String, ByRef Msk As String, Optional ByVal Mlen As Byte = 10)
        Apo = Trim(Apo)
        Eos = Trim(Eos)
        Apo = Apo & New String(" ", Mlen - Len(Trim(Apo)))
        ' Chr(255) rather than space pads the upper bound, so a code that starts with Eos's text
        ' and continues with letters or digits still compares at or below it.
        Eos = Eos & New String(Chr(255), Mlen - Len(Trim(Eos)))
        ' The swap moves the padding with the text. With Mlen 10, Apo "B" and Eos "A" end as Apo
        ' "A" plus nine Chr(255) and Eos "B" plus nine spaces.
        If Apo > Eos Then
            Wstr = Apo
            Apo = Eos
            Eos = Wstr
        End If
        ' An empty mask becomes Mlen asterisks. Any other mask has its asterisks turned into
        ' percent wildcards, so "AB*" becomes "AB%".
        If Msk = "" Then Msk = New String("*", Mlen)
        If Msk <> New String("*", Mlen) Then Msk = Replace(Msk, "*", "%")
    End Sub

    ''' <summary>
    ''' Fields 0 and 1 hold company and employee codes, 2 and 3 year and month, and 4 to 8 scaled
    ''' integers. An optional text column comes last.
    ''' </summary>
    Public Sub PrtErgApod(ByRef AdoRslt As Recordset)
        Dim Ct As New Lbprint, AdoErg As New Recordset, Pcomp As String = ""
        If AdoRslt.RecordCount > 0 Then
            Ct.MdiParent = Main : Ct.Show()
            Ct.InitTitles("LbCompDt  ErgDt     ErgApodDt", "Εταιρεία  Εργ/μενος Αποδοχή")

            AdoRslt.MoveFirst()
            Do
                ' A group breaks when the trimmed company or employee code changes, so rows of one
                ' employee must arrive consecutively.
                If Pcomp <> Trim(AdoRslt.Fields(0).Value) & "|" & Trim(AdoRslt.Fields(1).Value) Then
                    ' A "2^   " spacer closes the previous group. Pcomp is empty only before the
                    ' first group, so nothing precedes it.
                    If Pcomp <> "" Then Ct.PutLine(New String(" ", 118) & "2^   ", "")
                    ' Single quotes in the codes are doubled so they stay inside the SQL string
                    ' literals.
                    AdoErg.Open("Select Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(AdoRslt.Fields(1).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    ' The header prints only if the employee is found in Ergaz joined to Company.
                    ' Padding to 41, 31 and 15 columns matches the heading fields, each including
                    ' its | mark.
                    If AdoErg.RecordCount > 0 Then Ct.PutLine(AdoErg.Fields(0).Value & New String(" ", 41 - Len(AdoErg.Fields(0).Value)) & AdoErg.Fields(1).Value & New String(" ", 31 - Len(AdoErg.Fields(1).Value)) & AdoErg.Fields(2).Value & New String(" ", 15 - Len(AdoErg.Fields(2).Value)) & "1^   ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)))
                    ' Pcomp changes even when no header printed, so the group's remaining rows
                    ' skip the lookup.
                    AdoErg.Close() : Pcomp = Trim(AdoRslt.Fields(0).Value) & "|" & Trim(AdoRslt.Fields(1).Value)
                End If
                Lin(0) = CStr(AdoRslt.Fields(2).Value) & " " & CStr(AdoRslt.Fields(3).Value) & New String(" ", 6 - Len(CStr(AdoRslt.Fields(3).Value)))
                ' Field 4 is in hundredths: 12345 prints as 123.45, right-aligned in 10 columns. A
                ' result wider than 10, such as 1234567890 with its group separators, becomes ten
                ' asterisks.
                Wstr = Format(AdoRslt.Fields(4).Value / 100, "###,##0.00") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin(0) = Lin(0) & Wstr & " "
                ' Field 5 is in thousandths: 173500 prints as 173.500. It is padded to 13 columns
                ' so that with the trailing space it fills the 14-character hours heading.
                Wstr = Format(AdoRslt.Fields(5).Value / 1000, "#####0.000") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Lin(0) = Lin(0) & Wstr & " "
                Wstr = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin(0) = Lin(0) & Wstr & " "
                Wstr = Format(AdoRslt.Fields(7).Value / 100, "###,##0.00") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin(0) = Lin(0) & Wstr & " "
                Wstr = Format(AdoRslt.Fields(8).Value / 100, "###,##0.00") : If Len(Wstr) > 10 Then Wstr = New String("*", 10)
                Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                Lin(0) = Lin(0) & Wstr & " "

                If Not IsDBNull(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value) Then Lin(0) = Lin(0) & AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value
                ' Padding to 118 gives every line the width passed to Initprint.
                Lin(0) = Lin(0) & New String(" ", 118 - Len(Lin(0)))
                ' The second argument begins with the same company and employee text as the
                ' header's and ends with year and month.
                Ct.PutLine(Lin(0) & "2    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & New String(" ", 47 - Len(AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)))) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value))

                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Titles are set only after all rows are added. Indexes 1 and 2 carry the group and
            ' detail headings whose widths the padding follows.
            Ct.FixTitles("Εξέλιξη Αποδοχών", 0, False)
            Ct.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True, 1, 1, 1)
            Ct.FixTitles("Ετος|Μήνας|  Αποδοχές|Ωρες εργασίας|   Σύμβαση|Τεκμ.Τακτ.|Τεκμ.Αναδ.|Ωράριο                        |", 2, True)
            Ct.Initprint(118, 3, 0, 0, True, True, False, "", "Welberex SA", "")
            Ct.PictPages()
        Else
            ' An empty recordset shows message 18 instead of the print form.
            ErrMess(18, "", "", 0)
        End If
        AdoErg = Nothing
    End Sub
End Module
