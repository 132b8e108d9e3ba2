' A dialog that inserts, changes, deletes or copies one Dtype=1 row of table ErgEnerg, made of a
' start date, an end date and a percentage stored times 100. Load reads the mode from
' Lbprog.Ergasia(33) and, for every mode except 1, fills the fields from the row keyed by
' Lbprog.Gcode(46). SaveBut_Click validates the fields and writes through MisCon: inserts and
' copies are keyed by Gcode(11), while updates and deletes are keyed by Gcode(46). The Leave
' handlers normalise dates through FixDate, and KeyDown maps keys to field navigation, exit and
' save. The form-level AdoRslt is opened and closed inside each of Load and SaveBut_Click.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class ErgSynDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the last key code that KeyDown saw, so zero means no key has been pressed yet.
    ''' </summary>
    Dim KeyPr As Short   'Πρώτη φορα? 
    ''' <summary>
    ''' Starts at zero in Load, where it goes to CountCtrls, and is then passed to Lbmodule on every
    ''' Enter, Down or Up key.
    ''' </summary>
    Dim FldCnt As Short  'Πλήθος Πεδίων
    Dim AdoRslt As New ADODB.Recordset

    ''' <summary>
    ''' Doubles single quotes so a value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b.
    ''' </summary>
    Private Function SqlQ(ByVal Txt As String) As String
        Return Replace(Txt, "'", "''")
    End Function

    ''' <summary>
    ''' Both calendar buttons share this handler, and the last character of the sender's name picks
    ''' the target: Cal0 fills Dapenerg and Cal1 fills Denerg, after the modal calendar returns
    ''' Wdate.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click, Cal1.Click
        Lbcalendar.ShowDialog()
        Select Case VB.Right(eventSender.name, 1)
            Case 0 : Dapenerg.Text = Lbprog.Wdate
            Case 1 : Denerg.Text = Lbprog.Wdate
        End Select
    End Sub

    Private Sub Dapenerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Enter
        ' Selecting the whole text lets typing replace the old value.
        Dapenerg.SelectionStart = 0 : Dapenerg.SelectionLength = Dapenerg.MaxLength
    End Sub

    Private Sub Dapenerg_MouseDown(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Dapenerg.MouseDown
        Dapenerg.SelectionStart = 0 : Dapenerg.SelectionLength = Dapenerg.MaxLength
    End Sub

    Private Sub Dapenerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Leave
        Dim Wd As String = VB.Trim(Dapenerg.Text)
        ' And does not short-circuit, so FixDate runs even on empty text. Input that FixDate
        ' rejects is cleared rather than kept.
        If Wd <> "" And Not FixDate(Wd) Then : Wd = "" : End If
        Dapenerg.Text = Wd
    End Sub

    Private Sub Denerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Enter
        Denerg.SelectionStart = 0 : Denerg.SelectionLength = Denerg.MaxLength
    End Sub

    Private Sub Denerg_MouseDown(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Denerg.MouseDown
        Denerg.SelectionStart = 0 : Denerg.SelectionLength = Denerg.MaxLength
    End Sub

    Private Sub Denerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Leave
        Dim Wd As String = VB.Trim(Denerg.Text)
        If Wd <> "" And Not FixDate(Wd) Then : Wd = "" : End If
        Denerg.Text = Wd
    End Sub

    Private Sub DpHours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpHours.Enter
        DpHours.SelectionStart = 0 : DpHours.SelectionLength = DpHours.MaxLength
    End Sub

    Private Sub DpHours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DpHours.Leave
        ' A value over 50 only raises a warning; it is still accepted and saved.
        FixNumTxt(DpHours, 2, False) : If CDbl(DpHours.Text) > 50 Then : MsgBox("Το ποσοστό μείωσης είναι > 50%", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") : End If
    End Sub

    Sub ErgSynDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Focus moves to the start date only while no key has been pressed.
        If KeyPr = 0 Then : Dapenerg.Focus() : End If
    End Sub

    'Εξοδος
    Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        AdoRslt = Nothing : Me.Dispose()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A click on any control re-activates the form, unless the control's name starts with Find
        ' or it is a Button.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Sub ErgSynDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        ' Walks the tab order from the form itself and stops when GetNextControl returns Nothing,
        ' so that every reachable control gets the shared click handler.
        Dim nextControl = GetNextControl(Me, True)
        ControlList.Add(nextControl)
        While Not nextControl Is Nothing
            nextControl = GetNextControl(nextControl, True)
            If nextControl IsNot Nothing Then
                ControlList.Add(nextControl)
            End If
        End While
        For Each ctrl In ControlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        KeyPr = 0 : FldCnt = 0 : CountCtrls(Me, FldCnt)
        Left = VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Main.ClientRectangle.Width) - VB6.PixelsToTwipsX(Width)) / 2)
        Top = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Main.ClientRectangle.Height) / 2.5) + (VB6.PixelsToTwipsY(Main.ClientRectangle.Height) / 2 - VB6.PixelsToTwipsY(Height)) / 1.3)
        ' Centres the form in the main client area; for example, a width of 1000 and a form width
        ' of 400 give Left = 300.
        Left = (MainClWid - Width) / 2 : Top = (MainClHei - Height) / 2
        FixColors(Me)
        ' The mode drives the whole form: 1 insert, 2 update, 3 delete, 4 copy.
        Select Case Lbprog.Ergasia(33)
            Case 1 : SaveBut.Text = "Εισαγωγή"
            Case 2 : SaveBut.Text = "Μεταβολή"
            Case 3 : SaveBut.Text = "Διαγραφή"
            Case 4 : SaveBut.Text = "Αντιγραφή"
        End Select : Text = SaveBut.Text & " Ημερ.Συν-Εργασία"
        On Error GoTo ErgSynDt_Load_Error
        If Lbprog.Ergasia(33) <> 1 Then
            ' Gcode(46) is a fixed-width key, with characters 1-10 for Ccode, 11-20 for Ecode and
            ' 21-28 for the stored start date.
            AdoRslt.Open("Select * From ErgEnerg Where Ccode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 1, 10))) & "' And Ecode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 11, 10))) & "' And Dapenerg='" & SqlQ(Mid(Lbprog.Gcode(46), 21, 8)) & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' Stored dates are yyyyMMdd, so "20240315" is rearranged to "15032024", and the
                ' Leave call then passes it through FixDate.
                Dapenerg.Text = Mid(AdoRslt.Fields(2).Value, 7, 2) & Mid(AdoRslt.Fields(2).Value, 5, 2) & Mid(AdoRslt.Fields(2).Value, 1, 4)
                Dapenerg_Leave(Dapenerg, New System.EventArgs())
                Denerg.Text = Mid(AdoRslt.Fields(3).Value, 7, 2) & Mid(AdoRslt.Fields(3).Value, 5, 2) & Mid(AdoRslt.Fields(3).Value, 1, 4)
                Denerg_Leave(Denerg, New System.EventArgs())
                ' The stored integer is the percentage times 100, so 1250 shows as 12.50, with the
                ' culture's decimal separator.
                DpHours.Text = Format(AdoRslt.Fields(6).Value / 100, "#0.00")
            Else : ErrMess(8, "", "", 0)
                ' The close is deferred with BeginInvoke because Load is still running; the form
                ' closes after Load returns.
                BeginInvoke(New MethodInvoker(AddressOf Close))
            End If : AdoRslt.Close()
        Else
            Dapenerg.Text = Format(Now, "dd/MM/yyyy") : Denerg.Text = "" : DpHours.Text = "0,00"
        End If
        On Error GoTo 0 : Exit Sub
ErgSynDt_Load_Error:
        ' Resume Next continues at the statement after the failing one, so the form stays open
        ' with whatever fields were already filled.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!") : Resume Next
    End Sub

    'Ενέργειες όταν γίνεται ενημέρωση ή εισαγωγή
    Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim XX As Object, AdoAux As New ADODB.Recordset
        '********************** Εισαγωγή *******************************
        'Επιτρέπονται ΜΟΝΟ μετά το Apr_12 να είναι ΜΟΝΟ ΕΝΑ εύρος από Συν-Εργασία
        If Lbprog.Ergasia(33) = 1 AndAlso IsDate(Dapenerg.Text) Then
            ' On insert only, any Dtype=1 row for the same Ccode and Ecode whose start date falls
            ' in the same month blocks the save; 15/03/2024 is compared as "202403".
            AdoAux.Open("Select * From ErgEnerg Where Ccode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 1, 10))) & "' And Ecode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 11, 10))) & "' And Left(Dapenerg,6)='" & Format(CDate(Dapenerg.Text), "yyyyMM") & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoAux.RecordCount > 0 Then : MsgBox("Ο μήνας υπάρχει ΗΔΗ στις ημερομηνίες Συν-Εργασίας.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : AdoAux.Close() : Exit Sub : End If : AdoAux.Close()
        End If
        '***************************************************************
        If Lbprog.Ergasia(33) <> 3 Then
            ' Deletion skips all date checks.
            If VB.Trim(Dapenerg.Text) = "" Or VB.Trim(Denerg.Text) = "" Then : ErrMess(11, "", "", 0) : Exit Sub : End If
            '---------------------------------------------------------------------------------
            If Not IsDate(Denerg.Text) Then : Denerg_Leave(Denerg, New System.EventArgs()) : End If
            If VB.Trim(Denerg.Text) = "" Then : ErrMess(11, "", "", 0) : Exit Sub : End If
            ' A start date later than the end date is rejected.
            If CDate(Dapenerg.Text) > CDate(Denerg.Text) Then : ErrMess(11, "", "", 0) : Exit Sub : End If
            '----------------------------------------------------------------------------------
            If Mid(Dapenerg.Text, 4, 7) <> Mid(Denerg.Text, 4, 7) Then : MsgBox("Οι ημερομηνίες πρέπει να είναι στον ίδιο μήνα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") : Exit Sub : End If
        End If
        Dim HasErr As Boolean : HasErr = False
        On Error GoTo SaveBut_Click_Error
        Select Case Lbprog.Ergasia(33)
            Case 1, 4
                ' Counts the rows with exactly this start date; a count of 1 shows message 124,
                ' and any other count goes on to insert. The text dd/MM/yyyy is turned into
                ' yyyyMMdd by Mid slices.
                AdoRslt.Open("Select Count(*) From ErgEnerg Where Ccode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 1, 10))) & "' And Ecode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 11, 10))) & "' And Ltrim(Dapenerg)='" & Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2) & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If AdoRslt.Fields(0).Value = 1 Then : ErrMess(124, "", "", 0)
                Else : MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 1, 10))) & "','" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(11), 11, 10))) & "','" & Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2) & "','" & Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2) & "',0,0," & CLng(CDbl(DpHours.Text) * 100) & ",0,1,0)", XX, 1)
                End If : AdoRslt.Close()
            ' The row is found by its original key in Gcode(46), which lets the start date itself
            ' be changed.
            Case 2 : MisCon.Execute("Update ErgEnerg Set Denerg='" & Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2) & "',Dapenerg='" & Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2) & "',DpHours=" & CLng(CDbl(DpHours.Text) * 100) & " Where Ccode='" & SqlQ(Mid(Lbprog.Gcode(46), 1, 10)) & "' And Ecode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 11, 10))) & "' And Dapenerg='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 21, 8))) & "' And Dtype=1", XX, 1)
            Case 3 : MisCon.Execute("Delete From ErgEnerg Where Ccode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 1, 10))) & "' And Ecode='" & SqlQ(VB.Trim(Mid(Lbprog.Gcode(46), 11, 10))) & "' And Dapenerg='" & SqlQ(Mid(Lbprog.Gcode(46), 21, 8)) & "' And Dtype=1", XX, 1)
        End Select
        ' The dialog closes only when the error handler never ran.
        On Error GoTo 0 : If Not HasErr Then : Me.Close()
        End If : Exit Sub
SaveBut_Click_Error:
        ' This error number shows message 7; any other error is shown. Either way HasErr keeps
        ' the dialog open.
        If Err.Number = -2147217900 Then : ErrMess(7, "", "", 0)
        Else : MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!") : End If : HasErr = True : Resume Next
    End Sub

    Public Sub ErgSynDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case eventArgs.KeyCode
            ' Enter and Down move to the next field and Up to the previous one, both through
            ' Lbmodule with FldCnt and the active control's TabIndex.
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down : eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            Case System.Windows.Forms.Keys.Up : eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            Case System.Windows.Forms.Keys.Escape : eventArgs.Handled = True : ExitBut_Click(ExitBut, New System.EventArgs())
            ' F10 runs the same path as clicking SaveBut, including its validation.
            Case System.Windows.Forms.Keys.F10 : eventArgs.Handled = True : SaveBut_Click(SaveBut, New System.EventArgs())
        End Select : KeyPr = eventArgs.KeyCode
    End Sub

End Class
