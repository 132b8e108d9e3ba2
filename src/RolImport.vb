' Edits the one input-file layout row (Iaa=1) of table Import. Load first sets defaults in every
' control, then overwrites them from the row when it exists, opening and closing the recordset
' within Load. Save checks the path and the first length, deletes the row and inserts a new one
' from the controls through a parameterized command, then closes the form. Keypr holds the last
' key KeyDown did not clear, and Activated moves focus to Iname only while it is 0.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

''' <summary>
''' Δομή Αρχείου Εισόδου (ProgramMenu 472): the layout of the time-clock file that RolEnhm reads,
''' kept in row Iaa=1 of table Import. Field by field, in RolEnhm's terms: Iname the file (or
''' workbook) path, IempLn the header lines skipped, Idelim 0 fixed columns, 1 tab- and 2
''' comma-separated, Istart01-03 the start of the clock code, date and time, Ilen01-03 their
''' lengths, Idate and Itime the date and time layouts of FixDate and FixTime, I12Hour the
''' afternoon marker FixTime looks for (0 "μμ", 1 "PM").
''' </summary>
Partial Public Class RolImport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Opened and closed inside Load only; ExitBut releases it.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Enter and F10 set this back to 0, so the next activation returns focus to Iname; any other
    ''' key leaves it nonzero.
    ''' </summary>
    Dim Keypr As Short
    ''' <summary>
    ''' Passed to CountCtrls in Load and then to Lbmodule.KeyDown whenever Enter is pressed.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' VB "And" evaluates both sides, so sender must have a Name member even when it is a
        ' Button.
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub RolImport_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' A minimized form keeps its focus where it was.
        If Keypr = 0 Then Iname.Focus()
    End Sub

    Private Sub RolImport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Dim mainctrls As New List(Of Control)
        ' GetNextControl walks the tab order including nested controls, so each of them gets the
        ' click handler.
        Dim tmpcntrl As Control = Me.GetNextControl(Me, True)
        mainctrls.Add(tmpcntrl)
        While tmpcntrl IsNot Nothing
            tmpcntrl = Me.GetNextControl(tmpcntrl, True)
            If Not tmpcntrl Is Nothing Then mainctrls.Add(tmpcntrl)
        End While
        For Each tmpcntrl In mainctrls
            AddHandler tmpcntrl.Click, AddressOf ForAll_Click
        Next

        Keypr = 0
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        ' These defaults stay when Import has no row with Iaa=1.
        Idelim.SelectedIndex = 0
        Idate.SelectedIndex = 0
        Itime.SelectedIndex = 0
        I12Hour.SelectedIndex = 0
        For I = 0 To 2
            Istart(I).Text = "0"
            Ilen(I).Text = "0"
        Next
        IempLn.Text = "0"
        ' Field positions follow the column list: 1 Idate, 2 Itime, 3 Iname, 4-6 Istart01-03, 7-9
        ' Ilen01-03, 10 I12Hour, 11 Idelim, 12 IempLn; the index arithmetic below depends on this
        ' order.
        Rslt.Open("Select Iaa,Idate,Itime,Iname,Istart01,Istart02,Istart03,Ilen01,Ilen02,Ilen03,I12Hour,Idelim,IempLn From Import Where Iaa=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Iname.Text = Trim(Rslt.Fields(3).Value & "")
            For I = 0 To 2
                ' Appending "" turns a Null field into empty text, which Val reads as 0.
                Istart(I).Text = Val(Rslt.Fields(4 + I).Value & "")
                Ilen(I).Text = Val(Rslt.Fields(7 + I).Value & "")
            Next
            ' A stored value past the end of a list leaves the first entry selected.
            If Val(Rslt.Fields(1).Value & "") < Idate.Items.Count Then Idate.SelectedIndex = Val(Rslt.Fields(1).Value & "")
            If Val(Rslt.Fields(2).Value & "") < Itime.Items.Count Then Itime.SelectedIndex = Val(Rslt.Fields(2).Value & "")
            If Val(Rslt.Fields(10).Value & "") < I12Hour.Items.Count Then I12Hour.SelectedIndex = Val(Rslt.Fields(10).Value & "")
            If Val(Rslt.Fields(11).Value & "") < Idelim.Items.Count Then Idelim.SelectedIndex = Val(Rslt.Fields(11).Value & "")
            IempLn.Text = Val(Rslt.Fields(12).Value & "")
        End If
        Rslt.Close()
    End Sub

    Private Sub Num_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Istart.Enter, Ilen.Enter
        Dim Box As TextBox = eventSender
        ' Selecting the whole text lets a typed number replace the old one.
        Box.SelectionStart = 0
        Box.SelectionLength = Box.MaxLength
    End Sub

    Private Sub Num_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Istart.Leave, Ilen.Leave
        FixNumTxt(eventSender, 0, False)
    End Sub

    Private Sub IempLn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IempLn.Leave
        FixNumTxt(IempLn, 0, False)
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Rslt = Nothing
        Me.Close()
    End Sub

    Private Sub RolImport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the modifier bits, so Shift is 0 only when no Shift,
        ' Control or Alt is held; modified keys skip the Select and are stored in Keypr.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    ' Clearing KeyCode leaves Keypr at 0 after moving to the next field.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ExitBut_Click(ExitBut, New System.EventArgs())
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    SaveBut_Click(SaveBut, New System.EventArgs())
                    KeyCode = 0
            End Select
        End If
        Keypr = KeyCode
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim I As Short
        Dim Cmd As New ADODB.Command
        ' Val of text with no leading digits is 0, so a non-numeric first length is rejected the
        ' same as 0.
        If Trim(Iname.Text) = "" Or Val(Ilen(0).Text) = 0 Then
            ErrMess(11, "", "", 0)
            Exit Sub
        End If
        ' An error in the delete or the insert shows its number and text, and the form stays open.
        On Error GoTo HndlError
        ' The layout is one row; it is replaced as a whole.
        MisCon.Execute("Delete From Import Where Iaa=1", , CommandTypeEnum.adCmdText)
        Cmd.ActiveConnection = MisCon
        Cmd.CommandType = CommandTypeEnum.adCmdText
        Cmd.CommandText = "Insert Into Import (Iaa,Idate,Itime,Iname,Istart01,Istart02,Istart03,Ilen01,Ilen02,Ilen03,I12Hour,Idelim,IempLn) Values (1,?,?,?,?,?,?,?,?,?,?,?,?)"
        ' Parameters bind by position to the twelve markers, so the append order must match the
        ' column list. Lists are stored as SelectedIndex, the same index Load restores.
        Cmd.Parameters.Append(Cmd.CreateParameter("Idate", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Idate.SelectedIndex))
        Cmd.Parameters.Append(Cmd.CreateParameter("Itime", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Itime.SelectedIndex))
        Cmd.Parameters.Append(Cmd.CreateParameter("Iname", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 255, Trim(Iname.Text)))
        For I = 0 To 2
            ' Val then CInt rounds to a whole number: "12.7" gives 12.7 and then 13.
            Cmd.Parameters.Append(Cmd.CreateParameter("Istart", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(Val(Istart(I).Text))))
        Next
        For I = 0 To 2
            Cmd.Parameters.Append(Cmd.CreateParameter("Ilen", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(Val(Ilen(I).Text))))
        Next
        Cmd.Parameters.Append(Cmd.CreateParameter("I12Hour", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, I12Hour.SelectedIndex))
        Cmd.Parameters.Append(Cmd.CreateParameter("Idelim", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, Idelim.SelectedIndex))
        Cmd.Parameters.Append(Cmd.CreateParameter("IempLn", DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, 0, CInt(Val(IempLn.Text))))
        Cmd.Execute()
        ' Reached only when the insert ran without error.
        Me.Close()
        Exit Sub
HndlError:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
    End Sub
End Class
