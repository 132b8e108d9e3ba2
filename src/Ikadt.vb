' Edits one row of the Ika table in the mode held in Ergasia(2): 1 inserts, 2 changes, 3 deletes
' and 4 copies. Load reads the row keyed by Gcode(2) into the text boxes for every mode except
' insert. In delete mode it also checks whether Company or Ypo rows refer to the code.
' SaveBut_Click sends the matching parameterized command built by ParamCmd and closes the form on
' success. KeyDown maps keys to navigation, exit and save, and records the last key in KeyPr,
' which Activated reads to choose the focused field.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class IkaDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' A single recordset is reused for each query, so every Open is closed before the next one.
	''' </summary>
	Dim AdoRslt As New Recordset
	
	''' <summary>
	''' FldCnt is filled by CountCtrls and passed to the Lbmodule navigation calls; KeyPr holds the
	''' key code left by the last KeyDown.
	''' </summary>
	Dim KeyPr, FldCnt As Short
    ''' <summary>
    ''' 255 means FindNextWind found no stored window slot.
    ''' </summary>
    Dim Pos As Byte
	''' <summary>
	''' Set only in delete mode, when the code is referenced by Company or Ypo rows.
	''' </summary>
	Dim RecUsed As Boolean
	
	Private Sub IkaDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Iper gets focus when no unconsumed key is pending and the code cannot be edited (modes 2
        ' and 3).
        If KeyPr = 0 And Icode.Enabled = False Then
            Iper.Focus()
        Else
            Icode.Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control except buttons and controls whose name starts with "Find"
        ' reactivates the form.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    ''' <summary>
    ''' Binds each value to the ? placeholders in order as a wide-string input parameter; the size
    ''' is at least 1, so "" gets size 1.
    ''' </summary>
    Private Function ParamCmd(ByVal Sql As String, ByVal ParamArray Vals() As Object) As Command
        Dim Cmd As New Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandType = CommandTypeEnum.adCmdText
        Cmd.CommandText = Sql
        For Each V As Object In Vals
            Cmd.Parameters.Append(Cmd.CreateParameter(, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Math.Max(Len(CStr(V)), 1), CStr(V)))
        Next
        Return Cmd
    End Function

    Private Sub IkaDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error GoTo Errintrap00

        ' Controls are collected in tab order first, then each gets the shared click handler.
        Dim ctrls As New List(Of Control)
        Dim c As Control = Me.GetNextControl(Me, True)
        ctrls.Add(c)

        Do Until c Is Nothing
            c = Me.GetNextControl(c, True)
            If c IsNot Nothing Then ctrls.Add(c)
        Loop

        For Each cd As Control In ctrls
            AddHandler cd.Click, AddressOf ForAll_Click
        Next

        KeyPr = 0
        RecUsed = False

        CountCtrls(Me, FldCnt)

        FindNextWind(False, Pos)
        If Pos <> 255 Then
            ' Stored window positions are in twips and are converted to pixels here.
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        Else
            ' With no free slot, the form is centred in the main client area.
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        End If

        FixColors(Me)

        Select Case Ergasia(2)
            Case 1
                SaveBut.Text = "Εισαγωγή"
            Case 2
                SaveBut.Text = "Μεταβολή"
            Case 3
                SaveBut.Text = "Διαγραφή"
            Case 4
                SaveBut.Text = "Αντιγραφή"
        End Select

        Me.Text = SaveBut.Text & " Υποκαταστημάτων ΙΚΑ"

        If Ergasia(2) <> 1 Then
            AdoRslt.Open(ParamCmd("Select * From Ika Where Icode=?", Gcode(2)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If AdoRslt.RecordCount > 0 Then
                ' In copy mode Icode stays blank so a new code is typed for the duplicated row.
                If Ergasia(2) <> 4 Then
                    Icode.Text = Trim(AdoRslt.Fields(0).Value)
                End If
                Iper.Text = Trim(AdoRslt.Fields(1).Value)
                Iaddr.Text = Trim(AdoRslt.Fields(2).Value)
                Ipolh.Text = Trim(AdoRslt.Fields(3).Value)
                Itk.Text = Trim(AdoRslt.Fields(4).Value)
                Iname1.Text = Trim(AdoRslt.Fields(7).Value)
                Ithl1.Text = Trim(AdoRslt.Fields(5).Value)
                Iname2.Text = Trim(AdoRslt.Fields(8).Value)
                Ithl2.Text = Trim(AdoRslt.Fields(6).Value)
            Else
                ' When no row is found, Close is queued with BeginInvoke so that it runs after
                ' Load returns.
                ErrMess(8, "", "", 0)
                Call BeginInvoke(New MethodInvoker(AddressOf Me.Close))
            End If
            AdoRslt.Close()

            If Ergasia(2) = 3 Then
                ' Counts are taken from Company first; Ypo is queried only when Company has no
                ' reference.
                AdoRslt.Open(ParamCmd("Select Count(*) From Company Where CypokIka=?", Gcode(2)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                RecUsed = AdoRslt.Fields(0).Value > 0
                AdoRslt.Close()
                If RecUsed = False Then
                    AdoRslt.Open(ParamCmd("Select Count(*) From Ypo Where Yika=?", Gcode(2)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    RecUsed = AdoRslt.Fields(0).Value > 0
                    AdoRslt.Close()
                End If
            End If
        End If

        If RecUsed Then
            ' Only delete mode ever sets RecUsed, so saving is blocked only for a referenced row.
            SaveBut.Enabled = IIf(Ergasia(2) = 3, False, True)
        End If

        ' The key can be typed only for insert and copy; update and delete use it to find the
        ' existing row.
        Icode.Enabled = CBool(Ergasia(2) = 1 Or Ergasia(2) = 4)

        On Error GoTo 0
        Exit Sub

Errintrap00:
        MsgBox(Err.Number & " " & Err.Description, vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ !!!")
        ' Resume Next continues loading after the message, whatever the error was.
        Resume Next
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub
    Private Sub IkaDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case Keys.Enter, Keys.Down
                eventArgs.Handled = True
                ' The key code is zeroed so that KeyPr becomes 0 after navigation.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case Keys.F10
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select

        KeyPr = KeyCode
    End Sub

    Private Sub IkaDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Zeroing the stored position releases this window slot.
        If Pos <> 255 Then
            WinPos(1, Pos).Top = 0
            WinPos(1, Pos).Left = 0
        End If

        AdoRslt = Nothing
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim Errfoun As Boolean
        ' F10 calls this handler directly, so a disabled button must still be checked here.
        If SaveBut.Enabled = False Then Exit Sub
        If Ergasia(2) <> 3 Then
            ' Code and Iper are required except when deleting.
            If Trim(Icode.Text) = "" Or Trim(Iper.Text) = "" Then
                ErrMess(11, "", "", 0)
                Exit Sub
            End If
        End If

        Errfoun = False
        On Error GoTo Errintrap02
        Select Case Ergasia(2)
            Case 1, 4
                ' Empty optional fields are saved as a single space; the parameter order follows
                ' the column list.
                ParamCmd("Insert Into Ika (Icode,Iper,Iaddr,Ipolh,Itk,Ithl1,Ithl2,Iname1,Iname2) Values (?,?,?,?,?,?,?,?,?)", Icode.Text, Iper.Text, IIf(Iaddr.Text <> "", Iaddr.Text, " "), IIf(Ipolh.Text <> "", Ipolh.Text, " "), IIf(Itk.Text <> "", Itk.Text, " "), IIf(Ithl1.Text <> "", Ithl1.Text, " "), IIf(Ithl2.Text <> "", Ithl2.Text, " "), IIf(Iname1.Text <> "", Iname1.Text, " "), IIf(Iname2.Text <> "", Iname2.Text, " ")).Execute()
            Case 2
                ' Icode comes last because it fills the Where placeholder.
                ParamCmd("Update Ika Set Iper=?,Iaddr=?,Ipolh=?,Itk=?,Ithl1=?,Ithl2=?,Iname1=?,Iname2=? Where Icode=?", Iper.Text, IIf(Iaddr.Text <> "", Iaddr.Text, " "), IIf(Ipolh.Text <> "", Ipolh.Text, " "), IIf(Itk.Text <> "", Itk.Text, " "), IIf(Ithl1.Text <> "", Ithl1.Text, " "), IIf(Ithl2.Text <> "", Ithl2.Text, " "), IIf(Iname1.Text <> "", Iname1.Text, " "), IIf(Iname2.Text <> "", Iname2.Text, " "), Icode.Text).Execute()
            Case 3
                ParamCmd("Delete From Ika Where Icode=?", Icode.Text).Execute()
        End Select

        On Error GoTo 0

        ' Only a duplicate key sets Errfoun, so after any other error the message is shown and the
        ' form still closes.
        If Errfoun = False Then Call Me.Close()

        Exit Sub

Errintrap02:
        ' A duplicate key keeps the form open so the code can be changed.
        If Err.Number = -2147217900 Then ' violation of PRIMARY KEY
            ErrMess(7, "", "", 0)
            Errfoun = True
        Else
            MsgBox(Err.Number & " " & Err.Description, vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        Resume Next
    End Sub
End Class
