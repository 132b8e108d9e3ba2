' Login and start-up form that turns the typed password into a user slot (Suser) and sets the
' working date (Sdate). It also switches the internet timers and icons on the Main and News forms.
' Load must run first: it resets Suser to -1 and MasterCode to False, and SaveBut_Click depends on
' that. SaveBut_Click then loads parameters for the chosen year. On success it closes the form
' through ExitBut_Click; otherwise the form stays open.
Option Strict Off
Option Explicit On

Partial Public Class Lbenter
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' I, J and K are loop counters shared by Load and SaveBut_Click. FldCnt holds the control
    ''' count from CountCtrls, which the arrow-key navigation uses.
    ''' </summary>
    Dim I, J, K, FldCnt As Short

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the date instead of inserting into it.
    ''' </summary>
    Private Sub DateFld_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DateFld.Enter
        DateFld.SelectionStart = 0
        DateFld.SelectionLength = DateFld.MaxLength

    End Sub

    Private Sub DateFld_MouseDown(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles DateFld.MouseDown
        DateFld.SelectionStart = 0
        DateFld.SelectionLength = DateFld.MaxLength
    End Sub

    ''' <summary>
    ''' A blank field stays blank. A non-blank value is written back as Temp1 holds it after
    ''' FixDate, or emptied when FixDate returns False.
    ''' </summary>
    Private Sub DateFld_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DateFld.Leave
        Dim Temp1 As String = ""

        Temp1 = Trim(DateFld.Text)
        If Not Temp1 = "" And Not FixDate(Temp1) Then Temp1 = ""
        DateFld.Text = Temp1
    End Sub

    Sub Lbenter_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        PassFld.Focus()
    End Sub

    Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        ' Main.Ones slots 0 and 1 are cleared whenever this form goes away; FormClosing does the
        ' same.
        Main.Ones(0) = False
        Main.Ones(1) = False
        Dispose()
    End Sub

    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Lbcalendar.ShowDialog()
        ' The calendar dialog leaves its choice in Wdate, which is copied back here.
        DateFld.Text = Wdate

    End Sub

    Private Sub Lbenter_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' FldCnt is zeroed first because CountCtrls adds to the value it is given.
        FldCnt = 0
        CountCtrls(Me, FldCnt)
        Call FixColors(CType(Me, Windows.Forms.Form))
        DateFld.Text = Format(Now, "dd/MM/yyyy")
        InterEnable.CheckState = Appl.InterEnable
        ' A Suser of -1 means no user is identified yet; SaveBut_Click treats it as a failed
        ' login.
        Suser = -1
        MasterCode = False
        For I = 0 To 9
            ' If any slot holds this literal, all ten passwords are blanked and every entry of the
            ' 9 by 1000 MnuJobs grid is set to 1. The result is saved once, and Exit For stops the
            ' scan.
            If Trim(Param.PassWrd(I)) = "gti" Then
                Param.PassWrd(0) = ""
                Param.PassWrd(1) = ""
                Param.PassWrd(2) = ""
                Param.PassWrd(3) = ""
                Param.PassWrd(4) = ""
                Param.PassWrd(5) = ""
                Param.PassWrd(6) = ""
                Param.PassWrd(7) = ""
                Param.PassWrd(8) = ""
                Param.PassWrd(9) = ""
                For J = 0 To 8
                    For K = 0 To 999
                        Param.MnuJobs(J, K) = 1
                    Next K
                Next J
                SaveParam()
                Exit For
            End If
        Next I



    End Sub

    Private Sub InterEnable_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InterEnable.CheckStateChanged

        ' The old image is kept so it can be disposed after the swap, but only when it is not the
        ' image now shown.
        Dim OldImg As Image = News.IntImg.Image
        If InterEnable.CheckState = System.Windows.Forms.CheckState.Checked Then
            Main.IntTmr0.Enabled = True
            News.NewsTmr.Interval = 30000
            News.NewsTmr.Enabled = True
            News.IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntRun.png")
        Else
            Main.IntTmr0.Enabled = False
            News.NewsTmr.Enabled = False
            News.IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntStop.png")
            News.IntImg.Refresh()
        End If
        If OldImg IsNot Nothing AndAlso OldImg IsNot News.IntImg.Image Then OldImg.Dispose()
        News.IntImg.Enabled = (InterEnable.CheckState = System.Windows.Forms.CheckState.Checked)
        News.RefImg.Enabled = (InterEnable.CheckState = System.Windows.Forms.CheckState.Checked)
    End Sub

    Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim PasSet As Boolean = False

        ' PasSet ends True if any of the ten slots is non-blank.
        For I = 9 To 0 Step -1
            PasSet = Not Trim(Param.PassWrd(I)) = "" Or PasSet
        Next I
        Appl.InterEnable = InterEnable.CheckState
        If Not Trim(PassFld.Text) = Lstr Then
            For I = 9 To 0 Step -1
                ' The loop runs downward, so the highest matching slot wins. A blank entry matches
                ' only when no password is set at all; with all ten blank, it gives Suser = 9.
                If Trim(PassFld.Text) = Trim(Param.PassWrd(I)) And (Not Trim(PassFld.Text) = "" Or Not PasSet) Then
                    Suser = I
                    Exit For
                End If
            Next
        Else
            MasterCode = True
            Suser = 9
        End If
        ' An unparsable date falls back to today.
        If Not IsDate(DateFld.Text) Then
            Sdate = Format(Now, "dd/MM/yyyy")
        Else
            Sdate = CDate(DateFld.Text)
        End If
        ' Parameters load for Sdate's year even if the login then fails.
        Lbprog.LoadParam(Year(Sdate))
        If Not Suser = -1 Then
            ExitBut_Click(ExitBut, New System.EventArgs())
            Return
        Else
            PassFld.Text = ""
            ErrMess(6)
        End If

    End Sub


    Sub Lbenter_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case eventArgs.KeyCode
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            ' Enter moves to the next field, just like Down.
            Case System.Windows.Forms.Keys.Down, Keys.Enter
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                ' The date is validated explicitly because pressing F10 does not move focus off
                ' DateFld.
                DateFld_Leave(DateFld, New System.EventArgs())
                SaveBut_Click(SaveBut, New System.EventArgs())
        End Select

    End Sub
    Private Sub Lbenter_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.Ones(0) = False
        Main.Ones(1) = False
    End Sub

    Private Sub InterEnable_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles InterEnable.PreviewKeyDown
        ' Up and Down are marked as input keys, so they are raised as KeyDown events instead of
        ' being taken for dialog navigation.
        e.IsInputKey = (e.KeyValue = Keys.Down Or e.KeyValue = Keys.Up)

    End Sub
End Class
