' Sums fixed-position fields from the current row of an ADO recordset into seven totals returned
' by reference, then adjusts the Splhr total using lookups in the Tam, Epi and KinsIst tables over
' the MisCon connection. Ergasimes counts the days in a Kinrec that have a complete pair of time
' entries. FixApod maps a number to a fixed-width label. The three routines do not call one
' another.
Imports Norneto.Lbmodule
Imports System.Drawing.Printing
Imports ADODB
Imports System.Security.Cryptography
Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Data.OleDb

Partial Module Lbprog

#Region "Kinhsh"
    ''' <summary>
    ''' Every field is read by ordinal position, so the recordset must expose at least 247 columns.
    ''' Splhr is worked out one of two ways, depending on whether fields 221 and 222 add up to
    ''' non-zero.
    ''' </summary>
    Public Sub CalcAdoSums(ByVal RstRslt As Recordset, ByVal All As Boolean, ByRef Sapod As Integer, ByRef Skrat As Integer, _
                           ByRef Splhr As Integer, ByRef Syper As Integer, ByRef SexEpid As Integer, ByRef SsymbEpid As Integer, _
                           ByRef Sforos As Integer)
        Dim RstTam As New Recordset
        Dim arx As Short

        Sapod = 0
        Skrat = 0
        Splhr = 0
        Syper = 0
        SexEpid = 0
        SsymbEpid = 0
        Sforos = 0
        Sapod = RstRslt.Fields(70).Value + RstRslt.Fields(83).Value + RstRslt.Fields(111).Value + RstRslt.Fields(94).Value + RstRslt.Fields(100).Value + RstRslt.Fields(105).Value + RstRslt.Fields(242).Value
        ' A single loop covers ranges of different lengths: fields 159–218 (60 fields) feed both
        ' Sapod and SsymbEpid, 71–82 feed Sapod and Syper, 85–89 feed Sapod and SexEpid, and
        ' 112–119, 128–135, 226–229 and 230–233 feed Skrat.
        For arx = 0 To 29
            Sapod = Sapod + RstRslt.Fields(arx + 159).Value + RstRslt.Fields(arx + 189).Value
            SsymbEpid = SsymbEpid + RstRslt.Fields(arx + 159).Value + RstRslt.Fields(arx + 189).Value
            If arx <= 11 Then
                Sapod = Sapod + RstRslt.Fields(arx + 71).Value
                Syper = Syper + RstRslt.Fields(arx + 71).Value
            End If
            ' These subtractions of fields 90–93 start from zero. When the branch below runs, it
            ' overwrites Splhr, so they only remain in effect on the Else path.
            If arx <= 3 And All = True Then
                Splhr = Splhr - RstRslt.Fields(arx + 90).Value
            End If
            If arx <= 7 Then
                Skrat = Skrat + RstRslt.Fields(arx + 112).Value + RstRslt.Fields(arx + 128).Value
            End If
            If arx <= 3 Then
                Skrat = Skrat + RstRslt.Fields(arx + 226).Value + RstRslt.Fields(arx + 230).Value
            End If
            If arx <= 4 Then
                Sapod = Sapod + RstRslt.Fields(arx + 85).Value 'επιδομ. ασθενειας
                SexEpid = SexEpid + RstRslt.Fields(arx + 85).Value
            End If
        Next

        Sforos = Sforos + RstRslt.Fields(144).Value + RstRslt.Fields(146).Value + RstRslt.Fields(148).Value + RstRslt.Fields(149).Value _
               + RstRslt.Fields(246).Value

        ' For example, if field 221 is 1000 and field 222 is 0, Splhr becomes 1000 minus the five
        ' fields summed into Sforos and minus field 110.
        If RstRslt.Fields(221).Value + RstRslt.Fields(222).Value <> 0 Then
            Splhr = RstRslt.Fields(221).Value + RstRslt.Fields(222).Value - _
                    RstRslt.Fields(148).Value - RstRslt.Fields(149).Value - _
                    RstRslt.Fields(246).Value - RstRslt.Fields(144).Value - _
                    RstRslt.Fields(146).Value - RstRslt.Fields(110).Value

            If All = True Then
                Splhr = Splhr - RstRslt.Fields(90).Value - RstRslt.Fields(91).Value - _
                        RstRslt.Fields(92).Value - RstRslt.Fields(93).Value - RstRslt.Fields(110).Value
            End If

            'Αφαίρεση Αδειας
            For arx = 0 To 11
                ' Field 27 holds up to twelve 4-character codes. Slot arx starts at character
                ' arx*4+1, so slot 2 covers characters 9–12. Blank slots are skipped without a
                ' query.
                If Trim(Mid(RstRslt.Fields(27).Value, arx * 4 + 1, 4)) <> "" Then
                    ' Doubling single quotes keeps the code inside the SQL string literal. RstTam
                    ' is reused for every lookup, so it must be closed before the next Open.
                    RstTam.Open("Select TtamEpag From Tam Where Tcode='" & Replace(Trim(Mid(RstRslt.Fields(27).Value, arx * 4 + 1, 4)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstTam.RecordCount > 0 Then
                        If RstTam.Fields(0).Value = 1 Then
                            Splhr = Splhr - RstRslt.Fields(arx + 112).Value - RstRslt.Fields(arx + 128).Value
                        End If
                    End If
                    RstTam.Close()
                End If
            Next
            For arx = 0 To 4
                ' Field 26 holds five codes. When EpFmy is 0, the matching field 85+arx is added
                ' back to Splhr.
                If Trim(Mid(RstRslt.Fields(26).Value, arx * 4 + 1, 4)) <> "" Then
                    RstTam.Open("Select EpFmy From Epi Where Epcode='" & Replace(Trim(Mid(RstRslt.Fields(26).Value, arx * 4 + 1, 4)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                    If RstTam.RecordCount > 0 Then
                        If RstTam.Fields(0).Value = 0 Then
                            Splhr = Splhr + RstRslt.Fields(arx + 85).Value
                        End If
                    End If
                    RstTam.Close()
                End If
            Next
        Else


            ' Fields 90 to 93 were already taken off in the loop above.
            If All = True Then Splhr = Splhr - RstRslt.Fields(110).Value

        End If

        ' The row is matched on fields 0–4 of the result. The second column is the sum of Exodo1
        ' to Exodo5. Appending "" turns a null text key into an empty string.
        RstTam.Open("Select Itsmede,Exodo1+Exodo2+Exodo3+Exodo4+Exodo5 From KinsIst Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "' " & _
                    "And Ietos=" & RstRslt.Fields(2).Value & " And Imonth=" & RstRslt.Fields(3).Value & " And Iapod=" & RstRslt.Fields(4).Value, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        If RstTam.RecordCount > 0 Then '###  Μηνιαιο Υπολοιπο ###
            ' Skrat is reduced here before the Else branch below uses it.
            If RstTam.Fields(0).Value = 1 Then
                Skrat = Skrat - RstRslt.Fields(151).Value - RstRslt.Fields(152).Value 'Μειον 
            End If
            If RstRslt.Fields(221).Value + RstRslt.Fields(222).Value <> 0 Then
                Splhr = Splhr - RstTam.Fields(1).Value
            Else
                ' Suppose Sapod is 1200, Skrat is 200, Sforos is 100, field 150 is 0 and the
                ' KinsIst sum is 50. Then 850 is added to Splhr's current value.
                Splhr = Splhr + Sapod - Skrat - Sforos + RstRslt.Fields(150).Value _
                        - RstTam.Fields(1).Value 'Μειον Μηνιαιο Υπολοιπο
            End If
        End If

        ' RstTam was opened unconditionally above, so it is closed whether or not a row was found.
        RstTam.Close()
        RstTam = Nothing
    End Sub

    ''' <summary>
    ''' Scans days 0–6 and counts a day when slots 0 and 1, or slots 2 and 3, are both non-blank.
    ''' The result is therefore between 0 and 7.
    ''' </summary>
    Public Function Ergasimes(ByRef Kin As Kinrec) As Byte
        Dim Sofa As Byte
        Ergasimes = 0
        For Sofa = 0 To 6
            If (Trim(Kin.Iores(Sofa, 0)) <> "" And Trim(Kin.Iores(Sofa, 1)) <> "") Or _
               (Trim(Kin.Iores(Sofa, 2)) <> "" And Trim(Kin.Iores(Sofa, 3)) <> "") Then
                Ergasimes = Ergasimes + 1
            End If
        Next
    End Function

    ''' <summary>
    ''' Each label is padded to 19 characters for column alignment. Values outside 0–11 leave the
    ''' result unassigned, so Nothing is returned.
    ''' </summary>
    Public Function FixApod(ByVal Apod As Byte) As String
        Select Case Apod
            Case 0 : FixApod = "Τακτικές           "
            Case 1 : FixApod = "Δώρο Πάσχα         "
            Case 2 : FixApod = "Δώρο Χριστουγέννων "
            Case 3 : FixApod = "Επίδομα Αδειας     "
            Case 4 : FixApod = "Αποζημίωση Αδειας  "
            Case 5 : FixApod = "Αποζημίωση Απόλυσης"
            Case 6 : FixApod = "Αδεια Ληφθείσα     "
            Case 7 : FixApod = "Μη Ληφθείσα Αδεια  "
            Case 8 : FixApod = "Αναδρομικά         "
            Case 9 : FixApod = "Τακτ.Ειδ. Σκοπού   "
            Case 10 : FixApod = "Δ.Π. Ειδ. Σκοπού   "
            Case 11 : FixApod = "Δ.Χ. Ειδ. Σκοπού   "
        End Select
    End Function

#End Region

End Module
