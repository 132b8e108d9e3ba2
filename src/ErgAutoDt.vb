' Edits one row of the ErgAuto table on a form whose mode comes from Ergasia(25): 1 inserts, 2
' updates, 3 deletes and 4 inserts a copy. On load, every mode but 1 reads the row named by the
' fixed-width key in Gcode(25) and replays each field's Leave handler to format its text.
' SaveBut_Click then runs the matching parameterised statement built by SqlCmd and closes the form
' unless that statement raised an error. Under AutoRent, typing a digit into an input box sets
' Recalc, and the next Leave handler that calls CalcAuto rewrites AutEisod. Amounts are stored as
' hundredths and dates as eight characters without separators.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class ErgAutoDt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used only inside Load to read the existing row; it is closed there and dropped again by
    ''' ExitBut_Click.
    ''' </summary>
    Dim AdoRslt As New Recordset
    ''' <summary>
    ''' Key code of the last KeyDown that was not turned into navigation or save. Activated moves
    ''' focus only while it is 0, which holds after Load and after Enter, Up, Down or F10.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Passed to CountCtrls during Load, then to the Lbmodule navigation calls in KeyDown.
    ''' </summary>
    Dim FldCnt As Short
    ''' <summary>
    ''' Tells CalcAuto that input changed. It is set by digits typed into the value, date and AutKlm
    ''' boxes and on insert. It is cleared after each calculation and before an existing row is
    ''' loaded, so replaying the Leave handlers keeps the stored AutEisod.
    ''' </summary>
    Dim Recalc As Boolean

    Private Sub AutAxia_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutAxia.Enter
        ' Selecting the whole text on entry lets typing replace the old value; every Enter handler
        ' here works the same way.
        AutAxia.SelectionStart = 0
        AutAxia.SelectionLength = AutAxia.MaxLength
    End Sub

    Private Sub AutAxia_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AutAxia.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Only keys '0' to '9' (codes 48 to 57) set the flag, so tabbing through or typing
        ' separators never forces a recalculation. Once True it stays so until CalcAuto clears it,
        ' and the five KeyPress handlers are identical.
        If Not Recalc Then Recalc = KeyAscii >= 48 And KeyAscii <= 57
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub AutAxia_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutAxia.Leave
        ' FixNumTxt runs on the amount before CalcAuto converts this text with AutAxia.Text * 100.
        Call FixNumTxt(Me.AutAxia, 2, True)
        CalcAuto()
    End Sub

    Private Sub AutDat1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AutDat1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not Recalc Then Recalc = KeyAscii >= 48 And KeyAscii <= 57
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub AutDat2_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AutDat2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not Recalc Then Recalc = KeyAscii >= 48 And KeyAscii <= 57
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub AutEisod_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutEisod.Enter
        AutEisod.SelectionStart = 0
        AutEisod.SelectionLength = AutEisod.MaxLength
    End Sub

    Private Sub AutEisod_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutEisod.Leave
        ' There is no CalcAuto call here and no KeyPress handler for AutEisod, so a hand-typed
        ' value stays until a digit is typed into another calculating field.
        Call FixNumTxt(Me.AutEisod, 2, True)
    End Sub

    Private Sub AutFrst_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AutFrst.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not Recalc Then Recalc = KeyAscii >= 48 And KeyAscii <= 57
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub AutKlm_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles AutKlm.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Not Recalc Then Recalc = KeyAscii >= 48 And KeyAscii <= 57
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ErgAutoDt_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        ' The first editable field depends on AutoRent, because Load disables AutPer when AutoRent
        ' is False.
        If KeyPr = 0 Then
            If AutoRent Then
                Me.AutPer.Focus()
            Else
                Me.AutDat1.Focus()
            End If
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Hooked in Load to every control. Clicks on controls that are not Buttons and whose name
        ' does not start with "Find" re-activate the form; sender.Name is resolved late because
        ' Option Strict is Off.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles MyBase.Click
      Me.Activate()
    End Sub
    Private Sub ErgAutoDt_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        On Error GoTo err_
        ' Φόρτωμα όλων τον controls της φόρμας
        Dim ctr As List(Of Control) = New List(Of Control)
        ' GetNextControl walks every descendant in tab order, including controls inside
        ' containers, and returns Nothing after the last one, which ends the loop.
        Dim cnt As Control = Me.GetNextControl(Me, True)
        ctr.Add(cnt)
        While cnt IsNot Nothing
            cnt = Me.GetNextControl(cnt, True)
            If cnt IsNot Nothing Then
                ctr.Add(cnt)
            End If
        End While
        For Each ctl As Control In ctr
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        KeyPr = 0
        Call CountCtrls(Me, FldCnt)
        ' Centres the form within the MainClWid by MainClHei area.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Select Case Ergasia(25)
            Case 1
                Me.SaveBut.Text = "Εισαγωγή"
            Case 2
                Me.SaveBut.Text = "Μεταβολή"
            Case 3
                Me.SaveBut.Text = "Διαγραφή"
            Case 4
                Me.SaveBut.Text = "Αντιγραφή"
        End Select
        If AutoRent Then
            Me.Text = Me.SaveBut.Text & " Αυτοκινήτων Εργαζομένων"
        Else
            Me.Text = Me.SaveBut.Text & " Παροχών σε Είδος Εργαζομένων"
        End If
        If Ergasia(25) <> 1 Then
            ' Recalc is cleared before the Leave handlers are replayed, so CalcAuto returns at
            ' once and the stored AutEisod is kept. The key in Gcode(25) is sliced as characters
            ' 1–10 Ccode, 11–20 Ecode, 21–50 AutPer and 51–58 AutDat1; the first three are trimmed
            ' and all four go in as strings, in ? order.
            Recalc = False
            AdoRslt.Open(SqlCmd("Select * From ErgAuto" & " " & _
                  "Where Ccode=?" & " " & _
                    "And Ecode=?" & " " & _
                    "And Ltrim(AutPer)=?" & " " & _
                    "And AutDat1=?", _
                    Trim(VB.Mid(Gcode(25), 1, 10)), _
                    Trim(VB.Mid(Gcode(25), 11, 10)), _
                    Trim(VB.Mid(Gcode(25), 21, 30)), _
                    VB.Mid(Gcode(25), 51, 8)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                AutPer.Text = AdoRslt.Fields(2).Value
                ' The slices rebuild the same eight stored characters; AutDat1_Leave then runs
                ' FixDate on them.
                AutDat1.Text = VB.Mid(AdoRslt.Fields(3).Value, 1, 2) & VB.Mid(AdoRslt.Fields(3).Value, 3, 2) & VB.Mid(AdoRslt.Fields(3).Value, 5, 4)
                AutDat1_Leave(AutDat1, New System.EventArgs())
                AutDat2.Text = VB.Mid(AdoRslt.Fields(4).Value, 1, 2) & VB.Mid(AdoRslt.Fields(4).Value, 3, 2) & VB.Mid(AdoRslt.Fields(4).Value, 5, 4)
                AutDat2_Leave(AutDat2, New System.EventArgs())
                ' Stored amounts are hundredths, so 1234567 arrives here as 12345.67. AutFrst is a
                ' date and is not divided.
                AutAxia.Text = AdoRslt.Fields(5).Value / 100
                AutAxia_Leave(AutAxia, New System.EventArgs())
                AutEisod.Text = AdoRslt.Fields(6).Value / 100
                AutEisod_Leave(AutEisod, New System.EventArgs())
                AutFrst.Text = AdoRslt.Fields(7).Value
                AutFrst_Leave(AutFrst, New System.EventArgs())
                AutKlm.Text = AdoRslt.Fields(8).Value / 100
                AutKlm_Leave(AutKlm, New System.EventArgs())
            Else
                Call ErrMess(8, "", "", 0)
                ' The close is posted with BeginInvoke, so it runs after Load has returned rather
                ' than inside it.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        Else
            ' New rows start with zero amounts and Recalc set, so the first Leave of a calculating
            ' field computes AutEisod.
            AutAxia.Text = "0,00"
            AutEisod.Text = "0,00"
            AutKlm.Text = "0,00"
            Recalc = True
        End If
        ' AutPer, AutAxia and AutFrst are editable only under AutoRent. AutKlm is never editable
        ' and shows the loaded value or zero.
        AutPer.Enabled = AutoRent
        AutAxia.Enabled = AutoRent
        AutFrst.Enabled = AutoRent
        AutKlm.Enabled = False
        On Error GoTo 0
        Exit Sub
err_:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' Resume Next continues at the statement after the failing one, so Load still finishes
        ' after an error.
        Resume Next
    End Sub

    ''' <summary>
    ''' Adds one positional parameter per value, in the given order, on MisCon. Doubles go as
    ''' adDouble and everything else goes through CStr as adVarWChar of length 255, so callers must
    ''' list values in ? order. Amounts times 100 are Doubles and bind as numbers.
    ''' </summary>
    Private Function SqlCmd(ByVal Sql As String, ByVal ParamArray Values() As Object) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Each Value As Object In Values
            If TypeOf Value Is Double Then
                Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adDouble, ParameterDirectionEnum.adParamInput, 0, Value))
            Else
                Cmd.Parameters.Append(Cmd.CreateParameter("", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, CStr(Value)))
            End If
        Next
        Return Cmd
    End Function

    Private Sub ExitBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ExitBut.Click
        AdoRslt = Nothing
        Me.Close()
    End Sub

    Private Sub ErgAutoDt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            ' Enter and Down move forward and Up moves back through Lbmodule, using FldCnt and the
            ' active TabIndex. KeyCode is zeroed for these and for F10, so KeyPr becomes 0; Escape
            ' leaves KeyPr non-zero.
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        KeyPr = KeyCode
    End Sub

    Private Sub AutDat1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutDat1.Enter
        AutDat1.SelectionStart = 0
        AutDat1.SelectionLength = AutDat1.MaxLength
    End Sub

    Private Sub AutDat1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutDat1.Leave
        Dim AutDat As String
        AutDat = Trim(AutDat1.Text)
        ' Empty text is allowed here. Non-empty text is cleared when FixDate returns False.
        ' SaveBut_Click later refuses empty AutDat1 or AutDat2.
        If AutDat <> "" And Not FixDate(AutDat) Then AutDat = ""
        AutDat1.Text = AutDat
        CalcAuto()
    End Sub

    Private Sub AutDat2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutDat2.Enter
        AutDat2.SelectionStart = 0
        AutDat2.SelectionLength = AutDat2.MaxLength
    End Sub

    Private Sub AutDat2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutDat2.Leave
        Dim AutDat As String
        AutDat = Trim(AutDat2.Text)
        If AutDat <> "" And Not FixDate(AutDat) Then AutDat = ""
        AutDat2.Text = AutDat
        CalcAuto()
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles SaveBut.Click
        Dim ErrFound As Boolean
        If Not (AutoRent) And Ergasia(25) = 1 Then
            ' The message is shown for an insert without AutoRent, but the save still goes on.
            Call ErrMess(100, "", "", 0)
        End If
        If Ergasia(25) <> 3 Then
            ' And binds tighter than Or: AutPer and AutAxia are required only under AutoRent,
            ' AutEisod and both period dates always, and AutFrst never. Delete skips the check.
            If (Trim(AutPer.Text) = "" Or Trim(AutAxia.Text) = "") And AutoRent Or _
               Trim(AutEisod.Text) = "" Or _
               Trim(AutDat1.Text) = "" Or _
               Trim(AutDat2.Text) = "" _
               Then
                Call ErrMess(11, "", "", 0)
                Exit Sub
            End If
        End If
        ErrFound = False
        On Error GoTo err_
        Select Case Ergasia(25)
            Case 1, 4
                ' Copy inserts just as a new row does. Ccode and Ecode come from Gcode(11),
                ' everything else from the boxes. Dates keep characters 1–2, 4–5 and 7–10, so
                ' "05/03/2021" is stored as "05032021".
                Call SqlCmd("Insert Into ErgAuto" & " " & _
                    "(Ccode,Ecode,AutPer,AutDat1,AutDat2,AutAxia,AutEisod,AutFrst,AutKlm)" & " " & _
                    "Values " & _
                    "(?,?,?,?,?,?,?,?,?)", _
                    Trim(VB.Mid(Gcode(11), 1, 10)), _
                    Trim(VB.Mid(Gcode(11), 11, 10)), _
                    AutPer.Text, _
                    VB.Mid(AutDat1.Text, 1, 2) & VB.Mid(AutDat1.Text, 4, 2) & VB.Mid(AutDat1.Text, 7, 4), _
                    VB.Mid(AutDat2.Text, 1, 2) & VB.Mid(AutDat2.Text, 4, 2) & VB.Mid(AutDat2.Text, 7, 4), _
                    CDbl(AutAxia.Text) * 100, _
                    CDbl(AutEisod.Text) * 100, _
                    VB.Mid(AutFrst.Text, 1, 2) & VB.Mid(AutFrst.Text, 4, 2) & VB.Mid(AutFrst.Text, 7, 4), _
                    CDbl(AutKlm.Text) * 100).Execute()
            Case 2
                ' The new values are written to the row found by the original key in Gcode(25), so
                ' editing AutPer or AutDat1 changes that row's key.
                Call SqlCmd("Update ErgAuto Set " & _
                      "AutPer=?" & "," & _
                      "AutDat1=?" & "," & _
                      "AutDat2=?" & "," & _
                      "AutAxia=?" & "," & _
                      "AutEisod=?" & "," & _
                      "AutFrst=?" & "," & _
                      "AutKlm=?" & " " & _
                    "Where Ccode=?" & " " & _
                      "And Ecode=?" & " " & _
                      "And Ltrim(AutPer)=?" & " " & _
                      "And AutDat1=?", _
                      AutPer.Text, _
                      VB.Mid(AutDat1.Text, 1, 2) & VB.Mid(AutDat1.Text, 4, 2) & VB.Mid(AutDat1.Text, 7, 4), _
                      VB.Mid(AutDat2.Text, 1, 2) & VB.Mid(AutDat2.Text, 4, 2) & VB.Mid(AutDat2.Text, 7, 4), _
                      CDbl(AutAxia.Text) * 100, _
                      CDbl(AutEisod.Text) * 100, _
                      VB.Mid(AutFrst.Text, 1, 2) & VB.Mid(AutFrst.Text, 4, 2) & VB.Mid(AutFrst.Text, 7, 4), _
                      CDbl(AutKlm.Text) * 100, _
                      Trim(VB.Mid(Gcode(25), 1, 10)), _
                      Trim(VB.Mid(Gcode(25), 11, 10)), _
                      Trim(VB.Mid(Gcode(25), 21, 30)), _
                      VB.Mid(Gcode(25), 51, 8)).Execute()
            Case 3
                Call SqlCmd("Delete From ErgAuto" & " " & _
                    "Where Ccode=?" & " " & _
                      "And Ecode=?" & " " & _
                      "And Ltrim(AutPer)=?" & " " & _
                      "And AutDat1=?", _
                      Trim(VB.Mid(Gcode(25), 1, 10)), _
                      Trim(VB.Mid(Gcode(25), 11, 10)), _
                      Trim(VB.Mid(Gcode(25), 21, 30)), _
                      VB.Mid(Gcode(25), 51, 8)).Execute()
        End Select
        On Error GoTo 0
        ' ErrFound is set only by the handler below, so the form stays open whenever the statement
        ' failed.
        If Not ErrFound Then Call Me.Close()
        Exit Sub
