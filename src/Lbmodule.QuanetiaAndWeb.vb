' Gives fixed account codes to the slots of a log array, adds one Kinrec record's amounts into a
' totals array over the same index range (0 to 27), logs a reading event to a tracking database,
' and prepares strings for web pages. FindWebFld and FindViewFld each copy a recordset value into
' the first matching input of an embedded browser page. FindViewFld does this through script whose
' literals are escaped by JsEscape. Delay blocks for whole seconds while still pumping the message
' queue.
Option Strict Off
Option Explicit On

Imports EO.WebBrowser

Partial Module Lbmodule


''' <summary>
''' Writes a fixed 8-character code into every slot from 0 to 27, so the array's upper bound must be
''' at least 27 or an index error is raised. Any slot above 27 is left untouched.
''' </summary>
Public Sub FixLogsQuanetia(ByRef Logs() As String)

    Logs(0) = "60010000"
    Logs(10) = "55002100"
    Logs(1) = "60040000"
    Logs(11) = "55002200"
    Logs(2) = "60041000"
    Logs(12) = "55862300"
    Logs(3) = "60041100"
    Logs(13) = "55862100"
    Logs(4) = "60041200"
    Logs(14) = "55862200"
    Logs(5) = "60042300"
    Logs(15) = "54030703"
    Logs(6) = "60042100"
    Logs(16) = "33000500"
    Logs(7) = "55010799"  ' UNKNOWN
    Logs(17) = "60880000" ' ΠΛΗΡΩΜΗ ΠΡΟΣΩΠ.
    Logs(8) = "55000001"
    Logs(18) = "60889900" ' ΔΙΑΓΡΑΦΗ
    Logs(9) = "55002000"
    Logs(19) = "53000500"
    Logs(20) = "60011300"
    Logs(21) = "60018000"
    Logs(22) = "60048000"
    Logs(23) = "54030704"
    Logs(24) = "55000201" 'CHANGE
    Logs(25) = "60042400" 'ΣΥΝΤΑΞΕΙΣ
    Logs(26) = "55862400" 'ΔΩΡΕΑΝ
    Logs(27) = "55020600" 'ΔΩΡΕΑΝ

End Sub

