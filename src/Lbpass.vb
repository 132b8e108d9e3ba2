' A form for editing ten passwords and their active flags, kept in Lbmodule.Param.PassWrd and
' KinUpd. On first activation the boxes show the stored passwords only when Lbmodule.MasterCode is
' set; otherwise they show asterisks. ShowBut opens the Scode box. Leaving Scode with the tenth
' password, or with MasterCode set, loads the real passwords and enables Save. A 20-second timer
' then masks them again through HideBut. Save stores the boxes, calls Lbmodule.SaveParam and
' closes the form, and keys give Lbmodule-driven field navigation, Escape to close and F10 to
' save.
Partial Public Class Lbpass
	
	''' <summary>
	''' Loop counter shared by every handler that walks the ten Pass and Enebl boxes.
	''' </summary>
	Dim I As Byte
    ''' <summary>
    ''' Field count filled by Lbmodule.CountCtrls at load and passed to Lbmodule's KeyDown and KeyUp
    ''' navigation.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub Enebl_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Enebl.CheckStateChanged
        ' Late-bound through eventSender, so the caption follows whichever Enebl box changed.
        If eventSender.CheckState = CheckState.Checked Then
            eventSender.text = "Ενεργή"
        Else
            eventSender.text = "Ανενεργή"
        End If
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        ' The timer is stopped first because its tick masks the Pass boxes through HideBut.
        Tmr.Enabled = False
        Me.Close()
    End Sub

    Private Sub Lbpass_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode


        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' Navigation starts from the active control's TabIndex. Setting KeyCode to 0
                ' changes only the local copy.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10 'Εγγραφή
                eventArgs.Handled = True
                ' F10 saves only while Save is enabled, which keeps masked text from being stored.
                If SaveBut.Enabled Then SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
    End Sub

    Private Sub Lbpass_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        
        ' Centres the form in the main client area. For example, a width of 1000 and a form width
        ' of 400 give Left = 300.
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Lbmodule.FixColors(Me)
        FldCnt = 0
        ' The boxes are filled on the first activation only, so edits are kept when the form is
        ' activated again, as in ProsDt. Close disposes the form, so a reopened one fills them anew.
        Static Inited As Boolean
        If Not Inited Then
            Inited = True
            For I = 0 To 9
                If Lbmodule.MasterCode Then
                    Pass(I).Text = Trim(Lbmodule.Param.PassWrd(I))
                Else
                    ' Ten asterisks are shown whatever the stored length.
                    Pass(I).Text = New String("*", 10)
                End If
                Enebl(I).CheckState = Lbmodule.Param.KinUpd(I)
            Next I
            Pass(0).Focus()
            SaveBut.Enabled = False
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks on buttons and on controls named with a "Find" prefix do not reactivate the form.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub Lbpass_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim lstControls As New System.Collections.Generic.List(Of System.Windows.Forms.Control)

        ' Walks the tab order, nested controls included, so every control gets the shared click
        ' handler.
        Dim nextControl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        lstControls.Add(nextControl)
        While Not nextControl Is Nothing
            nextControl = Me.GetNextControl(nextControl, True)
            If Not nextControl Is Nothing Then lstControls.Add(nextControl)
        End While

        For Each ctrlCont As System.Windows.Forms.Control In lstControls
            AddHandler ctrlCont.Click, AddressOf ForAll_Click
        Next

        Lbmodule.CountCtrls(Me, FldCnt)
    End Sub

    Private Sub HideBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HideBut.Click
        ' Disabling Save stops the asterisks from being written over the real passwords.
        SaveBut.Enabled = False
        For I = 0 To 9
            Pass(I).Text = New String("*", 10)
        Next I
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        ' Any filled box among the first nine requires the tenth, and the check runs before
        ' anything is written.
        For I = 0 To 8
            If Trim(Pass(I).Text) <> "" And Trim(Pass(9).Text) = "" Then
                MsgBox("Θα πρέπει να ορίσετε και τον Κύριο Κωδικό.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
                Exit Sub
            End If
        Next I
        For I = 0 To 9
            ' Pads each password to 10 characters, so "abc" is stored as "abc" followed by 7
            ' spaces.
            Lbmodule.Param.PassWrd(I) = Trim(Pass(I).Text) & New String(" ", 10 - Len(Trim(Pass(I).Text)))
            Lbmodule.Param.KinUpd(I) = Enebl(I).CheckState
        Next I
        Lbmodule.SaveParam()
        ' Closes through ExitBut so the timer is stopped too.
        ExitBut_Click(ExitBut, New System.EventArgs())
    End Sub

    Private Sub Scode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Scode.Leave
        ' Both sides are trimmed to undo the padding. A wrong code leaves the boxes masked and
        ' Save unchanged.
        If Trim(Scode.Text) = Trim(Lbmodule.Param.PassWrd(9)) Or Lbmodule.MasterCode Then
            For I = 0 To 9
                Pass(I).Text = Trim(Lbmodule.Param.PassWrd(I))
            Next I
            SaveBut.Enabled = True
        End If
        ' The box is hidden whether or not the code matched.
        Scode.Visible = False
    End Sub

    Private Sub ShowBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ShowBut.Click
        Scode.Visible = True
        Scode.Text = ""
        Scode.Focus()
        Tmr.Enabled = True
        ' 20000 ms is 20 seconds of visible passwords before Tmr_Tick hides them.
        Tmr.Interval = 20000
    End Sub

    Private Sub Tmr__Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        ' Disabling the timer makes it fire once. Masking also drops any unsaved edits.
        Tmr.Enabled = False
        HideBut_Click(HideBut, eventArgs)
    End Sub
End Class