err_:
        ' This error number shows its own message; any other error is shown as is. Either way
        ' the window stays open.
        If Err.Number = -2147217900 Then
            Call ErrMess(7, "", "", 0)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' After the message, Resume Next goes on past the failed Execute to the ErrFound check.
        ErrFound = True
        Resume Next
    End Sub

    Private Sub AutFrst_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutFrst.Enter
        AutFrst.SelectionStart = 0
        AutFrst.SelectionLength = AutFrst.MaxLength
    End Sub

    Private Sub AutFrst_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutFrst.Leave
        Dim AutDat As String
        AutDat = Trim(AutFrst.Text)
        If AutDat <> "" And Not FixDate(AutDat) Then AutDat = ""
        AutFrst.Text = AutDat
        CalcAuto()
    End Sub

    Private Sub AutKlm_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutKlm.Enter
        AutKlm.SelectionStart = 0
        AutKlm.SelectionLength = AutKlm.MaxLength
    End Sub

    Private Sub AutKlm_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles AutKlm.Leave
        Call FixNumTxt(Me.AutKlm, 2, True)
        CalcAuto()
    End Sub

    ''' <summary>
    ''' Runs only under AutoRent with Recalc set. It taxes AutAxia in bands to get a yearly amount,
    ''' reduces it by the age of the AutFrst date, scales it by the months between the period dates
    ''' and writes the result to AutEisod.
    ''' </summary>
    Private Sub CalcAuto()
        Dim AutDats(6, 1) As Integer
        Dim ItCount As Integer
        Dim AutYear As Short
        Dim index As Byte
        Dim CurAmnt As Integer
        Dim FrstDat As Date
        Dim Antipr As Byte
        Dim MagPer As Short
        Dim Dat1 As Date
        Dim Dat2 As Date
        If Not Recalc Or Not AutoRent Then Exit Sub
        ItCount = 0
        'Παράμετροι
        AutDats(0, 0) = 0
        ' Row i holds a band's upper bound in hundredths and, in column 1, its percent rate. The
        ' band between rows i and i+1 uses the rate of row i+1, so the rate in row 0 is never
        ' read.
        AutDats(0, 1) = 4
        AutDats(1, 0) = 1400000
        AutDats(1, 1) = 4
        AutDats(2, 0) = 1700000
        AutDats(2, 1) = 20
        AutDats(3, 0) = 2000000
        AutDats(3, 1) = 33
        AutDats(4, 0) = 2500000
        AutDats(4, 1) = 35
        AutDats(5, 0) = 3000000
        AutDats(5, 1) = 37
        AutDats(6, 0) = 9999999
        AutDats(6, 1) = 20

        CurAmnt = AutAxia.Text * 100
        ' An empty date leaves its variable at the Date default.
        If Trim(AutDat1.Text) <> "" Then Dat1 = AutDat1.Text
        If Trim(AutDat2.Text) <> "" Then Dat2 = AutDat2.Text
        If Trim(AutFrst.Text) <> "" Then FrstDat = AutFrst.Text
        Antipr = 0
        'Υπολογισμός ποσού ΐδιας χρήσης
        For index = 0 To 5
            ' Worked example: an AutAxia of 15000,00 gives CurAmnt 1500000. The first band adds
            ' 1400000 × 4% = 56000 and leaves 100000. That fits the 300000-wide second band and
            ' adds 20000, for an ItCount of 76000. Anything above the last band adds nothing.
            If CurAmnt > AutDats(index + 1, 0) - AutDats(index, 0) Then
                ItCount = ItCount + (AutDats(index + 1, 0) - AutDats(index, 0)) * (AutDats(index + 1, 1) / 100)
                CurAmnt = CurAmnt - (AutDats(index + 1, 0) - AutDats(index, 0))
            Else
                ItCount = ItCount + (CurAmnt * AutDats(index + 1, 1)) / 100
                Exit For
            End If
        Next index
        'Υπολογισμός Αντιπαροχής
        AutYear = Int((CDate("31/12/" & Year(Dat1) - 1).ToOADate - FrstDat.ToOADate) / 365)
        ' A negative AutYear, from an AutFrst after that 31/12, matches no Case and leaves the
        ' reduction at 0.
        Select Case AutYear
            Case 0 To 2
                Antipr = 0
            Case 3 To 5
                Antipr = 10
            Case 6 To 9
                Antipr = 25
            Case Is >= 10
                Antipr = 50
        End Select
        'Υπολογισμός μηνών 
        MagPer = RoundNum((Dat2.ToOADate - Dat1.ToOADate) / 30.4, 0)
        ' Continuing the example with 12 months: 76000 / 100 × 12/12 × 90/100 = 684.00.
        AutEisod.Text = VB.Format(ItCount / 100 * (MagPer / 12) * ((100 - Antipr) / 100), "###,##0.00")
        ' Clearing the flag means leaving fields again without typing a digit does not overwrite a
        ' hand-edited AutEisod.
        Recalc = False
    End Sub

End Class
