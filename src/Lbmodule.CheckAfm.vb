Partial Module Lbmodule

    Public Function GetMaxMonthDay(ByVal Etos As Short, ByVal Mon As Short) As Byte
        ' A month outside 1-12 returns 0.
        Select Case Mon
            Case 1, 3, 5, 7, 8, 10, 12
                Return 31
            Case 4, 6, 9, 11
                Return 30
            Case 2
                If Etos Mod 4 = 0 Then
                    Return 29
                Else
                    Return 28
                End If
        End Select
    End Function

    ''' <summary>
    ''' True when the month lies in the company's support period (GlComp.CsynApo to CsynEos),
    ''' year and month compared as one yyyymm number, so a period across a year end matches.
    ''' </summary>
    Public Function InSynPeriod(ByVal Etos As Integer, ByVal Mon As Integer) As Boolean
        Return Etos * 100 + Mon >= Year(Lbprog.GlComp.CsynApo) * 100 + Month(Lbprog.GlComp.CsynApo) And
            Etos * 100 + Mon <= Year(Lbprog.GlComp.CsynEos) * 100 + Month(Lbprog.GlComp.CsynEos)
    End Function

    ''' <summary>
    ''' The share of a month of the support period that lies outside it: 0 for a month wholly
    ''' inside; in a start month that begins mid-month, the days before the start (the 11th of a
    ''' 30-day month gives 1 - 20/30); in an end month that ends early, the days after the end (the
    ''' 20th of a 30-day month gives 1 - 20/30), which wins when both fall in the same month.
    ''' </summary>
    Public Function SynMonthShare(ByVal Etos As Integer, ByVal Mon As Integer) As Double
        Dim MaxDay As Byte = GetMaxMonthDay(Etos, Mon)
        SynMonthShare = 0
        If Mon = Month(Lbprog.GlComp.CsynApo) And DateAndTime.Day(Lbprog.GlComp.CsynApo) <> 1 Then SynMonthShare = 1 - (MaxDay - DateAndTime.Day(Lbprog.GlComp.CsynApo) + 1) / MaxDay
        If Mon = Month(Lbprog.GlComp.CsynEos) And DateAndTime.Day(Lbprog.GlComp.CsynEos) <> MaxDay Then SynMonthShare = 1 - DateAndTime.Day(Lbprog.GlComp.CsynEos) / MaxDay
    End Function

    Public Function GetFldPer(ByVal FldCod As String) As String

        Dim fndx As Byte

        GetFldPer = Space(20)
        If Trim(FldCod) = "" Then Exit Function

        ' Rcods and Rpers need at least 151 entries. A missing code returns 20 spaces.
        For fndx = 0 To 150
            If Rcods(fndx) = FldCod Then

                GetFldPer = Rpers(fndx)
                Exit For
            End If
        Next
    End Function


    Public Function CheckAfm(ByRef Afm As String, Optional ByVal ShowMess As Boolean = False) As Boolean


        Dim n As Integer
        Dim dt As Integer
        Dim i As Byte

        CheckAfm = False
        Afm = Trim(Afm)
        ' Blank counts as valid. Afm is ByRef, so the caller gets the trimmed value back.
        If Len(Afm) = 0 Then Return True
        For i = 1 To Len(Afm)
            If (Mid(Afm, i, 1) < "0" Or Mid(Afm, i, 1) > "9") And i <= 9 Then

                If ShowMess Then
                    MsgBox("Λανθασμένο ΑΦΜ", vbInformation, "ΠΡΟΣΟΧΗ")
                End If
                Exit Function
            End If
        Next i
        If Len(Afm) = 9 Then

            ' Weights are 256 down to 2 on the first eight digits. For 12345678 the sum is 1004,
            ' 1004 Mod 11 = 3, so the ninth digit must be 3.
            n = Val(Mid(Afm, 1, 1)) * 256 + Val(Mid(Afm, 2, 1)) * 128 + _
                Val(Mid(Afm, 3, 1)) * 64 + Val(Mid(Afm, 4, 1)) * 32 + Val(Mid(Afm, 5, 1)) * 16 + _
                Val(Mid(Afm, 6, 1)) * 8 + Val(Mid(Afm, 7, 1)) * 4 + Val(Mid(Afm, 8, 1)) * 2

            dt = n Mod 11
            ' A remainder of 10 maps to check digit 0.
            If dt = 10 Then dt = 0
            If dt <> Val(Mid(Afm, 9, 1)) Then
                If ShowMess Then
                    MsgBox("Λανθασμένο ΑΦΜ", vbInformation, "ΠΡΟΣΟΧΗ")
                End If
                Exit Function
            End If

        Else
            If ShowMess Then
                MsgBox("Λανθασμένο ΑΦΜ", vbInformation, "ΠΡΟΣΟΧΗ")
            End If
            Exit Function
        End If

        CheckAfm = True
    End Function


    Public Function GetFile(ByVal Ccode As String, ByVal Pcode As String) As Boolean


        FlCcode = Ccode
        FlPcode = Pcode
        DumFrm.ShowDialog()
        Return Trim(FlExtName) <> ""

    End Function


    Public Sub FixKeim(ByVal RstRslt As ADODB.Recordset, ByVal Rkeim As RichTextBox)
        Dim pos As Integer
        Do
            pos = InStr(1, Rkeim.Text, "@", CompareMethod.Binary)
            ' FixVar must remove or replace the "@" at pos, or this loop never ends.
            If pos <> 0 Then FixVar(RstRslt, Rkeim, pos)
        Loop While pos <> 0
    End Sub


End Module
