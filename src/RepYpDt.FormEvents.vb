' Handles the events of a form that edits one report definition: its code, source file, filter,
' index, up to three order fields and five output columns, each column with length, decimals,
' repeat, filter and parameter boxes. Load fills the controls from the Rep row for every mode
' except 1, and sets KeyPr to 0 so the first activation focuses Rcode or Rper. A Find button
' focuses its target box and passes an F3 key event to the form's KeyDown handler. When KeyPr
' holds F3, Activated applies the pick in Gcode or ScrSel to the focused box. The column Leave
' handlers check entries against Rep field data located through FindFld's shared FileNo and FldNo.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class RepYpDt
    Inherits System.Windows.Forms.Form
    '--------------------------------------------------------------------------------
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Find indexes map onto the control arrays: 1 is Rfilt, 2 is IdxNo, 3–5 are Oflds 0–2,
        ' 6–10 are Fflds 0–4, 11–15 are Ffilt and 16–20 are Fpars. For example, Index 8 focuses
        ' Fflds(2). Any other index focuses nothing but still sends F3.
        Dim Index As Short = Find.GetIndex(eventSender)
        Select Case Index
            Case 1
                Rfilt.Focus()
            Case 2
                IdxNo.Focus()
            Case 3 To 5
                Oflds(Index - 3).Focus()
            Case 6 To 10
                Fflds(Index - 6).Focus()
            Case 11 To 15
                Ffilt(Index - 11).Focus()
            Case 16 To 20
                ' A disabled Fpars box cannot take focus, so the method returns before F3 is sent
                ' and no lookup starts.
                If Not Fpars(Index - 16).Enabled Then Exit Sub
                Fpars(Index - 16).Focus()
        End Select
        ' F3 is sent after the focus change, because Activated later reads the active control's
        ' name to decide where the pick goes.
        RepYpDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Flen_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Flen.Enter
        Dim Index As Short = Flen.GetIndex(eventSender)
        ' Selecting the whole text lets typing replace the old value.
        Flen(Index).SelectionStart = 0
        Flen(Index).SelectionLength = Flen(Index).MaxLength
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Flen_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Flen.Leave
        Dim Index As Short = Flen.GetIndex(eventSender)
        ' A column with no field gets length 0.
        If Trim(Fflds(Index).Text) = "" Then
            Flen(Index).Text = "0"
        Else
            FixNumTxt(Flen(Index), 0, False)
            ' FindFld resolves the field name into FileNo and FldNo, which index Rep below.
            FindFld(Fflds(Index).Text, FileNo, FldNo)
            ' And binds tighter than Or, so this reads (entry above FldLen And type 0) Or entry 0.
            ' With FldLen 30, an entry of 50 or 0 on a type-0 field becomes 30. An entry of 0 is
            ' reset for any type, but 50 on another type stays.
            If Rep(FileNo).FldLen(FldNo) < Val(Trim(Flen(Index).Text)) And Rep(FileNo).FldType(FldNo) = 0 Or Val(Trim(Flen(Index).Text)) = 0 Then
                Flen(Index).Text = Rep(FileNo).FldLen(FldNo)
            End If
            ' This second cap applies only to type-0 fields that have repeats in both the field
            ' data and Frep. It can lower the first result further: with FldRepLen 10, an entry of
            ' 30 and Frep 2, the length becomes 10.
            If Rep(FileNo).FldRepLen(FldNo) < Val(Trim(Flen(Index).Text)) And Rep(FileNo).FldType(FldNo) = 0 And Rep(FileNo).FldRep(FldNo) <> 0 And Val(Trim(Frep(Index).Text)) <> 0 Then
                Flen(Index).Text = Rep(FileNo).FldRepLen(FldNo)
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Fdec_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fdec.Enter
        Dim Index As Short = Fdec.GetIndex(eventSender)
        Fdec(Index).SelectionStart = 0
        Fdec(Index).SelectionLength = Fdec(Index).MaxLength
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Fdec_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fdec.Leave
        Dim Index As Short = Fdec.GetIndex(eventSender)
        If Trim(Fflds(Index).Text) = "" Then
            Fdec(Index).Text = "0"
        Else
            FixNumTxt(Fdec(Index), 0, False)
            FindFld(Fflds(Index).Text, FileNo, FldNo)
            ' Decimals are capped at the field's FldDec.
            If Rep(FileNo).FldDec(FldNo) < Val(Trim(Fdec(Index).Text)) Then
                Fdec(Index).Text = Rep(FileNo).FldDec(FldNo)
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Frep_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Frep.TextChanged
        ' Any edit since the box was entered marks the repeat as changed.
        RepChng = True
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Frep_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Frep.Enter
        Dim Index As Short = Frep.GetIndex(eventSender)
        ' Cleared on entry, so Leave re-checks the repeat only after the user types. Selecting
        ' text does not raise TextChanged.
        RepChng = False
        Frep(Index).SelectionStart = 0
        Frep(Index).SelectionLength = Frep(Index).MaxLength
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Frep_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Frep.Leave
        Dim Index As Short = Frep.GetIndex(eventSender)
        If Trim(Fflds(Index).Text) = "" Then
            Frep(Index).Text = "0"
        Else
            FixNumTxt(Frep(Index), 0, False)
            ' An unedited repeat leaves Flen as it is.
            If RepChng Then
                FindFld(Fflds(Index).Text, FileNo, FldNo)
                ' A repeat above the field's maximum, or on a field without repeats, becomes 0.
                ' Flen then follows: with FldRep 4 and an entry of 6, Frep becomes 0 and Flen
                ' becomes FldLen.
                If Rep(FileNo).FldRep(FldNo) < Val(Trim(Frep(Index).Text)) Or Rep(FileNo).FldRep(FldNo) = 0 Then
                    Frep(Index).Text = "0"
                End If
                If Val(Frep(Index).Text) <> 0 Then
                    Flen(Index).Text = Rep(FileNo).FldRepLen(FldNo)
                Else
                    Flen(Index).Text = Rep(FileNo).FldLen(FldNo)
                End If
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub RepYpDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A minimized form skips all pick handling and focus changes.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' The first five characters of the active control's name decide which box receives the
            ' pick.
            Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
                Case "Rfilt"
                    ' Rfilt_Leave runs so a picked filter gets the same handling as a typed one.
                    If Trim(Gcode(21)) <> "" Then
                        Rfilt.Text = Trim(Gcode(21))
                        Rfilt_Leave(Rfilt, New System.EventArgs())
                    End If
                    IdxNo.Focus()
                Case "IdxNo"
                    If ScrSel <> 0 Then
                        IdxNo.Text = ScrSel
                        ' IdxEpil holds 21-character entries with 20-character names: ScrSel 3
                        ' reads 20 characters from position 43. Choosing an index clears the order
                        ' fields.
                        IdxLekt.Text = Mid(IdxEpil, (ScrSel - 1) * 21 + 1, 20)
                        Oflds(0).Text = ""
                        Oflds(1).Text = ""
                        Oflds(2).Text = ""
                        OrdYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
                        OrdType.CheckState = System.Windows.Forms.CheckState.Checked
                    End If
                    IdxYpo.Focus()
                Case "Oflds"
                    Dim Index As Short = Oflds.GetIndex(Me.ActiveControl)
                    If ScrSel <> 0 Then
                        ' Choosing an order field clears the index choice, so index ordering and
                        ' explicit order fields exclude each other.
                        IdxNo.Text = "0"
                        IdxLekt.Text = ""
                        IdxYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
                        ' FldEpil holds 24-character entries with the name at offset 3: ScrSel 2
                        ' reads from position 28.
                        Oflds(Index).Text = Mid(FldEpil, (ScrSel - 1) * 24 + 4, 20)
                        FindFld(Oflds(Index).Text, FileNo, FldNo)
                        ' Only fields of file 0 without repeats are kept; any other pick is
                        ' blanked.
                        If FileNo > 0 Or Rep(FileNo).FldRep(FldNo) <> 0 Then Oflds(Index).Text = ""
                    End If
                    ' Order fields 0 and 1 move on to the next one, and field 2 moves to OrdYpo.
                    If Index <= 1 Then
                        Oflds(Index + 1).Focus()
                    Else
                        OrdYpo.Focus()
                    End If
                Case "Fflds"
                    Dim Index As Short = Fflds.GetIndex(Me.ActiveControl)
                    If ScrSel <> 0 Then
                        ' A picked field resets the whole column: the title becomes the field
                        ' name, length and decimals come from Rep, filter and parameters are
                        ' cleared, the total is unchecked and the first attribute is selected.
                        Fflds(Index).Text = Mid(FldEpil, (ScrSel - 1) * 24 + 4, 20)
                        FindFld(Fflds(Index).Text, FileNo, FldNo)
                        Ftit(Index).Text = Mid(FldEpil, (ScrSel - 1) * 24 + 4, 20)
                        Flen(Index).Text = Rep(FileNo).FldLen(FldNo)
                        Fdec(Index).Text = Rep(FileNo).FldDec(FldNo)
                        Ffilt(Index).Text = ""
                        Fpars(Index).Text = ""
                        Ftot(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
                        Fattr(Index).SelectedIndex = 0
                        ' Parameters are enabled only for fields of file 14, and SaveDets is
                        ' called for such a field.
                        Fpars(Index).Enabled = (FileNo = 14)
                        If FileNo = 14 Then SaveDets()
                    End If
                    Ftit(Index).Focus()
                Case "Ffilt"
                    Dim Index As Short = Ffilt.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(21)) <> "" Then
                        Ffilt(Index).Text = Trim(Gcode(21))
                        Ffilt_Leave(Ffilt(Index), New System.EventArgs())
                    End If
                    If Fpars(Index).Enabled Then
                        Fpars(Index).Focus()
                    Else
                        ' Columns 0–3 move to the next column's field box, and column 4 moves to
                        ' Rper.
                        If Index <= 3 Then
                            Fflds(Index + 1).Focus()
                        Else
                            Rper.Focus()
                        End If
                    End If
                Case "Fpars"
                    Dim Index As Short = Fpars.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(22)) <> "" Then
                        Fpars(Index).Text = Trim(Gcode(22))
                        Fpars_Leave(Fpars(Index), New System.EventArgs())
                    End If
                    If Index <= 3 Then
                        Fflds(Index + 1).Focus()
                    Else
                        Rper.Focus()
                    End If
            End Select
            ' The pick has been used, so a later activation leaves the fields and focus as they are.
            KeyPr = -1
        End If
        ' KeyPr is 0 only before any pick, because a consumed pick sets it to -1. Rcode is
        ' disabled in modes 2 and 3, so focus then goes to Rper.
        If KeyPr = 0 Then
            If Not Rcode.Enabled Then
                Rper.Focus()
            Else
                Rcode.Focus()
            End If
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' VB evaluates = before Not. Clicking any control except a Find control or a button
        ' reactivates the form.
        If Not Microsoft.VisualBasic.Left(sender.Name, 4) = "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub RepYpDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrLoad
        ' Walks the tab order with GetNextControl, which includes nested controls, so that every
        ' control gets ForAll_Click.
        Dim CtrlList As New List(Of Control)
        Dim NextCtrl As Control = Me.GetNextControl(Me, True)
        CtrlList.Add(NextCtrl)
        While NextCtrl IsNot Nothing
            NextCtrl = Me.GetNextControl(NextCtrl, True)
            If NextCtrl IsNot Nothing Then
                CtrlList.Add(NextCtrl)
            End If
        End While
        For Each stcCtrl As Control In CtrlList
            AddHandler stcCtrl.Click, AddressOf ForAll_Click
        Next
        Orfile = -1
        KeyPr = 0
        KeysEnable = True
        PageNo = 0
        FixFrm()
        ' Pos 255 centres the form in the main client area. Any other value uses the saved
        ' position, converted from twips to pixels.
        FindNextWind(False, Pos)
        If Pos = 255 Then
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            Me.Left = CInt(VB6.TwipsToPixelsX(WinPos(1, Pos).Left))
            Me.Top = CInt(VB6.TwipsToPixelsY(WinPos(1, Pos).Top))
        End If
        FixColors(CType(Me, System.Windows.Forms.Form))
        ' The mode in Ergasia(20) is 1 insert, 2 change, 3 delete or 4 copy. The Greek button
        ' label also forms the caption.
        Select Case Ergasia(20)
            Case 1 : SaveBut.Text = "Εισαγωγή"
            Case 2 : SaveBut.Text = "Μεταβολή"
            Case 3 : SaveBut.Text = "Διαγραφή"
            Case 4 : SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Report"
        CountCtrls(Me, FldCnt)
        InitRepDet(DtRep)
        If Ergasia(20) <> 1 Then
            ' Every mode except insert loads the row whose code is Gcode(20). Single quotes are
            ' doubled so the code stays one SQL literal.
            AdoRslt.Open("Select * From Rep Where Rcode='" & Replace(Gcode(20), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
            If AdoRslt.RecordCount > 0 Then
                ' Copy mode leaves Rcode empty so a new code can be entered.
                If Ergasia(20) <> 4 Then Rcode.Text = Trim(AdoRslt.Fields(0).Value)
                Rper.Text = Trim(AdoRslt.Fields(1).Value)
                Rfile.SelectedIndex = CInt(CStr(AdoRslt.Fields(2).Value))
                ' LoadRep takes the file index plus 1 and fills FldEpil and IdxEpil, which the
                ' pick handling reads.
                LoadRep(AdoRslt.Fields(2).Value + 1, FldEpil, IdxEpil)
                Rtit.Text = Trim(AdoRslt.Fields(3).Value)
                Rfilt.Text = Trim(AdoRslt.Fields(4).Value)
                LoadFilt(Rfilt, RfiltLekt)
                IdxNo.Text = AdoRslt.Fields(5).Value
                ' Stored index and field numbers are 1-based, with 0 meaning none.
                If AdoRslt.Fields(5).Value <> 0 Then IdxLekt.Text = Rep(0).IdxName(AdoRslt.Fields(5).Value - 1)
                IdxYpo.CheckState = AdoRslt.Fields(6).Value
                ' Each order field is stored as a file and field pair: Fields(7)=1 with
                ' Fields(8)=3 gives Rep(0).FldName(2, 0).
                If AdoRslt.Fields(7).Value <> 0 And AdoRslt.Fields(8).Value <> 0 Then Oflds(0).Text = Rep(AdoRslt.Fields(7).Value - 1).FldName(AdoRslt.Fields(8).Value - 1, 0)
                If AdoRslt.Fields(9).Value <> 0 And AdoRslt.Fields(10).Value <> 0 Then Oflds(1).Text = Rep(AdoRslt.Fields(9).Value - 1).FldName(AdoRslt.Fields(10).Value - 1, 0)
                If AdoRslt.Fields(11).Value <> 0 And AdoRslt.Fields(12).Value <> 0 Then Oflds(2).Text = Rep(AdoRslt.Fields(11).Value - 1).FldName(AdoRslt.Fields(12).Value - 1, 0)
                OrdYpo.CheckState = AdoRslt.Fields(13).Value
                OrdType.CheckState = AdoRslt.Fields(14).Value
                LoadRepDet(CStr(AdoRslt.Fields(0).Value), DtRep)
                LoadDets()
            Else
                ' For a missing report, the close is queued with BeginInvoke so it runs after Load
                ' returns.
                ErrMess(8, "", "", 0)
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            ' Insert mode starts with no file, no index and zeroed column settings.
            Rfile.SelectedIndex = -1
            IdxNo.Text = "0"
            For I = 0 To 4
                Flen(I).Text = "0"
                Fdec(I).Text = "0"
                Frep(I).Text = "0"
                Fattr(I).SelectedIndex = 0
            Next I
        End If
        ' The code is editable only when inserting or copying, and the file only when inserting.
        Rcode.Enabled = (Ergasia(20) = 1 Or Ergasia(20) = 4)
        Rfile.Enabled = (Ergasia(20) = 1)
        On Error GoTo 0
        Exit Sub
ErrLoad:
        ' Resume Next shows each error and continues loading at the next statement.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub
    '--------------------------------------------------------------------------------
End Class
