' A dialog for adding, changing, deleting or copying one ErgEnerg row with Dtype 2, which holds a
' start date (Dapenerg) and an end date (Denerg). The mode comes from Ergasia(33). Load sets the
' action button text and, for every mode except 1, reads the existing row keyed by Gcode(46) into
' the two date boxes. Dates appear on screen as dd/MM/yyyy and are stored as yyyyMMdd text.
' SaveBut_Click checks the dates, then inserts, updates or deletes through MisCon, and closes the
' form unless the save raised an error.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class ErgEmvolDt

    ''' <summary>
    ''' Holds the key code of the last key pressed on the form; it stays 0 until a key is pressed,
    ''' and Activated checks it before moving focus.
    ''' </summary>
    Private KeyPr As Short
    ''' <summary>
    ''' Set by CountCtrls at load and passed to the Lbmodule arrow-key navigation in KeyDown.
    ''' </summary>
    Private FldCnt As Short
    ''' <summary>
    ''' Shared by Load and SaveBut_Click; each opens it and closes it again within the same call.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset ' for data recordsets 

    ''' <summary>
    ''' Example: a value a'b becomes a''b, so the quote stays inside the SQL literal.
    ''' </summary>
    Private Function SqlTxt(ByVal Txt As String) As String
        ' Double the quotes of a value placed inside an SQL string literal
        Return Replace(Txt, "'", "''")
    End Function
    ''' <summary>
    ''' The last character of the clicked control's name, 0 or 1, picks which box receives the date
    ''' chosen in Lbcalendar, which is read back from Lbprog.Wdate.
    ''' </summary>
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal0.Click, Cal1.Click

        Lbcalendar.ShowDialog()
        ' Lbcalendar DTP will point the desire control.
        Select Case Microsoft.VisualBasic.Right(eventSender.name, 1)
            Case 0
                Dapenerg.Text = Lbprog.Wdate
            Case 1
                Denerg.Text = Lbprog.Wdate
        End Select
    End Sub
    ''' <summary>
    ''' Selecting all the text on entry lets a typed date replace the old one.
    ''' </summary>
    Private Sub Dapenerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Enter

        Dapenerg.SelectionStart = 0
        Dapenerg.SelectionLength = Dapenerg.MaxLength

    End Sub
    Private Sub Dapenerg_MouseDown(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Dapenerg.MouseDown

        Dapenerg.SelectionStart = 0
        Dapenerg.SelectionLength = Dapenerg.MaxLength
    End Sub
    ''' <summary>
    ''' The trimmed text is written back. A non-empty value is cleared when Lbmodule.FixDate returns
    ''' False, so the box holds either an accepted date or nothing.
    ''' </summary>
    Private Sub Dapenerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Dapenerg.Leave

        Dim TmpStr As String

        TmpStr = Trim(Dapenerg.Text)
        If TmpStr <> "" And Not Lbmodule.FixDate(TmpStr) Then
            TmpStr = ""
        End If
        Dapenerg.Text = TmpStr
    End Sub
    Private Sub Denerg_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Enter

        Denerg.SelectionStart = 0
        Denerg.SelectionLength = Denerg.MaxLength

    End Sub
    Private Sub Denerg_MouseDown(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Denerg.MouseDown

        Denerg.SelectionStart = 0
        Denerg.SelectionLength = Denerg.MaxLength
    End Sub
    Private Sub Denerg_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Denerg.Leave

        Dim TmpStr As String

        TmpStr = Trim(Denerg.Text)
        If TmpStr <> "" And Not Lbmodule.FixDate(TmpStr) Then
            TmpStr = ""
        End If
        Denerg.Text = TmpStr
    End Sub
    ''' <summary>
    ''' Focus goes to the start-date box only while KeyPr is still 0, that is, before any key has
    ''' been handled on this form.
    ''' </summary>
    Sub ErgEmvolDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' Put the focus at first visible and enabled control
        If KeyPr = 0 Then
            Dapenerg.Focus()
        End If
    End Sub

    Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        AdoRslt = Nothing ' DEALOCATE Ado Object for data Recordset 
        Me.Dispose() ' UNLOAD THE FORM
    End Sub
    ''' <summary>
    ''' Attached at load to every control in tab order. The form is activated on a click, except for
    ''' Buttons and for controls whose name begins with Find.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' OBLIGATORY FOR FORMS
        Dim ActCtrl As System.Windows.Forms.Control

        ActCtrl = CType(sender, System.Windows.Forms.Control)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' OBLIGATORY FOR FORMS
        Me.Activate()
    End Sub
    Private Sub ErgEmvolDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Because of the Resume Next below, any error in Load shows its number and description,
        ' and execution goes on with the next statement.
        On Error GoTo ERR0
        ' OBLIGATORY FOR FORMS
        Dim ctrls As List(Of Control) = New List(Of Control)
        ' GetNextControl called with the form itself returns the first control in tab order; the
        ' loop then walks forward until it returns Nothing.
        Dim ctrl As Control = Me.GetNextControl(Me, True)

        ctrls.Add(ctrl)
        While Not (ctrl Is Nothing)
            ctrl = Me.GetNextControl(ctrl, True)
            If Not (ctrl Is Nothing) Then
                ctrls.Add(ctrl)
            End If
        End While
        For Each z As Control In ctrls
            AddHandler z.Click, AddressOf ForAll_Click
        Next
        '
        KeyPr = 0
        FldCnt = 0
        CountCtrls(Me, FldCnt)
        Me.Left = VB6.TwipsToPixelsX(((VB6.PixelsToTwipsX(Main.ClientRectangle.Width)) - (VB6.PixelsToTwipsX(Me.Width))) / 2)
        Me.Top = VB6.TwipsToPixelsY(((VB6.PixelsToTwipsY(Main.ClientRectangle.Height)) / 2.5) + ((VB6.PixelsToTwipsY(Main.ClientRectangle.Height)) / 2 - (VB6.PixelsToTwipsY(Me.Height))) / 1.3)
        ' Centres the form within the area given by MainClWid and MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors(Me)
        ' Values 1 to 4 set the button text, and the form caption is built from it; any other
        ' value leaves the designer text.
        Select Case Ergasia(33) ' Set Form Caption & Action Button
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select
        Me.Text = SaveBut.Text & " Ημερ.Αναστ.Ανεμ."
        If Ergasia(33) = 1 Then
            ' Insert mode starts with today's date as the start and an empty end, so the save
            ' checks require the user to give an end date.
            Dapenerg.Text = Format(Now, "dd/MM/yyyy")
            Denerg.Text = "" ' ακαθοριστο
        Else
            ' Gcode(46) is read as fixed fields: characters 1-10 are Ccode, 11-20 are Ecode, and
            ' 21-28 are the stored yyyyMMdd start date.
            AdoRslt.Open("Select * From ErgEnerg Where Ccode='" & _
                         SqlTxt(Trim(Mid(Gcode(46), 1, 10))) & "' And Ecode='" & _
                         SqlTxt(Trim(Mid(Gcode(46), 11, 10))) & "' And Dapenerg='" & _
                         SqlTxt(Mid(Gcode(46), 21, 8)) & "' And Dtype=2", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' The stored yyyyMMdd text is rearranged to ddMMyyyy without separators, for
                ' example yyyyMMdd becomes ddMMyyyy, and the Leave handler then passes it through
                ' FixDate.
                Dapenerg.Text = Mid(Trim(AdoRslt.Fields(2).Value), 7, 2) & Mid(Trim(AdoRslt.Fields(2).Value), 5, 2) & Mid(Trim(AdoRslt.Fields(2).Value), 1, 4)
                Dapenerg_Leave(Dapenerg, New System.EventArgs())

                Denerg.Text = Mid(Trim(AdoRslt.Fields(3).Value), 7, 2) & Mid(Trim(AdoRslt.Fields(3).Value), 5, 2) & Mid(Trim(AdoRslt.Fields(3).Value), 1, 4)
                Denerg_Leave(Denerg, New System.EventArgs())

            Else
                ErrMess(8)
                ' BeginInvoke posts the close so that it runs after Load returns, once the error
                ' message has been shown.
                Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()
        End If

        On Error GoTo 0
        Exit Sub
ERR0:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub
    Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click

        Dim ChkErgEnerg As New ADODB.Recordset
        Dim EntryOk As Boolean

        ' An insert with no start date goes on to the check below, which shows message 11.
        If Ergasia(33) = 1 AndAlso Trim(Dapenerg.Text) <> "" Then ' EISAGWGH
            ' Left(Dapenerg,6) is compared with the yyyyMM of the entered start date. Any existing
            ' Dtype 2 row for these keys in that month blocks the insert.
            ChkErgEnerg.Open("Select * From ErgEnerg Where Ccode='" & _
                        SqlTxt(Trim(Mid(Gcode(11), 1, 10))) & "' And Ecode='" & _
                        SqlTxt(Trim(Mid(Gcode(11), 11, 10))) & "' And Left(Dapenerg,6)='" & _
                        Format(CDate(Dapenerg.Text), "yyyyMM") & "' And Dtype=2", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If ChkErgEnerg.RecordCount > 0 Then ' απαγορευεται να ανασταλουν τον ιδιο μηνα 
                MsgBox("Ο μήνας υπάρχει ΗΔΗ στις ημερομηνίες αναστολής.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                ChkErgEnerg.Close()
                Exit Sub
            Else
                ChkErgEnerg.Close()
            End If
        End If
        ' Delete mode skips every date check and acts only on the key in Gcode(46).
        If Ergasia(33) <> 3 Then ' Not Diagrafi
            If Trim(Dapenerg.Text) = "" Or Trim(Denerg.Text) = "" Then
                ErrMess(11)
                Exit Sub
            End If
            ' An end date that does not parse is passed through Denerg_Leave again. If that clears
            ' it, the save stops with message 11.
            If Not IsDate(Denerg.Text) Then
                Denerg_Leave(Denerg, New System.EventArgs())
                If Trim(Denerg.Text) = "" Then
                    ErrMess(11)
                    Exit Sub
                End If
            End If
            ' A start date after the end date is rejected; equal dates pass.
            If CDate(Dapenerg.Text) > CDate(Denerg.Text) Then
                ErrMess(11)
                Exit Sub
            End If
            ' Positions 4-10 of dd/MM/yyyy text hold the month and year. Both are compared
            ' here.
            If Mid(Dapenerg.Text, 4, 7) <> Mid(Denerg.Text, 4, 7) Then
                ' ΖΗΤΕΙ ΝΑ ΕΙΝΑΙ ΣΤΟΝ ΙΔΙΟ ΜΗΝΑ 
                MsgBox("Οι ημερομηνίες πρέπει να είναι στον ίδιο μήνα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
                Exit Sub
            End If

        End If


        EntryOk = False

        On Error GoTo Err_Save

        Select Case Ergasia(33)
            ' Both modes insert with the keys from Gcode(11). Copy mode skips the same-month check
            ' above and tests only for an exact start date already stored.
            Case 1, 4 ' EISAGWGH H ANTIGRAFH
                AdoRslt.Open("Select Count(*) From ErgEnerg Where Ccode='" & _
                             SqlTxt(Trim(Mid(Gcode(11), 1, 10))) & "' And Ecode='" & _
                             SqlTxt(Trim(Mid(Gcode(11), 11, 10))) & "' And Ltrim(Dapenerg)='" & _
                             SqlTxt(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "' And Dtype=2", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                ' A count of exactly 1 shows message 124 and nothing is inserted; a count of 0
                ' goes on to the insert.
                If AdoRslt.Fields(0).Value = 1 Then ' Duplicate date
                    ErrMess(124, , )
                Else
                    ' dd/MM/yyyy is turned into yyyyMMdd with Mid: characters 7-10 give the year,
                    ' 4-5 the month and 1-2 the day. The four numeric columns and Depan are
                    ' inserted as 0.
                    MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & _
                                   SqlTxt(Trim(Mid(Gcode(11), 1, 10))) & "','" & _
                                   SqlTxt(Trim(Mid(Gcode(11), 11, 10))) & "','" & _
                                   SqlTxt(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "','" & _
                                   SqlTxt(Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2)) & "',0,0,0,0,2,0)", , ADODB.CommandTypeEnum.adCmdText)
                End If
                AdoRslt.Close()
            Case 2 ' Μεταβολη
                ' The row is found by the original start date held in Gcode(46), characters 21-28,
                ' so both the start and the end date can be changed.
                MisCon.Execute("Update ErgEnerg Set Denerg='" & _
                               SqlTxt(Mid(Denerg.Text, 7, 4) & Mid(Denerg.Text, 4, 2) & Mid(Denerg.Text, 1, 2)) & "'," & _
                               "Dapenerg='" & _
                               SqlTxt(Mid(Dapenerg.Text, 7, 4) & Mid(Dapenerg.Text, 4, 2) & Mid(Dapenerg.Text, 1, 2)) & "' Where " & _
                               "Ccode='" & SqlTxt(Mid(Gcode(46), 1, 10)) & "' And Ecode='" & SqlTxt(Trim(Mid(Gcode(46), 11, 10))) & "' And " & _
                               "Dapenerg='" & SqlTxt(Trim(Mid(Gcode(46), 21, 8))) & "' And Dtype=2", , ADODB.CommandTypeEnum.adCmdText)
            Case 3 ' Διαγραφή
                MisCon.Execute("Delete From ErgEnerg Where Ccode='" & _
                               SqlTxt(Trim(Mid(Gcode(46), 1, 10))) & "' And Ecode='" & _
                               SqlTxt(Trim(Mid(Gcode(46), 11, 10))) & "' And Dapenerg='" & SqlTxt(Mid(Gcode(46), 21, 8)) & "' And Dtype=2", , ADODB.CommandTypeEnum.adCmdText)
        End Select
        On Error GoTo 0 ' Ala an pesei perno troma !!!!!!!

        ' EntryOk becomes True when the save raised an error, and then the form stays open. In
        ' every other case the form closes.
        If EntryOk = False Then Me.Close()

        ' Keeps the normal path from falling into the error handler below.
        Exit Sub

Err_Save:
        ' This one error number is reported through message 7; any other error shows its number
        ' and description.
        If Err.Number = -2147217900 Then
            ErrMess(7)
        Else
            MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' Resume Next continues after the failing statement, so AdoRslt is still closed and the
        ' set flag keeps the form open.
        EntryOk = True
        Resume Next

    End Sub
    Sub ErgEmvolDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case eventArgs.KeyCode
            ' Enter and Down move to the next field, and Up moves to the previous one, through
            ' Lbmodule using the active control's TabIndex. Escape and F10 run the exit and save
            ' buttons.
            Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
        End Select
        KeyPr = eventArgs.KeyCode
    End Sub
End Class