Public Sub FixAthrhoQuanetia(ByRef Prtkin As Kinrec, ByRef Ltot() As Integer, ByRef KKost As String)

    ' Sapod goes to exactly one slot, chosen by cost code: 0010 to Ltot(20), 0002 to Ltot(21), and
    ' any other code to Ltot(0).
    If KKost <> "0010" And KKost <> "0002" Then
       Ltot(0) = Ltot(0) + Prtkin.Sapod
    Else
        If KKost = "0010" Then
           Ltot(20) = Ltot(20) + Prtkin.Sapod
        End If
        If KKost = "0002" Then
           Ltot(21) = Ltot(21) + Prtkin.Sapod
        End If
    End If
    Ltot(15) = Ltot(15) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
    Ltot(23) = Ltot(23) + Prtkin.KeisfAll
    Ltot(16) = Ltot(16) + Prtkin.Kprokat(0) + Prtkin.Kprokat(1) + Prtkin.Kprokat(2) + Prtkin.Kprokat(3)
    Ltot(19) = Ltot(19) + Prtkin.Splhr
    ' Slot 9's employer amount is totalled here, because the loop below skips I = 9.
    Ltot(24) = Ltot(24) + Prtkin.KergazAx(9, 0) + Prtkin.KergazAx(9, 1)

    ' Only slots with a non-blank KtamCod are counted. Fund codes 0001 and 9999 use the first
    ' branch, and any other fund is routed by KtamCod in the Select below.
    For I = 0 To 11
        If Trim(Prtkin.KtamCod(I)) <> "" And I <> 9 Then
            If Prtkin.Ktameio(I) = "0001" Or Prtkin.Ktameio(I) = "9999" Then
                
                ' With QuanetiaNo other than 1, cost code 0002 sends the employee amount to Ltot(22)
                ' instead of Ltot(1).
                If Appl.QuanetiaNo = 1 Or KKost <> "0002" Then
                Ltot(1) = Ltot(1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                Else
                    Ltot(22) = Ltot(22) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                End If

                If Prtkin.Ktameio(I) <> "9999" And Trim(Prtkin.Kpaket(I)) <> "027" And Trim(Prtkin.Kpaket(I)) <> "024" Then
                    Ltot(8) = Ltot(8) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                Else
                    Ltot(8) = Ltot(8) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                End If

                ' Slot 0 alone also adds Keee and takes the two Kmee parts off both the employee
                ' total (Ltot(1) or Ltot(22), by the same rule as above) and Ltot(8).
                If I = 0 Then
                    Ltot(7) = Ltot(7) + Prtkin.Keee
                    If Appl.QuanetiaNo = 1 Or KKost <> "0002" Then
                      Ltot(1) = Ltot(1) - Prtkin.Kmee(0) - Prtkin.Kmee(1)
                    Else
                         Ltot(22) = Ltot(22) - Prtkin.Kmee(0) - Prtkin.Kmee(1)
                    End If
                    Ltot(8) = Ltot(8) - Prtkin.Kmee(0) - Prtkin.Kmee(1)
                End If
                If Prtkin.Ktameio(I) = "9999" Or Trim(Prtkin.Kpaket(I)) = "027" Or Trim(Prtkin.Kpaket(I)) = "024" Then Ltot(27) = Ltot(27) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
            Else
                Select Case Prtkin.KtamCod(I)
                    Case "0402", "0412"
                      Ltot(2) = Ltot(2) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                      Ltot(9) = Ltot(9) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                    Case "0405", "0415"
                      Ltot(3) = Ltot(3) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                      Ltot(10) = Ltot(10) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                    Case "0407", "0417"
                      Ltot(4) = Ltot(4) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                      Ltot(11) = Ltot(11) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                    Case "0403", "0413"
                      ' Part of the employee amount is moved out of Ltot(5) into Ltot(25), and
                      ' part of the combined amount out of Ltot(12) into Ltot(26). For example,
                      ' employee 1000 with Kposost(I,1) = 86000 gives Acd = 1000*43000/86000 =
                      ' 500, so Ltot(5) and Ltot(25) each grow by 500. Employer 2000 with
                      ' Kposost(I,0) = 43000 then adds 1000, so the second Acd is 1500 and
                      ' Ltot(12) grows by 3000-1500 = 1500.
                      Dim Acd As Integer = 0

                      ' The zero checks prevent a division by zero; with a zero divisor Acd stays
                      ' 0 and the whole amount stays in the main total.
                      If Prtkin.Kposost(I, 1) <> 0 Then
                         Acd = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * (43000 / Prtkin.Kposost(I, 1)), 0)
                      End If

                      Ltot(5) = Ltot(5) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Acd
                      Ltot(25) = Ltot(25) + Acd
                      Acd = 0
                      If Prtkin.Kposost(I, 0) <> 0 And Prtkin.Kposost(I, 1) <> 0 Then
                        Acd = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * (21500 / Prtkin.Kposost(I, 0)) + _
                                       (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * (43000 / Prtkin.Kposost(I, 1)), 0)
                      End If
                      Ltot(12) = Ltot(12) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Acd

                      Ltot(26) = Ltot(26) + Acd

                    Case "0404", "0414"
                      Ltot(13) = Ltot(13) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                    Case "0406", "0410"
                      Ltot(6) = Ltot(6) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                      Ltot(14) = Ltot(14) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
                End Select
            End If
        End If
    Next
End Sub

