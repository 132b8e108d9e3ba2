Public Class KeimenaDt
	''' <summary>
	''' Only KeimenaDt_Load uses this recordset, to read the row being edited. It is closed again
	''' before Load finishes.
	''' </summary>
	Dim AdoRslt As New ADODB.RecordSet    'To recordset ths apothikhs dedomenwn
	''' <summary>
	''' Holds the key code left by the last KeyDown. Enter, Down, Up and F10 reset it to 0. Escape
	''' and unhandled keys leave their own code here, and then Activated does not move the focus.
	''' </summary>
	Dim Keypr As Short
	''' <summary>
	''' Filled by CountCtrls in Load. KeyDown passes it to Lbmodule for field-to-field navigation.
	''' </summary>
	Dim FldCnt As Short
	Dim Pos As Byte
	Dim RecUsed As Boolean
    Private Sub KeimenaDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Focus is set only while Keypr is 0. That happens on first display or after a navigation
        ' or save key. In that case Kcode gets the focus when it is enabled (insert or copy),
        ' otherwise Titlos.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        If Keypr = 0 Then
            If Not Kcode.Enabled Then
                Titlos.Focus()
            Else
                Kcode.Focus()
            End If
            Exit Sub
        End If
    End Sub
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim objctrl As System.Windows.Forms.Control
        objctrl = CType(sender, System.Windows.Forms.Control)
        ' Clicking a control re-activates the form, except for controls whose name starts with
        ' "Find" and for buttons.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
	End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    ''' <summary>
    ''' Each value becomes a positional wide-string input parameter, in the same order as the ?
    ''' marks in Sql. The size is at least 1, so an empty string still gets a positive parameter
    ''' size.
    ''' </summary>
    Private Function SqlCmd(ByVal Sql As String, ByVal ParamArray Values() As String) As ADODB.Command
        Dim Cmd As New ADODB.Command
        Dim V As String
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        For Each V In Values
            Cmd.Parameters.Append(Cmd.CreateParameter(, ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, Math.Max(Len(V), 1), V))
        Next V
        SqlCmd = Cmd
    End Function
    Private Sub KeimenaDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo bye
        Dim K As Byte
        Dim InRec As Boolean

        Dim ControlList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        ' Walks the tab order from the form, collecting every control, so each one can get the
        ' shared click handler.
        Dim aControl As System.Windows.Forms.Control = GetNextControl(Me, True)
        ControlList.Add(aControl)
        While Not aControl Is Nothing
            aControl = GetNextControl(aControl, True)
            If Not aControl Is Nothing Then
                ControlList.Add(aControl)
            End If
        End While

        Dim Ctrl As System.Windows.Forms.Control
        For Each Ctrl In ControlList
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next Ctrl ' control 

        Keypr = 0 : RecUsed = False
        CountCtrls(Me, FldCnt)
        FindNextWind(False, Pos)
        ' Centres the form inside the main window's client area.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2

        FixColors(Me)

        ' Ergasia(30) selects the mode: 1 insert, 2 update, 3 delete, 4 copy. The save button
        ' caption and the form title follow it.
        Select Case Ergasia(30)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select


        Me.Text = SaveBut.Text + " Κειμένων"
        'Open Recordset.
        If Ergasia(30) <> 1 Then
            InRec = True
            ' Loads the record whose key is Gcode(42). Fields are read by position: 0 is the key,
            ' 1 is the title, and 2 to 6 fill Parat(0) to Parat(4). For example, K = 3 reads field
            ' 5.
            AdoRslt.Open(SqlCmd("Select * From Keimena Where Kcode=?", Gcode(42)), , 1, 1, -1)
            If AdoRslt.RecordCount > 0 Then
                ' In copy mode the key is left blank, so the user must enter a new one before the
                ' insert.
                If Ergasia(30) <> 4 Then Kcode.Text = Trim(AdoRslt.Fields(0).Value)
                Titlos.Text = Trim(AdoRslt.Fields(1).Value)
                For K = 0 To 4
                    Parat(K).Text = Trim(AdoRslt.Fields(K + 2).Value)
                Next K
            Else
                ErrMess(8, "", "", 0)
                ' Close is deferred with BeginInvoke, so the form shuts only after Load has
                ' returned.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
            End If
            AdoRslt.Close()
            InRec = False
        End If
        ' The key can be edited only when a new row is written. Update and delete use it as the
        ' Where value.
        Kcode.Enabled = Ergasia(30) = 1 Or Ergasia(30) = 4

        On Error GoTo 0
        Exit Sub
bye:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' An error while reading the record closes the recordset and the form.
        If InRec Then
            If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Close))
            Exit Sub
        End If
        ' Otherwise Resume Next lets loading continue after the error message.
        Resume Next
    End Sub
	

	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		AdoRslt = Nothing
		Me.Close()
    End Sub
    Private Sub KeimenaDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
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
        Keypr = KeyCode
    End Sub
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' F10 reaches this handler directly, so a disabled button must still block saving.
        If SaveBut.Enabled = False Then Exit Sub
        Dim CloseForm As Boolean
        On Error GoTo bye
        Select Case Ergasia(30)
            Case 1, 4
                ' Copy mode inserts just like insert mode, using the key typed by the user.
                SqlCmd("Insert Into Keimena (Kcode,Ktitle,K1,K2,K3,K4,K5) Values (?,?,?,?,?,?,?)", Kcode.Text, Titlos.Text, Parat(0).Text, Parat(1).Text, Parat(2).Text, Parat(3).Text, Parat(4).Text).Execute()
            Case 2
                ' Kcode goes last because it fills the Where placeholder after the six Set values.
                SqlCmd("Update Keimena Set Ktitle=?,K1=?,K2=?,K3=?,K4=?,K5=? Where Kcode=?", Titlos.Text, Parat(0).Text, Parat(1).Text, Parat(2).Text, Parat(3).Text, Parat(4).Text, Kcode.Text).Execute()
            Case 3
                SqlCmd("Delete From Keimena Where Kcode=?", Kcode.Text).Execute()
        End Select
        On Error GoTo 0
        ' CloseForm is True only after the specific error below. In that case the form stays open
        ' for correction; any other outcome closes it.
        If Not CloseForm Then Me.Close()
        Exit Sub

bye:
        ' Resume Next continues after the failed Execute. Other errors show their message and the
        ' form still closes.
        If Err.Number = -2147217900 Then
            ErrMess(7, "", "", 0) : CloseForm = True
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
End Class
