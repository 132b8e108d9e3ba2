' Handles the keys and control events of a form that edits one report definition: a header (code,
' title, source file, filter, index and up to three sort fields) and 30 column slots shown five at
' a time over pages 0 to 5. The DtRep arrays hold all 30 slots. LoadDets copies the current page's
' five slots into the row controls, and SaveDets is called before paging, inserting, deleting or
' saving so that edits on screen reach DtRep first. SaveBut_Click writes the header with SQL
' through MisCon and the slots through SaveRepDet. The shared KeysEnable flag stops arrow and page
' navigation while a drop-down list is open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class RepYpDt
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Handled keys leave KeyCode at 0, and the value is copied to KeyPr at the end. Other code can
    ''' read KeyPr to tell whether a key was already consumed.
    ''' </summary>
    Private Sub RepYpDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            ' Enter always moves on and also sets KeysEnable to True again. This recovers
            ' navigation if a drop-down closed without its Leave event.
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
                KeysEnable = True
            Case System.Windows.Forms.Keys.Down
                ' KeysEnable is False while a Fattr or Rfile list is dropped down, so the list
                ' gets the arrow keys instead of the form.
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.Up
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                End If
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                If KeysEnable Then
                    If PageNo > 0 Then
                        ' The current page is saved into DtRep before PageNo changes, otherwise
                        ' edits on the page being left would be lost when LoadDets redraws the
                        ' rows.
                        SaveDets()
                        PageNo = PageNo - 1
                        LoadDets()
                        Fflds(0).Focus()
                        FixFrm()
                    End If
                End If
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                If KeysEnable Then
                    ' The upper bound of 5 gives six pages of five rows, which matches the 30
                    ' slots (0 to 29) used throughout.
                    If PageNo < 5 Then
                        SaveDets()
                        PageNo = PageNo + 1
                        LoadDets()
                        Fflds(0).Focus()
                        FixFrm()
                    End If
                End If
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.Insert
                eventArgs.Handled = True
                Dim ICur As Short
                ' Inserting a blank sort field only happens when the third one (Oflds(2)) is
                ' empty, so the shift loses nothing. For ICur 0 the loop copies 1 to 2 and then 0
                ' to 1 before clearing slot 0.
                If VB.Left(Me.ActiveControl.Name, 5) = "Oflds" And Trim(Oflds(2).Text) = "" Then
                    ICur = Oflds.GetIndex(Me.ActiveControl)
                    For I = 1 To ICur Step -1
                        Oflds(I + 1).Text = Oflds(I).Text
                    Next
                    Oflds(ICur).Text = ""
                End If
                ' Inserting a column needs the last slot (29) to be free, because every slot from
                ' the cursor onward moves down by one.
                If VB.Left(Me.ActiveControl.Name, 5) = "Fflds" And DtRep.RfileNo(29) = 0 Then
                    ICur = Fflds.GetIndex(Me.ActiveControl)
                    Dim ICurAbs As Byte
                    SaveDets()
                    ' Converts the page-relative row to an absolute slot. For example, page 2, row
                    ' 3 gives 2*5+3 = 13, so slots 13..28 move to 14..29 and slot 13 becomes
                    ' blank.
                    ICurAbs = PageNo * 5 + ICur
                    ' The loop runs downward so each slot is copied before it is overwritten. All
                    ' ten parallel DtRep arrays must move together to keep a column's settings
                    ' aligned.
                    For I = 28 To ICurAbs Step -1
                        DtRep.RfileNo(I + 1) = DtRep.RfileNo(I)
                        DtRep.RfldNo(I + 1) = DtRep.RfldNo(I)
                        DtRep.RfldTit(I + 1) = DtRep.RfldTit(I)
                        DtRep.RfldLen(I + 1) = DtRep.RfldLen(I)
                        DtRep.RfldDec(I + 1) = DtRep.RfldDec(I)
                        DtRep.RfldRep(I + 1) = DtRep.RfldRep(I)
                        DtRep.RfldFilt(I + 1) = DtRep.RfldFilt(I)
                        DtRep.RfldPars(I + 1) = DtRep.RfldPars(I)
                        DtRep.RfldTot(I + 1) = DtRep.RfldTot(I)
                        DtRep.RfldAttr(I + 1) = DtRep.RfldAttr(I)
                    Next
                    DtRep.RfileNo(ICurAbs) = 0
                    DtRep.RfldNo(ICurAbs) = 0
                    DtRep.RfldTit(ICurAbs) = ""
                    DtRep.RfldDec(ICurAbs) = 0
                    DtRep.RfldLen(ICurAbs) = 0
                    DtRep.RfldRep(ICurAbs) = 0
                    DtRep.RfldFilt(ICurAbs) = ""
                    DtRep.RfldPars(ICurAbs) = ""
                    DtRep.RfldTot(ICurAbs) = 0
                    DtRep.RfldAttr(ICurAbs) = 0
                    ' The shifted arrays are redrawn so the blank row appears under the cursor.
                    LoadDets()
                End If
            Case System.Windows.Forms.Keys.Delete
                eventArgs.Handled = True
                Dim ICur As Short
                ' Deleting a sort field pulls the later fields up one place and always empties the
                ' third.
                If VB.Left(Me.ActiveControl.Name, 5) = "Oflds" Then
                    ICur = Oflds.GetIndex(Me.ActiveControl)
                    If ICur <> 2 Then
                        For I = ICur To 1
                            Oflds(I).Text = Oflds(I + 1).Text
                        Next
                    End If
                    Oflds(2).Text = ""
                End If
                If VB.Left(Me.ActiveControl.Name, 5) = "Fflds" Then
                    ICur = Fflds.GetIndex(Me.ActiveControl)
                    Dim ICurAbs As Byte
                    SaveDets()
                    ' The slots after ICurAbs move up by one, and slot 29 is then cleared. The
                    ' total stays at 30, with the freed entry at the end.
                    ICurAbs = PageNo * 5 + ICur
                    If ICur <> 29 Then
                        For I = ICurAbs To 28
                            DtRep.RfileNo(I) = DtRep.RfileNo(I + 1)
                            DtRep.RfldNo(I) = DtRep.RfldNo(I + 1)
                            DtRep.RfldTit(I) = DtRep.RfldTit(I + 1)
                            DtRep.RfldLen(I) = DtRep.RfldLen(I + 1)
                            DtRep.RfldDec(I) = DtRep.RfldDec(I + 1)
                            DtRep.RfldRep(I) = DtRep.RfldRep(I + 1)
                            DtRep.RfldFilt(I) = DtRep.RfldFilt(I + 1)
                            DtRep.RfldPars(I) = DtRep.RfldPars(I + 1)
                            DtRep.RfldTot(I) = DtRep.RfldTot(I + 1)
                            DtRep.RfldAttr(I) = DtRep.RfldAttr(I + 1)
                        Next
                    End If
                    DtRep.RfileNo(29) = 0
                    DtRep.RfldNo(29) = 0
                    DtRep.RfldTit(29) = ""
                    DtRep.RfldDec(29) = 0
                    DtRep.RfldLen(29) = 0
                    DtRep.RfldRep(29) = 0
                    DtRep.RfldFilt(29) = ""
                    DtRep.RfldPars(29) = ""
                    DtRep.RfldTot(29) = 0
                    DtRep.RfldAttr(29) = 0
                    LoadDets()
                End If
            Case System.Windows.Forms.Keys.F1
                eventArgs.Handled = True
                LoadHelp()
            Case System.Windows.Forms.Keys.F3
                eventArgs.Handled = True
                ' The F3 pickers depend on a chosen source file, because their lists (FldEpil,
                ' IdxEpil) are loaded for that file.
                If Rfile.SelectedIndex = -1 Then Exit Sub
                Dim L, T As Short
                Dim ICur As Short
                Select Case VB.Left(Me.ActiveControl.Name, 5)
                    Case "Rfilt"
                        RepFiltSrch.MdiParent = Main
                        RepFiltSrch.Show()
                    Case "IdxNo"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        ' The picker is placed at the active control's position. The form position
                        ' and the control offset are both converted from pixels to twips and
                        ' added, then passed to InitScroll as Short values.
                        L = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(IdxNo.Left))
                        T = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(IdxNo.Top))
                        Lbscroll.InitScroll(L, T, "Επιλογή Ταξινόμησης", IdxEpil, False)
                    Case "Oflds"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        ICur = Oflds.GetIndex(Me.ActiveControl)
                        L = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Oflds(ICur).Left))
                        T = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Oflds(ICur).Top))
                        Lbscroll.InitScroll(L, T, "Επιλογή Ταξινόμησης", FldEpil, False)
                    Case "Fflds"
                        Lbscroll.MdiParent = Main
                        Lbscroll.Show()
                        ICur = Fflds.GetIndex(Me.ActiveControl)
                        L = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(Fflds(ICur).Left))
                        T = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(Fflds(ICur).Top))
                        Lbscroll.InitScroll(L, T, "Επιλογή Πεδίου", FldEpil, False)
                    Case "Ffilt"
                        RepFiltSrch.MdiParent = Main
                        RepFiltSrch.Show()
                    Case "Fpars"
                        RepParsSrch.MdiParent = Main
                        RepParsSrch.Show()
                End Select
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                ' F10 goes through the same path as the Save button, including its validation.
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        KeyPr = KeyCode
    End Sub
    Private Sub RepYpDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' A Pos of 255 means the form has no WinPos entry. Otherwise its stored top and left are
        ' reset to 0 on close.
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If
        AdoRslt = Nothing
    End Sub
    Private Sub Ftit_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ftit.Leave
        Dim Index As Short = Ftit.GetIndex(eventSender)
        ' A title without a field is cleared. A field with no title gets the field's text as its
        ' default title.
        If Trim(Fflds(Index).Text) = "" Then
            Ftit(Index).Text = ""
        Else
            If Trim(Ftit(Index).Text) = "" Then
                Ftit(Index).Text = Fflds(Index).Text
            End If
        End If
    End Sub
    Private Sub Ffilt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ffilt.Leave
        Dim Index As Short = Ffilt.GetIndex(eventSender)
        ' A filter is kept only on a row that has a field. LoadFilt then refreshes the description
        ' shown in FfiltLekt.
        If Trim(Fflds(Index).Text) = "" Then Ffilt(Index).Text = ""
        LoadFilt(Ffilt(Index), FfiltLekt(Index))
    End Sub
    Private Sub Fpars_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fpars.Leave
        Dim Index As Short = Fpars.GetIndex(eventSender)
        ' Parameters are only valid for columns whose file number is 15. This matches LoadDets,
        ' which enables Fpars only for that file. The slot is read from DtRep, so it reflects the
        ' last load or save.
        If Trim(Fflds(Index).Text) = "" Or DtRep.RfileNo(PageNo * 5 + Index) <> 15 Then Fpars(Index).Text = ""
        LoadPars(Fpars(Index), FparsLekt(Index))
    End Sub
    Private Sub Ftot_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ftot.CheckStateChanged
        Dim Index As Short = Ftot.GetIndex(eventSender)
        ' Unchecking needs no test. A check is undone unless the field's type, looked up through
        ' FindFld into FileNo and FldNo, is 1.
        If Ftot(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Exit Sub
        FindFld(Fflds(Index).Text, FileNo, FldNo)
        If Rep(FileNo).FldType(FldNo) <> 1 Then Ftot(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub
    Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
        LoadHelp()
    End Sub
    Private Sub IdxNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxNo.Leave
        ' Index numbers run 1 to 3 and map to IdxName entries 0 to 2. A number above 3 resets to
        ' 0, meaning no index.
        If Val(IdxNo.Text) > 3 Then
            IdxNo.Text = "0"
            IdxLekt.Text = ""
        End If
        If Val(IdxNo.Text) <> 0 Then
            ' Choosing a named index clears the three sort fields and resets the sort options, so
            ' an index and sort fields are never both set from here. An unnamed index number falls
            ' back to 0.
            If Trim(Rep(0).IdxName(Val(IdxNo.Text) - 1)) <> "" Then
                IdxLekt.Text = Trim(Rep(0).IdxName(Val(IdxNo.Text) - 1))
                Oflds(0).Text = ""
                Oflds(1).Text = ""
                Oflds(2).Text = ""
                OrdYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
                OrdType.CheckState = System.Windows.Forms.CheckState.Checked
            Else
                IdxNo.Text = "0"
            End If
        End If
        If Val(Trim(IdxNo.Text)) = 0 Then IdxLekt.Text = ""
    End Sub
    Private Sub IdxNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxNo.Enter
        ' Selecting the whole content on entry lets a typed digit replace the old value.
        IdxNo.SelectionStart = 0
        IdxNo.SelectionLength = IdxNo.MaxLength
    End Sub
    Private Sub IdxYpo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxYpo.CheckStateChanged
        If IdxYpo.CheckState = System.Windows.Forms.CheckState.Checked Then
            IdxYpo.Text = "Ναι"
        Else
            IdxYpo.Text = "Οχι"
        End If
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        ' Keys.Next is the PageDown value, so the button pages forward under the same KeysEnable
        ' check and page bound as the key.
        RepYpDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.Next))
    End Sub
    Private Sub OrdType_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OrdType.CheckStateChanged
        If OrdType.CheckState = System.Windows.Forms.CheckState.Checked Then
            OrdType.Text = "Αύξουσα"
        Else
            OrdType.Text = "Φθίνουσα"
        End If
    End Sub
    Private Sub OrdYpo_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OrdYpo.CheckStateChanged
        If OrdYpo.CheckState = System.Windows.Forms.CheckState.Checked Then
            OrdYpo.Text = "Ναι"
        Else
            OrdYpo.Text = "Οχι"
        End If
    End Sub
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        ' Keys.Prior equals PageUp, so the button shares the key's page-back logic.
        RepYpDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.Prior))
    End Sub
    Private Sub Rfilt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rfilt.Leave
        LoadFilt(Rfilt, RfiltLekt)
    End Sub
    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim OrdFl(2), OrdFld(2) As Byte
        ' The code, period, title and a chosen source file are required before anything is saved.
        If Trim(Rcode.Text) = "" Or Trim(Rper.Text) = "" Or Rfile.SelectedIndex = -1 Or Trim(Rtit.Text) = "" Then
            Call ErrMess(11, "", "", 0)
            Exit Sub
        End If
        SaveDets()
        Dim Lth As Short
        Lth = 0
        Dim Stop1 As Boolean
        Stop1 = False
        ' Estimates the printed line width. Each used slot adds the larger of its trimmed title
        ' length and its field length, plus 1 separator. A title "Price" (5) with length 10 adds
        ' 11, and a title "Description" (11) with length 8 adds 12. More than 232 in total is
        ' rejected.
        For I = 0 To 29
            If DtRep.RfileNo(I) <> 0 And DtRep.RfldNo(I) <> 0 Then
                If Len(Trim(DtRep.RfldTit(I))) > DtRep.RfldLen(I) Then
                    Lth = Lth + VB.Len(Trim(DtRep.RfldTit(I))) + 1
                Else
                    Lth = Lth + DtRep.RfldLen(I) + 1
                End If
            End If
        Next I
        If Lth > 232 Then
            Call ErrMess(31, "", "", 0)
            Exit Sub
        End If
        ' Sort fields are stored as 1-based file and field numbers, with 0 meaning unused. That is
        ' why 1 is added to the values FindFld returns.
        For I = 0 To 2
            OrdFl(I) = 0
            OrdFld(I) = 0
            If Trim(Oflds(I).Text) <> "" Then
                FindFld(Oflds(I).Text, FileNo, FldNo)
                OrdFl(I) = FileNo + 1
                OrdFld(I) = FldNo + 1
            End If
        Next
        On Error GoTo ErrP
        ' Ergasia(20) selects the operation. 1 and 4 insert, 2 updates by Rcode, and 3 deletes the
        ' header and all its detail rows. Single quotes in text are doubled so they fit inside the
        ' SQL string literals.
        Select Case Ergasia(20)
            Case 1, 4
                MisCon.Execute("Insert Into Rep (Rcode,Rper,Rfile,Rtit,Rfilt,IdxNo,IdxYpo,OrdFl1,OrdFld1,OrdFl2,OrdFld2,OrdFl3,OrdFld3,OrdYpo,OrdType) " & "Values ('" & Replace(Rcode.Text, "'", "''") & "','" & Replace(Rper.Text, "'", "''") & "'," & Rfile.SelectedIndex & ",'" & Replace(Rtit.Text, "'", "''") & "','" & Replace(Rfilt.Text, "'", "''") & "'," & Val(IdxNo.Text) & "," & IdxYpo.CheckState & "," & OrdFl(0) & "," & OrdFld(0) & "," & OrdFl(1) & "," & OrdFld(1) & "," & OrdFl(2) & "," & OrdFld(2) & "," & OrdYpo.CheckState & "," & OrdType.CheckState & ")")
                ' Stop1 is set by the error handler when the insert fails with the code tested
                ' below. In that case the detail rows are not written.
                If Not Stop1 Then SaveRepDet(Rcode.Text, DtRep)
            Case 2
                MisCon.Execute("Update Rep Set Rper='" & Replace(Rper.Text, "'", "''") & "',Rfile=" & Rfile.SelectedIndex & ",Rtit='" & Replace(Rtit.Text, "'", "''") & "',Rfilt='" & Replace(Rfilt.Text, "'", "''") & "',Idxno=" & Val(IdxNo.Text) & ",Idxypo=" & Val(IdxYpo.CheckState) & ",OrdFl1=" & OrdFl(0) & ",OrdFld1=" & OrdFld(0) & ",OrdFl2=" & OrdFl(1) & ",OrdFld2=" & OrdFld(1) & ",OrdFl3=" & OrdFl(2) & ",OrdFld3=" & OrdFld(2) & ",OrdYpo=" & OrdYpo.CheckState & ",OrdType=" & OrdType.CheckState & " Where Rcode='" & Replace(Rcode.Text, "'", "''") & "'")
                SaveRepDet(Rcode.Text, DtRep)
            Case 3
                MisCon.Execute("Delete From Rep Where Rcode='" & Replace(Rcode.Text, "'", "''") & "'")
                MisCon.Execute("Delete From RepDet Where Rcode='" & Replace(Rcode.Text, "'", "''") & "'")
        End Select
        On Error GoTo 0
        ' After a failure flagged through Stop1, the form stays open so the user can change the
        ' code and try again.
        If Not Stop1 Then Call Me.Close()
        Exit Sub