''' <summary>
''' The connection string is read from the Tracking_Db entry of the application configuration. A
''' timeout of 0 lets commands run without a time limit.
''' </summary>
Public Sub InterReport()

    Dim DbCmd As New ADODB.Command
    Dim IntConn As New ADODB.Connection
    Dim Rslt As New ADODB.Recordset
    Dim RecNo As Integer = 1
    Dim ProgDesc As String

    IntConn.CommandTimeout = 0
    IntConn.CursorLocation = ADODB.CursorLocationEnum.adUseClient
    IntConn.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("Tracking_Db").ConnectionString
    IntConn.Open()
    Try

    ' The text written to ReadArt depends on the module-level InterLink value (6 to 9).
    Select Case InterLink
        Case 6
            ProgDesc = "Εργατικά Θέματα "
        Case 7
            ProgDesc = "Ασφαλιστικά Θέματα "
        Case 8
            ProgDesc = "FAQ ERGASIA "
        Case 9
            ProgDesc = "Εκπαιδευτικά Βίντεο "
    End Select


    IntConn.Execute("Set Dateformat dmy")

    ' The next record number is the current maximum plus one, e.g. 41 gives 42. On an empty table
    ' Max returns NULL, so RecNo keeps its initial 1.
    Rslt.Open("Select Max(RecordNum) From ReadingTracing", IntConn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
    If Rslt.RecordCount > 0 Then
        If Not IsDBNull(Rslt.Fields(0).Value) Then
            RecNo = Rslt.Fields(0).Value + 1
        End If
    End If

    Rslt.Close()
    DbCmd.ActiveConnection = IntConn
    DbCmd.CommandType = ADODB.CommandTypeEnum.adCmdText
    DbCmd.CommandText = "Insert Into ReadingTracing (RecordNum,DateOfRead,TimeOfRead,Program,SerialNum,ProgramUser,ReadArt) " & _
     "Values (?,?,?,?,?,?,?)"
    DbCmd.Parameters.Append(DbCmd.CreateParameter("RecordNum", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, 0, RecNo))
    ' Date and time are sent as text. The date is in day/month/year order, the same order set by
    ' Set Dateformat dmy above.
    DbCmd.Parameters.Append(DbCmd.CreateParameter("DateOfRead", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Format(Now, "dd/MM/yyyy")))
    DbCmd.Parameters.Append(DbCmd.CreateParameter("TimeOfRead", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Format(Now, "HH:mm:ss")))
    DbCmd.Parameters.Append(DbCmd.CreateParameter("Program", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "Ergasia " & Appl.PrgVer))
    ' Only the last five characters of the serial number are stored.
    DbCmd.Parameters.Append(DbCmd.CreateParameter("SerialNum", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Microsoft.VisualBasic.Right(Appl.SerialNo, 5)))
    DbCmd.Parameters.Append(DbCmd.CreateParameter("ProgramUser", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "0"))
    DbCmd.Parameters.Append(DbCmd.CreateParameter("ReadArt", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(ProgDesc) & " "))
    DbCmd.Execute()
    Finally
    ' Closing in Finally releases the connection even when the query or insert throws.
    IntConn.Close()
    End Try
    Rslt = Nothing
    IntConn = Nothing
End Sub

''' <summary>
''' After the accented capitals and final sigma are folded to plain capitals, each letter found in
''' MyHex(0) becomes two characters: Chr(206) followed by the character at the same position in
''' MyHex(1). For example, "ά" becomes "Α" (position 1), which becomes Chr(206) &amp; Chr(145).
''' Characters outside MyHex(0), such as digits or Latin letters, pass through unchanged.
''' </summary>
Public Function ConvStrUtf(ByVal S As String) As String
     ' Τροποποίηση της συμβολοσειράς S έτσι ώστε να είναι αποδεκτή από
     ' σελίδες στο διαδίκτυο
     ' Αρχικά μετατροπή όλων των κεφαλαίων, διερεύνηση περίπτωσης "Ά","Έ"
     ' "Ή","Ι","Ύ","Ϋ","Ώ","ς"

     Dim M As Byte
     Dim M1 As Byte
     Dim MyHex(1) As String
     Dim A1 As String

     MyHex(0) = "ΑΒΓΔΕΖΗΘΙΚΛΜΝΞΟΠΡΣΤΥΦΧΨΩ"
     MyHex(1) = Chr(145) & Chr(146) & Chr(147) & Chr(148) & Chr(149) & Chr(150) & Chr(151) & _
                    Chr(152) & Chr(153) & Chr(154) & Chr(155) & Chr(156) & Chr(157) & Chr(158) & Chr(159) & _
                    Chr(160) & Chr(161) & Chr(163) & Chr(164) & Chr(165) & Chr(166) & Chr(167) & _
                    Chr(168) & Chr(169)

     ConvStrUtf = ""
     A1 = UCase(S)

     For M = 1 To Len(A1)
         ' Mid assignment replaces one character in place, so A1 keeps its length and later
         ' positions do not shift.
         If Mid(A1, M, 1) = "Ά" Then Mid(A1, M, 1) = "Α"
         If Mid(A1, M, 1) = "Έ" Then Mid(A1, M, 1) = "Ε"
         If Mid(A1, M, 1) = "Ή" Then Mid(A1, M, 1) = "Η"
         If Mid(A1, M, 1) = "Ί" Then Mid(A1, M, 1) = "Ι"
         If Mid(A1, M, 1) = "Ϊ" Then Mid(A1, M, 1) = "Ι"
         If Mid(A1, M, 1) = "Ό" Then Mid(A1, M, 1) = "Ο"
         If Mid(A1, M, 1) = "Ύ" Then Mid(A1, M, 1) = "Υ"
         If Mid(A1, M, 1) = "Ϋ" Then Mid(A1, M, 1) = "Υ"
         If Mid(A1, M, 1) = "Ώ" Then Mid(A1, M, 1) = "Ω"
         If Mid(A1, M, 1) = "ς" Then Mid(A1, M, 1) = "Σ"
     Next M

     For M = 1 To Len(A1)
         M1 = InStr(1, MyHex(0), Mid(A1, M, 1))
         If M1 <> 0 Then
            ConvStrUtf = ConvStrUtf & Chr(206) & Mid(MyHex(1), M1, 1)
         Else
            ConvStrUtf = ConvStrUtf & Mid(A1, M, 1)
         End If
     Next M
End Function

Public Sub FindWebFld(ByVal WebBr As AxSHDocVw.AxWebBrowser, ByVal Rslt As ADODB.Recordset, _
                      ByVal FldName As String, ByVal FldNo As Byte)
    'Make sure to reference the Microsoft Mshtml Library that declares the
    'IHTMLInputElement interface.

    Dim Dom As MSHTML.HTMLDocument
    Dim Elem As MSHTML.HTMLInputElement
    Dim I As Short = 0

    On Error GoTo Err_Handler

    ' Only inputs whose name begins with FldName match, and only the first match is filled. The
    ' value is taken from the field counted from the end: with 10 fields and FldNo 1 the index is
    ' 9, the last field.
    Dom = WebBr.Document
    For I = 0 To Dom.getElementsByTagName("input").length - 1
        Elem = Dom.getElementsByTagName("input").item(I)
        If Left(Elem.name, Len(FldName)) = FldName Then
            Elem.value = Trim(Rslt.Fields(Rslt.Fields.Count - FldNo).Value)
            Elem.focus()
            Application.DoEvents()
            Exit For
        End If
    Next
    GoTo Exit_Sub

Err_Handler:
    ' Any runtime error just continues with the next statement, so no failure is reported to the
    ' caller.
    Resume Next

Exit_Sub:
    On Error GoTo 0

End Sub

Public Sub FindViewFld(ByVal WebView As EO.WebBrowser.WebView, ByVal Rslt As ADODB.Recordset, _
                      ByVal FldId As String, ByVal FldNo As Byte)

    Dim InputArr() As EO.WebBrowser.DOM.Element
    Dim I As Short = 0
    On Error GoTo Err_Handler

    ' Matching is by id prefix instead of name. Both the id and the value are passed through
    ' JsEscape because they are placed inside single-quoted script literals.
    InputArr = WebView.GetDOMWindow().document.getElementsByTagName("input")
    For I = 0 To InputArr.GetLength(0) - 1
        If Left(InputArr(I).id, Len(FldId)) = FldId Then
            WebView.EvalScript("document.getElementById('" & JsEscape(InputArr(I).id) & "').value = '" & JsEscape(Trim(Rslt.Fields(Rslt.Fields.Count - FldNo).Value)) & "';")
            InputArr(I).InvokeFunction("focus")
            Application.DoEvents()
            Exit For
        End If
    Next
    GoTo Exit_Sub

Err_Handler:
    ' Unlike FindWebFld, an error is shown to the user, and the sub then ends without filling any
    ' more fields.
    MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΧΟΣΗ")

Exit_Sub:
    On Error GoTo 0

End Sub

Public Function JsEscape(ByVal S As String) As String
    If S Is Nothing Then Return ""
    Dim Sb As New System.Text.StringBuilder(S.Length)
    For Each Ch As Char In S
        Select Case Ch
            Case "\"c
                Sb.Append("\\")
            Case "'"c
                Sb.Append("\'")
            Case """"c
                Sb.Append("\""")
            Case Else
                If AscW(Ch) < 32 OrElse Ch = "<"c OrElse Ch = ">"c OrElse Ch = "&"c OrElse Ch = ChrW(&H2028) OrElse Ch = ChrW(&H2029) Then
                    Sb.Append("\u" & AscW(Ch).ToString("x4"))
                Else
                    Sb.Append(Ch)
                End If
        End Select
    Next
    Return Sb.ToString()
End Function

''' <summary>
''' Time is measured in seconds since midnight, and the loop spins until the difference reaches
''' Seconds. For example, starting at 01:00:00 with Seconds = 3 it stops once the clock reads
''' 01:00:03. Seconds = 0 runs the body once.
''' </summary>
Public Sub Delay(ByVal Seconds As Byte)
     Dim J As Integer
     Dim T As Integer
     Dim C As Integer
     C = 0
     T = DateAndTime.Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay)
     Do
       J = Math.Abs(DateAndTime.Hour(TimeOfDay) * 3600 + Minute(TimeOfDay) * 60 + Second(TimeOfDay) - T)
       C = C + 1
       ' Pumping messages only every 250000 passes keeps the window responsive without calling
       ' DoEvents on each spin.
       If C Mod 250000 = 0 Then
            Application.DoEvents()
       End If
     Loop While J < Seconds
     Application.DoEvents()
End Sub

End Module
