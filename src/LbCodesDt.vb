' Edits one row of the Codes table for the table chosen by CodeSelected, in the mode held in
' Ergasia(1): modes 1 and 4 insert, 2 updates and 3 deletes. On load the form places itself, loads
' the existing row into CodFld and GenFld for every mode except 1, and counts references to the
' code in other tables to decide whether saving is allowed. SaveBut_Click reshapes GenFld into the
' fixed-width fields that Codes(CodeSelected) describes and then writes the row. KodBut_Click
' fills CodFld with the first unused four-digit code. AdoRslt is shared: OpenWithCode opens it,
' and each caller reads it and closes it before the next query.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class LbCodesDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared recordset opened only through OpenWithCode; every caller closes it before opening
    ''' another query.
    ''' </summary>
    Private AdoRslt As ADODB.Recordset = New ADODB.Recordset
    ''' <summary>
    ''' Last key code seen by KeyDown; it is zero before any key and after navigation or F10, and
    ''' Activated uses it to choose the focused field.
    ''' </summary>
    Private Keypr As Short
    Private FldCnt As Short
    ''' <summary>
    ''' Window slot index from FindNextWind; 255 means no slot was found.
    ''' </summary>
    Private Pos As Byte
    ''' <summary>
    ''' True when another table still refers to the code being edited.
    ''' </summary>
    Private RecUsed As Boolean

    Private Sub LbCodesDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' With no key recorded and the code locked (modes 2 and 3), focus starts on the text
        ' field.
        If Keypr = 0 And Not CodFld.Enabled Then
            GenFld.Focus()
        Else
            CodFld.Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim CurCtrl As Control

        CurCtrl = CType(sender, Control)
        ' Sender is late-bound here (Option Strict Off). Clicking any control except buttons and
        ' controls whose name starts with "Find" reactivates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub LbCodesDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error is shown and Resume Next carries on, so a failed step does not stop the form
        ' from opening.
        On Error GoTo ErrLbl
        Dim MyLst As New List(Of Control)
        ' Collects the controls returned by GetNextControl in tab order so every one of them can
        ' share the click handler.
        Dim ct As Control = Me.GetNextControl(Me, True)
        MyLst.Add(ct)
        While ct IsNot Nothing
            ct = Me.GetNextControl(ct, True)
            If ct IsNot Nothing Then
                MyLst.Add(ct)
            End If
        End While
        For Each ct In MyLst
            AddHandler ct.Click, AddressOf ForAll_Click
        Next
        Keypr = 0
        RecUsed = False

        ' FldCnt is what KeyDown passes to the navigation helpers.
        CountCtrls(Me, FldCnt)

        FindNextWind(False, Pos)
        ' Without a slot the form is centred in the main client area; otherwise the stored twip
        ' position is converted to pixels.
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If

        Norneto.FixColors(Me)

        Select Case Ergasia(1)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select

        Me.Text = SaveBut.Text & " Πινάκων (" & Codes(CodeSelected).Ctitle & ")"
        Lbl(1).Text = Codes(CodeSelected).Ltitle & " *"

        If Ergasia(1) <> 1 Then
            ' Gcode(1) is the full Ccode, a two-digit table number followed by the code.
            OpenWithCode("Select * From Codes Where Ccode=?", Gcode(1))
            If AdoRslt.RecordCount > 0 Then
                ' Copy mode leaves the code blank so a new one must be entered, but keeps the
                ' text. For example, Ccode "050012" gives "0012".
                If Ergasia(1) <> 4 Then CodFld.Text = VB.Right(Trim(AdoRslt.Fields(0).Value), 4)
                GenFld.Text = Trim(AdoRslt.Fields(1).Value)
            Else
                ErrMess(8, "", "", 0)
                ' Close is posted with BeginInvoke rather than called directly, so it runs after
                ' Load returns.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
            ' Tables 0, 3, 6 and 7 are never checked for use. Gcode(1) is the full Ccode, and its last
            ' four characters are the code within the table.
            If CodeSelected <> 6 And CodeSelected <> 7 And CodeSelected <> 0 And CodeSelected <> 3 Then
                ' Each case counts rows that refer to this code. Case 5 uses Instr, so the code
                ' found anywhere inside EcostCod counts as a use.
                Select Case CodeSelected
                    Case 1 : OpenWithCode("Select Count(*) From Ergaz Where Eeidik=?", VB.Right(Gcode(1), 4))
                    Case 2 : OpenWithCode("Select Count(*) From Ergaz Where Ekathg=?", VB.Right(Gcode(1), 4))
                    Case 4 : OpenWithCode("Select Count(*) From Ergaz Where Eepid=?", VB.Right(Gcode(1), 4))
                    Case 5 : OpenWithCode("Select Count(*) From Ergaz Where Instr(1,EcostCod,?)", VB.Right(Gcode(1), 4))
                    Case 8 : OpenWithCode("Select Count(*) From Ergaz Where Eepag=?", VB.Right(Gcode(1), 4))
                    Case 9 : OpenWithCode("Select Count(*) From Ergaz Where Etrap=?", VB.Right(Gcode(1), 4))
                    Case 10 : OpenWithCode("Select Count(*) From Tam Where Ttameio=?", VB.Right(Gcode(1), 4))
                    Case 11 : OpenWithCode("Select Count(*) From Ergaz Where Eship=?", VB.Right(Gcode(1), 4))
                End Select
                RecUsed = (AdoRslt.Fields(0).Value > 0)
                AdoRslt.Close()
                ' Table 4 is also counted in Kins when Ergaz holds no reference.
                If Not RecUsed And CodeSelected = 4 Then
                    OpenWithCode("Select Count(*) From Kins Where Kepid=?", VB.Right(Gcode(1), 4))
                    RecUsed = (AdoRslt.Fields(0).Value > 0)
                    AdoRslt.Close()
                End If
            End If
        End If

        ' The code can be typed or generated only when inserting or copying.
        CodFld.Enabled = (Ergasia(1) = 1 Or Ergasia(1) = 4)
        KodBut.Enabled = (Ergasia(1) = 1 Or Ergasia(1) = 4)
        ' And binds tighter than Or, so saving is blocked for a referenced code in table 4 in any
        ' mode, or in other tables only when deleting, unless MasterCode is set. For example,
        ' table 2 in mode 2 stays enabled, but in mode 3 it is disabled.
        If RecUsed And (CodeSelected = 4 Or CodeSelected <> 4 And Ergasia(1) = 3) And Not MasterCode Then SaveBut.Enabled = False

        On Error GoTo 0
        Exit Sub
