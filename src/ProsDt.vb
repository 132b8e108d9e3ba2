' Edits one row of the Argies table, for the code in Gcode(0) and the year of Sdate, holding four
' groups of amounts split over six two-month periods. Load reads that row into integer arrays
' stored in hundredths, or starts from zeros when no row exists, and picks the period from the
' month of Sdate. The text boxes show only the current period: LoadData copies that period's slice
' of the arrays into them and SaveData copies it back. The Next and Prev buttons call SaveData
' before changing the period and LoadData after it, so edits made in every period are kept.
' SaveBut writes all 108 array values at once as an INSERT or an UPDATE and then closes the form.
Partial Public Class ProsDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Opened with a keyset cursor so RecordCount returns the real row count, since a forward-only
	''' ADO cursor reports -1; it is opened and closed inside Load.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Holds the last key code seen by KeyDown, set to 0 after the keys the form consumes for field
	''' navigation and for F10.
	''' </summary>
	Dim KeyPr As Short
	''' <summary>
	''' ErgNo is 1 when no row exists for this code and year, so SaveBut inserts, and 2 when a row
	''' was found, so it updates. FldCnt is the control count from CountCtrls that Lbmodule uses to
	''' move between fields.
	''' </summary>
	Dim ErgNo, FldCnt As Short
	''' <summary>
	''' Amounts in hundredths for all six periods. Pel, Ptr and Pem hold 4 values per period at
	''' DimNo*4 to DimNo*4+3. Pyp holds 5 per period at DimNo*5 to DimNo*5+4, plus one per period at
	''' 30+DimNo. For the fourth period (DimNo 3) that is Pel(12..15), Pyp(15..19) and Pyp(33).
	''' </summary>
	Dim Pel(23), Ptr(23), Pem(23), Pyp(35) As Integer
	''' <summary>
	''' Current two-month period, 0 to 5; NextBut and PrevBut wrap it in both directions.
	''' </summary>
	Dim DimNo As Byte
	Private Sub ProsDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A minimized activation returns before the fill flag is set, so the boxes are filled on
        ' the first activation while the form is not minimized.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub

        ' The boxes are filled from the arrays on the first activation only, so text typed
        ' since the last SaveData is kept when the form is activated again.
        Static Filled As Boolean
        If Filled Then Exit Sub
        Filled = True
        Call LoadData()
    End Sub

    ''' <summary>
    ''' Shared Click handler that Load attaches to every control: clicking anything except a Button
    ''' or a control whose name starts with Find reactivates the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
	
	Private Sub ProsDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        On Error GoTo L0
        Dim I As Short
        ' Collects the controls by walking the form's tab order with GetNextControl until it
        ' returns Nothing, then hooks ForAll_Click to each one's Click event.
        Dim MyCtrls As New System.Collections.Generic.Dictionary(Of System.Windows.Forms.Control, Object)
        Dim cControl As Control
        Dim CurrentControl As Control
        CurrentControl = Me.GetNextControl(Me, True)
        MyCtrls.Add(CurrentControl, Me)
        Do Until CurrentControl Is Nothing
            CurrentControl = Me.GetNextControl(CurrentControl, True)
            If CurrentControl IsNot Nothing Then MyCtrls.Add(CurrentControl, Me)
        Loop
        For Each cControl In MyCtrls.Keys
            AddHandler cControl.Click, AddressOf ForAll_Click
        Next
        MyCtrls = Nothing
        cControl = Nothing
        CurrentControl = Nothing
        KeyPr = 0
        ' Maps the month of Sdate to a period index: months 1-2 give 0, months 3-4 give 1 and so
        ' on. For example, July (7) gives 3, which the title shows as the 4th period.
        DimNo = 0 : Select Case Month(Sdate)
            Case 1, 2 : DimNo = 0
            Case 3, 4 : DimNo = 1
            Case 5, 6 : DimNo = 2
            Case 7, 8 : DimNo = 3
            Case 9, 10 : DimNo = 4
            Case 11, 12 : DimNo = 5
         End Select

        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        ' Looks up the row for this code and year, with single quotes in the code doubled as SQL
        ' string literals require.
        AdoRslt.Open("Select * From Argies Where Ccode='" & Replace(Gcode(0), "'", "''") & "' And Cetos=" & Year(Sdate), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then
            ErgNo = 2
            SaveBut.Text = "Μεταβολή"
            ' Fields are read by position and fields 0-2 are skipped: 3-26 fill Pel, 27-50 fill
            ' Ptr, 51-74 fill Pem and 75-110 fill Pyp. The table's column order must stay in step
            ' with these offsets.
            For I = 0 To 23
                Pel(I) = CInt(AdoRslt.Fields(I + 3).Value)
                Ptr(I) = CInt(AdoRslt.Fields(I + 27).Value)
                Pem(I) = CInt(AdoRslt.Fields(I + 51).Value)
            Next I
            For I = 0 To 29
                Pyp(I) = CInt(AdoRslt.Fields(I + 75).Value)
            Next I
            Pyp(30) = CInt(AdoRslt.Fields(105).Value)
            Pyp(31) = CInt(AdoRslt.Fields(106).Value)
            Pyp(32) = CInt(AdoRslt.Fields(107).Value)
            Pyp(33) = CInt(AdoRslt.Fields(108).Value)
            Pyp(34) = CInt(AdoRslt.Fields(109).Value)
            Pyp(35) = CInt(AdoRslt.Fields(110).Value)
        Else
            ' With no row yet, everything starts at zero and the save path inserts a new row.
            ErgNo = 1
            SaveBut.Text = "Εισαγωγή"
            For I = 0 To 23
                Pel(I) = 0 : Ptr(I) = 0 : Pem(I) = 0 : Next I
            For I = 0 To 35
                Pyp(I) = 0 : Next I
        End If
        ' The title gets the year and the 1-based period number; DimNo 3, for example, gives (4o
        ' Δίμηνο).
        Me.Text = Me.Text & " (Ετος:" & CStr(Year(Sdate)) & ")(" & CStr(DimNo + 1) & "o Δίμηνο)"
        ' Saving, by button or by F10, is off when Ergasia(0) is 3.
        SaveBut.Enabled = Ergasia(0) <> 3
        AdoRslt.Close()
        On Error GoTo 0
        Exit Sub
' On any error the message is shown and Resume Next continues with the statement after the failing
' one, so the form still opens with whatever was loaded.
L0: 
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next


    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        Me.Close()

    End Sub

    Private Sub ProsDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' Enter and Down move forward through the fields and Up moves back, via Lbmodule and the
        ' active control's TabIndex. PageUp and PageDown switch period like Prev and Next, Escape
        ' closes the form, and F10 saves only while SaveBut is enabled.
        Select Case KeyCode

            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Prior
                eventArgs.Handled = True
                Call PrevBut_Click(PrevBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.Next
                eventArgs.Handled = True
                Call NextBut_Click(NextBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                If SaveBut.Enabled Then Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        KeyPr = KeyCode
    End Sub

    Private Sub Peln_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Peln.Enter
        ' Selects the box's whole text on entry so typing replaces the value; MaxLength serves as
        ' a length that covers all of it.
        Dim Index As Short = Peln.GetIndex(eventSender)
        Peln(Index).SelectionStart = 0 : Peln(Index).SelectionLength = Peln(Index).MaxLength
    End Sub

    Private Sub Peln_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Peln.Leave
        Dim Index As Short = Peln.GetIndex(eventSender)
        ' Each box is passed to FixNumTxt with 2 and True when it loses focus. LoadData calls this
        ' same handler after filling a box, so loaded values get the same treatment.
        Call FixNumTxt(Peln(Index), 2, True)
    End Sub

    Private Sub Ptrn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ptrn.Enter
        Dim Index As Short = Ptrn.GetIndex(eventSender)
        Ptrn(Index).SelectionStart = 0 : Ptrn(Index).SelectionLength = Ptrn(Index).MaxLength
    End Sub

    Private Sub Ptrn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ptrn.Leave
        Dim Index As Short = Ptrn.GetIndex(eventSender)
        Call FixNumTxt(Ptrn(Index), 2, True)
    End Sub

    Private Sub Pemn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pemn.Enter
        Dim Index As Short = Pemn.GetIndex(eventSender)
        Pemn(Index).SelectionStart = 0 : Pemn(Index).SelectionLength = Pemn(Index).MaxLength
    End Sub

    Private Sub Pemn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pemn.Leave
        Dim Index As Short = Pemn.GetIndex(eventSender)
        Call FixNumTxt(Pemn(Index), 2, True)
    End Sub

    Private Sub Pypn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pypn.Enter
        Dim Index As Short = Pypn.GetIndex(eventSender)
        Pypn(Index).SelectionStart = 0 : Pypn(Index).SelectionLength = Pypn(Index).MaxLength
    End Sub

    Private Sub Pypn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pypn.Leave
        Dim Index As Short = Pypn.GetIndex(eventSender)
        Call FixNumTxt(Pypn(Index), 2, True)
    End Sub

    ''' <summary>
    ''' Shows the current period by dividing each stored hundredths value by 100. For example, with
    ''' DimNo 3, Pel(13)=12345 puts 123.45 into Peln(1). The sixth Pyp box takes its value from
    ''' Pyp(30+DimNo).
    ''' </summary>
    Private Sub LoadData()
        Dim I As Short
        For I = 0 To 4
            If I <= 3 Then
                Peln(I).Text = CStr(Pel((DimNo * 4) + I) / 100)
                Peln_Leave(Peln.Item(I), New System.EventArgs())
                Ptrn(I).Text = CStr(Ptr((DimNo * 4) + I) / 100)
                Ptrn_Leave(Ptrn.Item(I), New System.EventArgs())
                Pemn(I).Text = CStr(Pem((DimNo * 4) + I) / 100)
                Pemn_Leave(Pemn.Item(I), New System.EventArgs())
            End If
            Pypn(I).Text = CStr(Pyp((DimNo * 5) + I) / 100)
            Pypn_Leave(Pypn.Item(I), New System.EventArgs())
        Next I
        Pypn(5).Text = CStr(Pyp(DimNo + 30) / 100)
        Pypn_Leave(Pypn.Item(5), New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Reverses LoadData for the current period only. Each box is read with CDbl and multiplied by
    ''' 100 before it is stored in the Integer array, so 123.45 becomes 12345, and 123.456 gives
    ''' 12345.6, which rounds to 12346 on conversion. Text that CDbl can't parse raises an error.
    ''' </summary>
    Private Sub SaveData()
        Dim I As Short
        For I = 0 To 4
            If I <= 3 Then
                Pel((DimNo * 4) + I) = CDbl(Peln(I).Text) * 100
                Ptr((DimNo * 4) + I) = CDbl(Ptrn(I).Text) * 100
                Pem((DimNo * 4) + I) = CDbl(Pemn(I).Text) * 100
            End If
            Pyp((DimNo * 5) + I) = CDbl(Pypn(I).Text) * 100
        Next I
        ' The sixth Pyp box maps to the per-period slot 30+DimNo, not to the five-per-period
        ' block.
        Pyp(DimNo + 30) = CDbl(Pypn(5).Text) * 100
    End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        ' The shown period is stored before DimNo changes; otherwise LoadData would overwrite the
        ' boxes and the edits would be lost.
        Call SaveData()

        If DimNo < 5 Then DimNo = DimNo + 1 Else DimNo = 0
        ' Keeps the first 40 characters of the title and appends the new period label, so anything
        ' after character 40 is replaced.
        Me.Text = Strings.Left(Me.Text, 40) & "(" & CStr(DimNo + 1) & "o Δίμηνο)"
        Call LoadData()
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Call SaveData()
        ' From the first period, Prev wraps to the sixth (DimNo 5), just as Next wraps from 5 back
        ' to 0.
        If DimNo > 0 Then DimNo = DimNo - 1 Else DimNo = 5
        Me.Text = Strings.Left(Me.Text, 40) & "(" & CStr(DimNo + 1) & "o Δίμηνο)"
        Call LoadData()
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click

        ' The current period's boxes are stored first so the statement carries what is on screen;
        ' the other periods already sit in the arrays.
        Call SaveData()
        On Error GoTo L0
        If ErgNo = 1 Then
            ' For a new row, Cargies is written as an empty string and all 108 values follow in
            ' array order. Being integers, they are written without any decimal separator.
            MisCon.Execute("Insert Into Argies (Ccode,Cetos,Cargies,PelAm1,PelFo1,PelXa1,PelOg1,PelAm2,PelFo2,PelXa2,PelOg2,PelAm3,PelFo3,PelXa3,PelOg3,PelAm4,PelFo4,PelXa4,PelOg4,PelAm5,PelFo5,PelXa5,PelOg5,PelAm6,PelFo6,PelXa6,PelOg6,PtrAm1,PtrFo1,PtrXa1,PtrOg1,PtrAm2,PtrFo2,PtrXa2,PtrOg2,PtrAm3,PtrFo3,PtrXa3,PtrOg3,PtrAm4,PtrFo4,PtrXa4,PtrOg4,PtrAm5,PtrFo5,PtrXa5,PtrOg5,PtrAm6,PtrFo6,PtrXa6,PtrOg6,PemAm1,PemFo1,PemXa1,PemOg1,PemAm2,PemFo2,PemXa2,PemOg2,PemAm3,PemFo3,PemXa3,PemOg3,PemAm4,PemFo4,PemXa4,PemOg4,PemAm5,PemFo5,PemXa5,PemOg5,PemAm6,PemFo6,PemXa6,PemOg6,PypAm1,PypFo1,PypXa1,PypOg1,PypOgF1,PypAm2,PypFo2,PypXa2,PypOg2,PypOgF2,PypAm3,PypFo3,PypXa3,PypOg3,PypOgF3,PypAm4,PypFo4,PypXa4,PypOg4,PypOgF4,PypAm5,PypFo5,PypXa5,PypOg5,PypOgF5,PypAm6,PypFo6,PypXa6,PypOg6,PypOgF6,PypEisfAll1,PypEisfAll2,PypEisfAll3,PypEisfAll4,PypEisfAll5,PypEisfAll6) Values ('" & Replace(Gcode(0), "'", "''") & "'," & CStr(Year(Sdate)) & ",''," & CStr(Pel(0)) & "," & CStr(Pel(1)) & "," & CStr(Pel(2)) & "," & CStr(Pel(3)) & "," & CStr(Pel(4)) & "," & CStr(Pel(5)) & "," & CStr(Pel(6)) & "," & CStr(Pel(7)) & "," & CStr(Pel(8)) & "," & CStr(Pel(9)) & "," & CStr(Pel(10)) & "," & CStr(Pel(11)) & "," & CStr(Pel(12)) & "," & CStr(Pel(13)) & "," & CStr(Pel(14)) & "," & CStr(Pel(15)) & "," & CStr(Pel(16)) & "," & CStr(Pel(17)) & "," & CStr(Pel(18)) & "," & CStr(Pel(19)) & "," & CStr(Pel(20)) & "," & CStr(Pel(21)) & "," & CStr(Pel(22)) & "," & CStr(Pel(23)) & "," & CStr(Ptr(0)) & "," & CStr(Ptr(1)) & "," & CStr(Ptr(2)) & "," & CStr(Ptr(3)) & "," & CStr(Ptr(4)) & "," & CStr(Ptr(5)) & "," & CStr(Ptr(6)) & "," & CStr(Ptr(7)) & "," & CStr(Ptr(8)) & "," & CStr(Ptr(9)) & "," & CStr(Ptr(10)) & "," & CStr(Ptr(11)) & "," & CStr(Ptr(12)) & "," & CStr(Ptr(13)) & "," & CStr(Ptr(14)) & "," & CStr(Ptr(15)) & "," & CStr(Ptr(16)) & "," & CStr(Ptr(17)) & "," & CStr(Ptr(18)) & "," & CStr(Ptr(19)) & "," & CStr(Ptr(20)) & "," & CStr(Ptr(21)) & "," & CStr(Ptr(22)) & "," & CStr(Ptr(23)) & "," & CStr(Pem(0)) & "," & CStr(Pem(1)) & "," & CStr(Pem(2)) & "," & CStr(Pem(3)) & "," & CStr(Pem(4)) & "," & CStr(Pem(5)) & "," & CStr(Pem(6)) & "," & CStr(Pem(7)) & "," & CStr(Pem(8)) & "," & CStr(Pem(9)) & "," & CStr(Pem(10)) & "," & CStr(Pem(11)) & "," & CStr(Pem(12)) & "," & CStr(Pem(13)) & "," & CStr(Pem(14)) & "," & CStr(Pem(15)) & "," & CStr(Pem(16)) & "," & CStr(Pem(17)) & "," & CStr(Pem(18)) & "," & CStr(Pem(19)) & "," & CStr(Pem(20)) & "," & CStr(Pem(21)) & "," & CStr(Pem(22)) & "," & CStr(Pem(23)) & "," & CStr(Pyp(0)) & "," & CStr(Pyp(1)) & "," & CStr(Pyp(2)) & "," & CStr(Pyp(3)) & "," & CStr(Pyp(4)) & "," & CStr(Pyp(5)) & "," & CStr(Pyp(6)) & "," & CStr(Pyp(7)) & "," & CStr(Pyp(8)) & "," & CStr(Pyp(9)) & "," & CStr(Pyp(10)) & "," & CStr(Pyp(11)) & "," & CStr(Pyp(12)) & "," & CStr(Pyp(13)) & "," & CStr(Pyp(14)) & "," & CStr(Pyp(15)) & "," & CStr(Pyp(16)) & "," & CStr(Pyp(17)) & "," & CStr(Pyp(18)) & "," & CStr(Pyp(19)) & "," & CStr(Pyp(20)) & "," & CStr(Pyp(21)) & "," & CStr(Pyp(22)) & "," & CStr(Pyp(23)) & "," & CStr(Pyp(24)) & "," & CStr(Pyp(25)) & "," & CStr(Pyp(26)) & "," & CStr(Pyp(27)) & "," & CStr(Pyp(28)) & "," & CStr(Pyp(29)) & "," & CStr(Pyp(30)) & "," & CStr(Pyp(31)) & "," & CStr(Pyp(32)) & "," & CStr(Pyp(33)) & "," & CStr(Pyp(34)) & "," & CStr(Pyp(35)) & ")")
        Else
            ' For an existing row, every amount column is updated, matched by the same code and
            ' year that Load used to find it.
            MisCon.Execute("Update Argies Set PelAm1=" & CStr(Pel(0)) & ",PelFo1=" & CStr(Pel(1)) & ",PelXa1=" & CStr(Pel(2)) & ",PelOg1=" & CStr(Pel(3)) & ",PelAm2=" & CStr(Pel(4)) & ",PelFo2=" & CStr(Pel(5)) & ",PelXa2=" & CStr(Pel(6)) & ",PelOg2=" & CStr(Pel(7)) & ",PelAm3=" & CStr(Pel(8)) & ",PelFo3=" & CStr(Pel(9)) & ",PelXa3=" & CStr(Pel(10)) & ",PelOg3=" & CStr(Pel(11)) & ",PelAm4=" & CStr(Pel(12)) & ",PelFo4=" & CStr(Pel(13)) & ",PelXa4=" & CStr(Pel(14)) & ",PelOg4=" & CStr(Pel(15)) & ",PelAm5=" & CStr(Pel(16)) & ",PelFo5=" & CStr(Pel(17)) & ",PelXa5=" & CStr(Pel(18)) & ",PelOg5=" & CStr(Pel(19)) & ",PelAm6=" & CStr(Pel(20)) & ",PelFo6=" & CStr(Pel(21)) & ",PelXa6=" & CStr(Pel(22)) & ",PelOg6=" & CStr(Pel(23)) & ",PtrAm1=" & CStr(Ptr(0)) & ",PtrFo1=" & CStr(Ptr(1)) & ",PtrXa1=" & CStr(Ptr(2)) & ",PtrOg1=" & CStr(Ptr(3)) & ",PtrAm2=" & CStr(Ptr(4)) & ",PtrFo2=" & CStr(Ptr(5)) & ",PtrXa2=" & CStr(Ptr(6)) & ",PtrOg2=" & CStr(Ptr(7)) & ",PtrAm3=" & CStr(Ptr(8)) & ",PtrFo3=" & CStr(Ptr(9)) & ",PtrXa3=" & CStr(Ptr(10)) & ",PtrOg3=" & CStr(Ptr(11)) & ",PtrAm4=" & CStr(Ptr(12)) & ",PtrFo4=" & CStr(Ptr(13)) & ",PtrXa4=" & CStr(Ptr(14)) & ",PtrOg4=" & CStr(Ptr(15)) & ",PtrAm5=" & CStr(Ptr(16)) & ",PtrFo5=" & CStr(Ptr(17)) & ",PtrXa5=" & CStr(Ptr(18)) & ",PtrOg5=" & CStr(Ptr(19)) & ",PtrAm6=" & CStr(Ptr(20)) & ",PtrFo6=" & CStr(Ptr(21)) & ",PtrXa6=" & CStr(Ptr(22)) & ",PtrOg6=" & CStr(Ptr(23)) & ",PemAm1=" & CStr(Pem(0)) & ",PemFo1=" & CStr(Pem(1)) & ",PemXa1=" & CStr(Pem(2)) & ",PemOg1=" & CStr(Pem(3)) & ",PemAm2=" & CStr(Pem(4)) & ",PemFo2=" & CStr(Pem(5)) & ",PemXa2=" & CStr(Pem(6)) & ",PemOg2=" & CStr(Pem(7)) & ",PemAm3=" & CStr(Pem(8)) & ",PemFo3=" & CStr(Pem(9)) & ",PemXa3=" & CStr(Pem(10)) & ",PemOg3=" & CStr(Pem(11)) & ",PemAm4=" & CStr(Pem(12)) & ",PemFo4=" & CStr(Pem(13)) & ",PemXa4=" & CStr(Pem(14)) & ",PemOg4=" & CStr(Pem(15)) & ",PemAm5=" & CStr(Pem(16)) & ",PemFo5=" & CStr(Pem(17)) & ",PemXa5=" & CStr(Pem(18)) & ",PemOg5=" & CStr(Pem(19)) & ",PemAm6=" & CStr(Pem(20)) & ",PemFo6=" & CStr(Pem(21)) & ",PemXa6=" & CStr(Pem(22)) & ",PemOg6=" & CStr(Pem(23)) & ",PypAm1=" & CStr(Pyp(0)) & ",PypFo1=" & CStr(Pyp(1)) & ",PypXa1=" & CStr(Pyp(2)) & ",PypOg1=" & CStr(Pyp(3)) & ",PypOgF1=" & CStr(Pyp(4)) & ",PypAm2=" & CStr(Pyp(5)) & ",PypFo2=" & CStr(Pyp(6)) & ",PypXa2=" & CStr(Pyp(7)) & ",PypOg2=" & CStr(Pyp(8)) & ",PypOgF2=" & CStr(Pyp(9)) & ",PypAm3=" & CStr(Pyp(10)) & ",PypFo3=" & CStr(Pyp(11)) & ",PypXa3=" & CStr(Pyp(12)) & ",PypOg3=" & CStr(Pyp(13)) & ",PypOgF3=" & CStr(Pyp(14)) & ",PypAm4=" & CStr(Pyp(15)) & ",PypFo4=" & CStr(Pyp(16)) & ",PypXa4=" & CStr(Pyp(17)) & ",PypOg4=" & CStr(Pyp(18)) & ",PypOgF4=" & CStr(Pyp(19)) & ",PypAm5=" & CStr(Pyp(20)) & ",PypFo5=" & CStr(Pyp(21)) & ",PypXa5=" & CStr(Pyp(22)) & ",PypOg5=" & CStr(Pyp(23)) & ",PypOgF5=" & CStr(Pyp(24)) & ",PypAm6=" & CStr(Pyp(25)) & ",PypFo6=" & CStr(Pyp(26)) & ",PypXa6=" & CStr(Pyp(27)) & ",PypOg6=" & CStr(Pyp(28)) & ",PypOgF6=" & CStr(Pyp(29)) & ",PypEisfAll1=" & CStr(Pyp(30)) & ",PypEisfAll2=" & CStr(Pyp(31)) & ",PypEisfAll3=" & CStr(Pyp(32)) & ",PypEisfAll4=" & CStr(Pyp(33)) & ",PypEisfAll5=" & CStr(Pyp(34)) & ",PypEisfAll6=" & CStr(Pyp(35)) & " Where Ccode='" & Replace(Gcode(0), "'", "''") & "' And Cetos=" & CStr(Year(Sdate)))
        End If
        On Error GoTo 0
        ' The form closes only after the statement succeeds; errors go to L0 instead.
        Me.Close()
        Exit Sub
L0:
        ' This error number gets its own message through ErrMess. The form then stays open so
        ' the user can save again.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Exit Sub
    End Sub

End Class
