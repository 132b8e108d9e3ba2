' Loads program settings and opens the program's data connection, and also supplies two text
' helpers. LoadEsoAppl reads a folder path from the GenParam table over MisCon, then fills EsoAppl
' from fixed byte offsets in the binary file Appl.Bt in that folder. EsoConn relies on those
' values, so it must run after LoadEsoAppl: AccSql chooses an Access file or SQL Server. FixOra
' rewrites a time typed into a text box as HH:MM, or blanks it. ConvBase64 encodes a string as
' Base64, with FixPin filling the alphabet and clearing the bit buffer.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports ADODB
Partial Module Lbmodule
	
    ''' <summary>
    ''' The password that EsoConn tries once when an Access open fails on a password error; nothing
    ''' in this module assigns it.
    ''' </summary>
    Public Lstr$
    Public Function LoadEsoAppl() As Boolean
        Dim ESorset As ADODB.Recordset
        ESorset = New ADODB.Recordset
        ' Each string is pre-filled with spaces because a fixed-length FileGet reads as many bytes
        ' as the string already holds, e.g. 11 for SerialNo.
        Call EsoAppl.Initialize()
        For I = 0 To 12
            EsoAppl.MnuToolTip(I) = Space(30)
        Next I
        EsoAppl.SerialNo = Space(11)
        EsoAppl.PrgVer = Space(4)
        EsoAppl.IpAddr1 = Space(15)
        EsoAppl.IpAddr2 = Space(15)
        EsoAppl.SqlUser = Space(12)
        EsoAppl.SqlPass = Space(12)
        EsoAppl.SqlPath = Space(40)
        ' Set before the handler is armed, so any later error turns the result False.
        LoadEsoAppl = True
        On Error GoTo ESAPnacd
        ESorset.Open("Select * From GenParam", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If ESorset.RecordCount > 0 Then
            ' Only the first field of the first row is used.
            EsoPath = Trim(ESorset.Fields(0).Value)
        End If
        ESorset.Close()
        If Trim(EsoPath) <> "" Then
            ' Cuts off the file name and the backslash before it, e.g. "C:\Eso\Appl.Bt" finds
            ' APPL.BT at 8 and keeps Left 6, "C:\Eso".
            EsoPath = Left(EsoPath, InStr(1, UCase(EsoPath), "APPL.BT") - 2)
        End If
        ' File number 1 is hard-coded, and FileClose(1) below depends on it.
        FileOpen(1, EsoPath & "\Appl.Bt", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared)
        If LOF(1) = 0 Then
            ' An empty file raises error 3, so it reaches the handler's Case Else.
            Error 3
        End If
        ' Positions are 1-based byte offsets, and each field ends where the next begins: SerialNo
        ' fills 1 to 11 and Demo starts at 12.
        FileGet(1, EsoAppl.SerialNo, 1, 1)
        FileGet(1, EsoAppl.Demo, 12)
        FileGet(1, EsoAppl.Multi, 14)
        FileGet(1, EsoAppl.RunCod, 16)
        FileGet(1, EsoAppl.PrgUsed, 18)
        FileGet(1, EsoAppl.LastDate, 20)
        FileGet(1, EsoAppl.PrgVer, 28, 1)
        FileGet(1, EsoAppl.UseNo, 32)
        FileGet(1, EsoAppl.UseFree, 33)
        FileGet(1, EsoAppl.AccSql, 35)
        ' IpAddr1 takes 36 to 50, SqlUser 51 to 62, SqlPass 63 to 74, SqlPath 75 to 114 and
        ' IpAddr2 115 to 129.
        FileGet(1, EsoAppl.IpAddr1, 36, 1)
        FileGet(1, EsoAppl.SqlUser, 51, 1)
        FileGet(1, EsoAppl.SqlPass, 63, 1)
        FileGet(1, EsoAppl.SqlPath, 75, 1)
        FileGet(1, EsoAppl.IpAddr2, 115, 1)
        ' The 13 tooltips of 30 characters each fill 390 bytes, 130 to 519, so MnuIndex starts at
        ' 520.
        FileGet(1, EsoAppl.MnuToolTip, 130, , 1)
        FileGet(1, EsoAppl.MnuIndex, 520, , 0)
        FileGet(1, EsoAppl.InterEnable, 546)
        GoTo ESETnacd
ESAPnacd: 
        LoadEsoAppl = False
        ' 53 is file not found and 55 is file already open.
        Select Case Err.Number
            Case 53
                ErrMess(1, "", "", 0)
            Case 55
                ErrMess(2, "", "", 0)
            Case Else
                ErrMess(3, "", "", 0)
        End Select
ESETnacd: 
        On Error GoTo 0
        ' Reached on both the success and the error path.
        FileClose(1)
        ESorset = Nothing
    End Function
    Public Sub EsoConn()
        Dim PwdRetry As Boolean
        On Error GoTo EsCoErr
        ' An ADO timeout of 0 makes commands wait without limit.
        EsoCon.CommandTimeout = 0
        EsoCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ' For any AccSql value other than 0 or 1, no connection is opened.
        Select Case EsoAppl.AccSql
            Case 0
                EsoCon.ConnectionString = "DBQ=" & EsoPath & "\EsoAna.mdb" & _
                        ";Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
                EsoCon.Open()
            Case 1
                ' The server name is IpAddr1 and IpAddr2 joined after trimming.
                EsoCon.ConnectionString = "uid=" & Trim(EsoAppl.SqlUser) & ";pwd=" & Trim(EsoAppl.SqlPass) & ";driver={SQL Server};server=" & Trim(EsoAppl.IpAddr1) & Trim(EsoAppl.IpAddr2) + ";database=EsoAna;"
                EsoCon.Open()
                ' Makes SQL Server read date literals as day-month-year.
                EsoCon.Execute("Set Dateformat dmy")
        End Select
        GoTo EsCoEnd
EsCoErr: 
        ' Matches the password error text in English or Greek. PwdRetry allows one retry only, and
        ' Resume runs the failing Open again with Lstr added.
        If (InStr(1, Err.Description, "password") <> 0 Or InStr(1, Err.Description, "πρόσβασης") <> 0) And Not PwdRetry Then
            EsoCon.ConnectionString = "pwd=" & Lstr & ";" & "DBQ=" & EsoPath & "\EsoAna.mdb" & _
                        ";Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
            PwdRetry = True
            Resume
        End If
        ' Reached on any other error, or when the retry also fails.
        ErrMess(110, "", "", 0)
EsCoEnd: 
        On Error GoTo 0
    End Sub

    Public Sub EsoDisCon()
        If EsoCon.State = ADODB.ObjectStateEnum.adStateOpen Then EsoCon.Close()
    End Sub
    ''' <summary>
    ''' Unless Apo is set, the two Greek day words are left alone; with Apo they fail the digit
    ''' check below and are blanked.
    ''' </summary>
    Public Sub FixOra(ByVal Orfld As TextBox, ByVal Apo As Boolean)
        Dim I, Tlen As Byte
        Dim Num1, Num2 As Byte
        Dim Ostr As String
        Ostr = Trim(Orfld.Text)
        If (Ostr = "ΡΕΠΟ" Or Ostr = "ΑΡΓΙΑ") And Not Apo Then Exit Sub
        If Ostr = ":" Then Ostr = ""
        If Len(Ostr) Then
            I = Strings.InStr(1, Ostr, ":")
            ' Text with a second colon is blanked.
            If Strings.InStr(I + 1, Ostr, ":") Then Ostr = ""
            For Tlen = 1 To Strings.Len(Ostr)
                If (Strings.Mid(Ostr, Tlen, 1) < "0" Or Strings.Mid(Ostr, Tlen, 1) > "9") And _
                    Strings.Mid(Ostr, Tlen, 1) <> ":" Then Ostr = "" : Exit For
            Next
        End If
        ' Dispatches on length and colon position. Hours up to 24 and minutes up to 60 pass, and
        ' lengths over 5 are left as typed.
        Select Case Strings.Len(Ostr)
            Case 1
                ' "7" becomes "07:00".
                Ostr = "0" & Ostr & ":00"
            Case 2
                Select Case I
                    Case 0
                        Num1 = CByte(Ostr)
                        ' "18" becomes "18:00"; "30" is blanked.
                        If Num1 > 24 Then Ostr = "" Else Ostr = Ostr & ":00"
                    Case 1
                        Ostr = "00:0" & Strings.Mid(Ostr, 2, 1)
                    Case 2
                        Ostr = "0" & Ostr & "00"
                End Select
            Case 3
                Select Case I
                    Case 0
                        ' When the first two digits are over 24 they are split, so "930" gives
                        ' 09:30; otherwise "125" gives 12:05.
                        Num1 = CByte(Strings.Mid(Ostr, 1, 2))
                        If Num1 > 24 Then
                            Num1 = CByte(Strings.Mid(Ostr, 1, 1))
                            Num2 = CByte(Strings.Mid(Ostr, 2, 2))
                            If Num2 > 60 Then Ostr = "" : Num2 = 0
                        Else
                            Num2 = CByte(Strings.Mid(Ostr, 3, 1))
                        End If
                        If Ostr <> "" Then Ostr = VB.IIf(Num1 <= 9, "0" & CStr(Num1), CStr(Num1)) & ":" & _
                               VB.IIf(Num2 <= 9, "0" & CStr(Num2), CStr(Num2))
                    Case 1
                        Num2 = CByte(Strings.Mid(Ostr, 2, 2))
                        If Num2 > 60 Then Ostr = "" Else Ostr = "00:" & Strings.Mid(Ostr, 2, 2)
                    Case 2
                        Num1 = CByte(Strings.Mid(Ostr, 1, 1))
                        Num2 = CByte(Strings.Mid(Ostr, 3, 1))
                        ' "9:5" becomes "09:05".
                        Ostr = "0" & CStr(Num1) & ":0" & CStr(Num2)
                    Case 3
                        Num1 = CByte(Strings.Mid(Ostr, 1, 2))
                        If Num1 > 24 Then Ostr = "" Else Ostr = Strings.Mid(Ostr, 1, 2) & ":00"
                End Select
            Case 4
                Select Case I
                    Case 0
                        Num1 = CByte(Strings.Mid(Ostr, 1, 2))
                        Num2 = CByte(Strings.Mid(Ostr, 3, 2))
                        If Num1 > 24 Or Num2 > 60 Then
                            Ostr = ""
                        Else
                            Ostr = Strings.Mid(Ostr, 1, 2) & ":" & Strings.Mid(Ostr, 3, 2)
                        End If
                    Case 1, 4
                        Ostr = ""
                    Case 2
                        Num1 = CByte(Strings.Mid(Ostr, 1, 1))
                        Num2 = CByte(Strings.Mid(Ostr, 3, 2))
                        ' "9:30" becomes "09:30".
                        If Num2 > 60 Then Ostr = "" Else Ostr = "0" & Ostr
                    Case 3
                        Num1 = CByte(Strings.Mid(Ostr, 1, 2))
                        Num2 = CByte(Strings.Mid(Ostr, 4, 1))
                        ' "12:5" becomes "12:05".
                        If Num1 > 24 Then Ostr = "" Else Ostr = Strings.Mid(Ostr, 1, 2) & ":0" & Strings.Mid(Ostr, 4, 1)
                End Select
            Case 5
                ' Five characters are kept only in the form HH:MM.
                If I <> 3 Then Ostr = "" : Exit Select
                Num1 = CByte(Strings.Mid(Ostr, 1, 2))
                Num2 = CByte(Strings.Mid(Ostr, 4, 2))
                If Num1 > 24 Or Num2 > 60 Then Ostr = ""
        End Select
        Orfld.Text = Ostr
    End Sub
    Public Function ConvBase64(ByRef Str As String) As String
        Dim B64tab(0 To 63) As String
        Dim Bytes As Byte
        Dim Outstr As String
        Dim Bits As Integer
        ' Bits is the last index of a one-bit-per-element buffer padded to a multiple of 24;
        ' length 4 gives (1+1)*3*8-1 = 47.
        If Len(Str) Mod 3 Then
            Bits = (Int(Len(Str) / 3) + 1) * 3 * 8 - 1
        Else
            Bits = Len(Str) * 8 - 1
        End If
        Dim Bytarr(0 To Bits) As Byte
        FixPin(B64tab, Bits, Bytarr)

        Dim Idx As Integer
        Dim Bit As Byte
        For Idx = 1 To Len(Str)
            For Bit = 0 To 7
                ' Stores each character's low 8 bits most significant first, so bit 7 lands at
                ' offset 0 of its 8-slot group.
                If Asc(Mid(Str, Idx, 1)) And 2 ^ Bit Then Bytarr((Idx - 1) * 8 + 7 - Bit) = 1
            Next
        Next
        Outstr = ""
        Idx = 0
        ' Each 6-bit group indexes B64tab; 48 bits give 8 characters.
        For Idx = 0 To Bits - 5 Step 6
            Bytes = 0
            For Bit = 0 To 5
                Bytes = Bytes + (2 ^ (5 - Bit)) * Bytarr(Idx + Bit)
            Next
            Outstr = Outstr & B64tab(Bytes)
        Next
        ' Replaces the last output characters with "=" padding. "M" has 24 bits and gives "TQ==".
        If Len(Str) Mod 3 = 1 Then Mid$(Outstr, Len(Outstr) - 1, 2) = "=="
        If Len(Str) Mod 3 = 2 Then Mid$(Outstr, Len(Outstr), 1) = "="
        ConvBase64 = Outstr
        Erase Bytarr
    End Function

    ''' <summary>
    ''' Fills the 64-entry Base64 alphabet and zeroes Bits from 0 to MaxBits, so MaxBits must not
    ''' exceed that array's upper bound.
    ''' </summary>
    Public Sub FixPin(ByRef Pin() As String, ByVal MaxBits As Integer, ByRef Bits() As Byte)

        Pin(0) = "A" : Pin(16) = "Q" : Pin(32) = "g" : Pin(48) = "w"
        Pin(1) = "B" : Pin(17) = "R" : Pin(33) = "h" : Pin(49) = "x"
        Pin(2) = "C" : Pin(18) = "S" : Pin(34) = "i" : Pin(50) = "y"
        Pin(3) = "D" : Pin(19) = "T" : Pin(35) = "j" : Pin(51) = "z"
        Pin(4) = "E" : Pin(20) = "U" : Pin(36) = "k" : Pin(52) = "0"
        Pin(5) = "F" : Pin(21) = "V" : Pin(37) = "l" : Pin(53) = "1"
        Pin(6) = "G" : Pin(22) = "W" : Pin(38) = "m" : Pin(54) = "2"
        Pin(7) = "H" : Pin(23) = "X" : Pin(39) = "n" : Pin(55) = "3"
        Pin(8) = "I" : Pin(24) = "Y" : Pin(40) = "o" : Pin(56) = "4"
        Pin(9) = "J" : Pin(25) = "Z" : Pin(41) = "p" : Pin(57) = "5"
        Pin(10) = "K" : Pin(26) = "a" : Pin(42) = "q" : Pin(58) = "6"
        Pin(11) = "L" : Pin(27) = "b" : Pin(43) = "r" : Pin(59) = "7"
        Pin(12) = "M" : Pin(28) = "c" : Pin(44) = "s" : Pin(60) = "8"
        Pin(13) = "N" : Pin(29) = "d" : Pin(45) = "t" : Pin(61) = "9"
        Pin(14) = "O" : Pin(30) = "e" : Pin(46) = "u" : Pin(62) = "+"
        Pin(15) = "P" : Pin(31) = "f" : Pin(47) = "v" : Pin(63) = "/"
        For I = 0 To MaxBits
            Bits(I) = 0
        Next

    End Sub

End Module