ErrLbl:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    Private Sub OpenWithCode(ByVal Sql As String, ByVal Value As String)
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        ' Value fills the single "?" placeholder. The size is at least 1, so an empty string still
        ' gives a valid parameter.
        Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(Value), 1), Value))
        ' A keyset cursor gives a real RecordCount.
        AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub LbCodesDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            ' Enter and Down move forward and Up moves back through the fields, starting at the
            ' active control's TabIndex; Escape closes the form and F10 saves.
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down : eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up : eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape : eventArgs.Handled = True : ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10 : eventArgs.Handled = True : SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' Escape is the only handled key that leaves its code in Keypr.
        Keypr = KeyCode
    End Sub

    Private Sub LbCodesDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the stored position of the slot this form used.
        If Pos <> 255 Then WinPos(1, Pos).Top = 0 : WinPos(1, Pos).Left = 0
        AdoRslt = Nothing
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' F10 calls this handler directly, so a disabled button has to be checked here as well.
        If Not SaveBut.Enabled Then Exit Sub
        ' Deletion skips the empty-field check.
        If Ergasia(1) <> 3 Then
            If Trim(CodFld.Text) = "" Or Trim(GenFld.Text) = "" Then ErrMess(11, "", "", 0) : Exit Sub
        End If
        On Error GoTo LabelSubmit

        Dim I As Short
        Dim mData As String
        Dim OneOk As Boolean = False
        Dim N As Short
        Dim w As String
        Dim C59 As String
        Dim T5 As Double
        Dim ErrExe As Boolean = False

        mData = Trim(GenFld.Text)

        ' Scans from the top for the last defined field and trims or pads mData so that it ends
        ' exactly at that field's end. For example, FldStart 21 with FldLen 5 gives a length of
        ' 25.
        For I = 12 To 0 Step -1
            If Codes(CodeSelected).FldStart(I) <> 0 Then
                If Len(mData) > CInt(Codes(CodeSelected).FldStart(I) + Codes(CodeSelected).FldLen(I) - 1) _
                Then mData = VB.Left(mData, Codes(CodeSelected).FldStart(I) + Codes(CodeSelected).FldLen(I) - 1)
                If Len(mData) < CInt(Codes(CodeSelected).FldStart(I) + Codes(CodeSelected).FldLen(I) - 1) _
                Then mData = mData & Space(Codes(CodeSelected).FldStart(I) + Codes(CodeSelected).FldLen(I) - Len(mData) - 1)
                Exit For
            End If
        Next

        ' Fields are handled in order until the first zero FldStart. The character before each
        ' field after the first is forced to a space as a separator.
        For I = 0 To 12
            If Codes(CodeSelected).FldStart(I) = 0 Then Exit For
            If I > 0 Then Mid(mData, Codes(CodeSelected).FldStart(I) - 1, 1) = " "
            C59 = Mid(mData, Codes(CodeSelected).FldStart(I), Codes(CodeSelected).FldLen(I))
            Select Case Codes(CodeSelected).FldType(I)
                Case 2
                    If IsNumeric(C59) Then
                        ' With no decimals, Val goes through a Long, so " 12" becomes "12".
                        If Codes(CodeSelected).FldDec(I) = 0 Then
                            Dim KeraioTmp As Long
                            KeraioTmp = Val(C59)
                            C59 = CStr(KeraioTmp)
                        Else
                            ' Builds a format mask: for FldDec 2, "##########" becomes
                            ' "#######.00", so 3.5 formats as "3.50".
                            w = "##########"
                            Mid(w, Len(w) - Codes(CodeSelected).FldDec(I), 1) = "."
                            For N = 1 To Codes(CodeSelected).FldDec(I)
                                Mid(w, Len(w) - N + 1, 1) = "0"
                            Next
                            T5 = CDbl(C59)
                            C59 = Format(T5, w)
                        End If
                        ' The value is right-aligned in its field; a value that is too long keeps
                        ' only its rightmost FldLen characters.
                        If Len(C59) > Codes(CodeSelected).FldLen(I) Then
                            Mid(mData, Codes(CodeSelected).FldStart(I), Codes(CodeSelected).FldLen(I)) = VB.Right(C59, Codes(CodeSelected).FldLen(I))
                        Else
                            C59 = Space(Codes(CodeSelected).FldLen(I) - Len(C59)) & C59
                            Mid(mData, Codes(CodeSelected).FldStart(I), Codes(CodeSelected).FldLen(I)) = C59
                        End If
                    Else
                        OneOk = True
                    End If
                Case 3
                    Select Case C59
                        ' Latin or Greek N and O in either case are stored as Latin capitals. Any
                        ' other value fails validation.
                        Case "N", "n", "Ν", "ν" : C59 = "N"
                        Case "O", "o", "Ο", "ο" : C59 = "O"
                        Case Else : OneOk = True
                    End Select
                    Mid(mData, Codes(CodeSelected).FldStart(I), Codes(CodeSelected).FldLen(I)) = C59
                Case 4
                    If FixDate(C59) Then
                        Mid(mData, Codes(CodeSelected).FldStart(I), Codes(CodeSelected).FldLen(I)) = C59
                    Else
                        OneOk = True
                    End If
            End Select
            ' Stops at the first bad field; GenFld still shows the text normalized up to that
            ' point.
            If OneOk Then Exit For
        Next
        GenFld.Text = mData

        If OneOk Then
            ErrMess(11, "", "", 0)
            Exit Sub
        End If
        Select Case Ergasia(1)
            ' Pads the code to four digits ("7" becomes "0007") and prefixes the two-digit table
            ' number, so table 5 gives "050007". Quotes are doubled inside the literals.
            Case 1, 4 : If Len(CodFld.Text) < 4 Then CodFld.Text = New String(CChar("0"), 4 - Len(CodFld.Text)) & CodFld.Text
                MisCon.Execute("Insert Into Codes (Ccode,Cline) Values ('" & _
                               IIf(CodeSelected <= 9, "0" & CodeSelected, CodeSelected) & Replace(CodFld.Text, "'", "''") _
                               & "','" & Replace(GenFld.Text, "'", "''") & "')", , ADODB.CommandTypeEnum.adCmdText)
            Case 2 : MisCon.Execute("Update Codes Set Cline='" & Replace(GenFld.Text, "'", "''") _
                                   & "' Where Ccode='" & IIf(CodeSelected <= 9, "0" & CodeSelected, CodeSelected) & Replace(CodFld.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
            Case 3 : MisCon.Execute("Delete From Codes Where Ccode='" & IIf(CodeSelected <= 9, "0" & CodeSelected, _
                                                                            CodeSelected) & Replace(CodFld.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        End Select
        GoTo LabelEnd
LabelSubmit:
        ' This one error number shows message 7 and keeps the form open. Any other error is
        ' displayed and the form closes.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0)
            ErrExe = True
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
LabelEnd:
        On Error GoTo 0
        If Not ErrExe Then Me.Close()
    End Sub

    Private Sub KodBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KodBut.Click
        Dim NewCode As String
        Dim N As Integer
        Dim AdoDum As New ADODB.Recordset

        NewCode = ""
        ' Tries 0001 to 9999 in order and stops at the first Ccode not yet in the table for this
        ' table number.
        For N = 1 To 9999
            NewCode = New String(CChar("0"), 4 - Len(CStr(N))) & CStr(N)
            AdoDum.Open("Select Ccode From Codes Where Ccode='" & IIf(CodeSelected <= 9, "0" & CodeSelected, CodeSelected) _
                        & NewCode & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoDum.RecordCount > 0 Then
                AdoDum.Close()
            Else
                AdoDum.Close()
                Exit For
            End If
        Next
        ' When every code is taken, N ends at 10000 and CodFld is left unchanged.
        If N > 9999 Then NewCode = "" : Exit Sub
        If NewCode <> "" Then
            CodFld.Text = NewCode
            GenFld.Focus()
        End If
        AdoDum = Nothing
    End Sub

End Class