ErrP:
        ' Any other error is only shown, and execution resumes at the next statement, so the
        ' following steps still run.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
            Stop1 = True
            Resume Next
        End If
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    Private Sub Fattr_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fattr.DropDown
        ' While the attribute list is dropped down, Up and Down stay with the list.
        KeysEnable = False
    End Sub
    Private Sub Fattr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Fattr.Leave
        KeysEnable = True
    End Sub
    Private Sub Rfile_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rfile.DropDown
        KeysEnable = False
    End Sub
    Private Sub Rfile_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Rfile.Leave
        KeysEnable = True
        ' Orfile holds the previously chosen file. Only a real change reloads the field and index
        ' lists, with the file number passed 1-based. It also blanks every column slot, returns to
        ' page 0 and clears the index and sort fields, because they refer to the old file's
        ' fields.
        If Orfile <> Rfile.SelectedIndex Then
            LoadRep(Rfile.SelectedIndex + 1, FldEpil, IdxEpil)
            InitRepDet(DtRep)
            PageNo = 0
            IdxNo.Text = "0"
            IdxLekt.Text = ""
            Oflds(0).Text = ""
            Oflds(1).Text = ""
            Oflds(2).Text = ""
            LoadDets()
        End If
        Orfile = Rfile.SelectedIndex
    End Sub
    ''' <summary>
    ''' Each of the five rows is first reset to empty values, so rows whose slot is unused show
    ''' blank rather than leftovers from the previous page.
    ''' </summary>
    Private Sub LoadDets()
        For I = 0 To 4
            Fflds(I).Text = ""
            Ftit(I).Text = ""
            Flen(I).Text = CStr(0)
            Fdec(I).Text = CStr(0)
            Frep(I).Text = CStr(0)
            Ffilt(I).Text = ""
            Fpars(I).Text = ""
            Ftot(I).CheckState = System.Windows.Forms.CheckState.Unchecked
            Fattr(I).SelectedIndex = 0
            FfiltLekt(I).Text = ""
            FparsLekt(I).Text = ""
            ' A slot counts as used only when both its file and field numbers are non-zero. Both
            ' are 1-based, hence the -1 when indexing Rep and FldName. On page 1, row 2 reads slot
            ' 7.
            If DtRep.RfileNo(PageNo * 5 + I) <> 0 And DtRep.RfldNo(PageNo * 5 + I) <> 0 Then
                Fflds(I).Text = Rep(DtRep.RfileNo(PageNo * 5 + I) - 1).FldName(DtRep.RfldNo(PageNo * 5 + I) - 1, 0)
                Ftit(I).Text = Trim(DtRep.RfldTit(PageNo * 5 + I))
                Flen(I).Text = CStr(DtRep.RfldLen(PageNo * 5 + I))
                Fdec(I).Text = CStr(DtRep.RfldDec(PageNo * 5 + I))
                Frep(I).Text = CStr(DtRep.RfldRep(PageNo * 5 + I))
                Ffilt(I).Text = DtRep.RfldFilt(PageNo * 5 + I)
                ' The filter and parameter descriptions are refreshed from the loaded codes, as
                ' the Leave handlers do after manual edits.
                LoadFilt(Ffilt(I), FfiltLekt(I))
                Fpars(I).Text = DtRep.RfldPars(PageNo * 5 + I)
                LoadPars(Fpars(I), FparsLekt(I))
                Ftot(I).CheckState = DtRep.RfldTot(PageNo * 5 + I)
                Fattr(I).SelectedIndex = DtRep.RfldAttr(PageNo * 5 + I)
                ' Parameters are editable only for columns from file number 15, matching the rule
                ' in Fpars_Leave.
                Fpars(I).Enabled = (DtRep.RfileNo(PageNo * 5 + I) = 15)
            End If
        Next I
    End Sub
End Class
