' Lets the user pick a company and one of its projects, a year and a month, then fills shared
' Lbprog fields and opens an Entypa form for printing. The company and project codes are checked
' against the Company and Project tables when their boxes lose focus, and the matching name text
' is filled in beside them. F3 or the Find buttons open a search form, and the Keypr field carries
' that key across to the next Activated event, which reads the chosen code back from Lbprog.Gcode.
' F10 and the toolbar start printing, while Escape and the last toolbar button close the form.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Imports System.Runtime.InteropServices
Imports System.Collections.Generic

Public Class OikoN105
    'ΥΠΕΥΘΥΝΗ ΔΗΛΩΣΗ - ΟΙΚΟΔΟΜΙΚΟ ΤΕΥΧΟΣ

    Dim Keypr As Short
    ''' <summary>
    ''' Filled by Lbmodule.CountCtrls in Load and passed to Lbmodule.KeyDown and KeyUp when Enter or
    ''' the arrow keys move between fields.
    ''' </summary>
    Dim FldCnt As Short

    Private Sub PrtOik_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets this flag to False, so it stays False only while the form is open.
        Lbprog.CompSel = True
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        If VB.Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            ' Single quotes are doubled so a code holding a quote still forms a valid SQL literal.
            ' If no company matches, both boxes are cleared so a bad code is never kept.
            rs.Open("Select Cepon From Company Where Ccode='" & VB.Replace(VB.Trim(Ccode.Text), "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.RecordCount > 0 Then
                Cepon.Text = rs.Fields(0).Value
            Else
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            rs.Close()
        End If
    End Sub

    Private Sub Pcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pcode.Leave
        Dim rs As ADODB.Recordset = New ADODB.Recordset
        If VB.Trim(Pcode.Text) = "" Then
            Pper.Text = ""
        Else
            ' The project is looked up within the current company code, so the same Pcode under
            ' another company gives no match and both project boxes are cleared.
            rs.Open("Select Pper From Project Where Ccode='" & VB.Replace(VB.Trim(Ccode.Text), "'", "''") & "' And Pcode='" & VB.Replace(VB.Trim(Pcode.Text), "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If rs.RecordCount > 0 Then
                Pper.Text = rs.Fields(0).Value
            Else
                Pcode.Text = ""
                Pper.Text = ""
            End If
            rs.Close()
        End If
    End Sub

    Private Sub Exodos()
        Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find1.Click, Find0.Click
        ' The digit after "Find" picks the target: "Find0" is index 0 and leads to the company
        ' search, "Find1" is index 1 and leads to the project search.
        Dim Index As Short = VB.Mid(eventSender.name, 5, 1)
        If Index = 0 Then
            Ccode.Focus()
            ' Focus is moved first because the F3 branch of KeyDown picks the search form from the
            ' name of the active control.
            PrtOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
        If Index = 1 Then
            Pcode.Focus()
            PrtOik_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
        End If
    End Sub

    'UPGRADE_WARNING: Event Form.Activate has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="2EED02CB-5C0E-4DC1-AE94-4FAA3A30F51A"'
    Private Sub PrtOik_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim Nam As String

        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        ' KeyPr is the same field as Keypr, since VB names ignore case. It still holds F3 when the
        ' form is reactivated after a search form closes.
        If KeyPr = Keys.F3 Then
            Nam = VB.Left(Me.ActiveControl.Name, 5)
            Select Case Nam
                Case "Ccode"
                    If VB.Trim(Lbprog.Gcode(0)) <> "" Then
                        Ccode.Text = VB.Trim(Lbprog.Gcode(0))
                        Ccode_Leave(Ccode, New System.EventArgs())
                    End If
                    Pcode.Focus()
                Case "Pcode"
                    ' Gcode(18) holds the company code in characters 1 to 10 and the project code
                    ' in characters 11 to 20. The project is taken only if its company matches the
                    ' one already entered.
                    If VB.Trim(VB.Left(Lbprog.Gcode(18), 10)) = VB.Trim(Ccode.Text) Then
                        Pcode.Text = VB.Trim(VB.Mid(Lbprog.Gcode(18), 11, 10))
                        Pcode_Leave(Pcode, New System.EventArgs())
                        Etos.Focus()
                    End If
            End Select
        End If
        ' Enter, the arrow keys and F10 leave Keypr at 0, and so does Load, so in those cases
        ' activation returns focus to the company box.
        If KeyPr = 0 Then
            Ccode.Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A click on any control except Find buttons and Button controls reactivates the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub PrtOik_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Myctrls As New List(Of System.Windows.Forms.Control)
        Dim c As System.Windows.Forms.Control

        ' Walks the controls in tab order with GetNextControl so that every reachable control gets
        ' the shared click handler.
        c = Me.GetNextControl(Me, True)
        Myctrls.Add(c)
        While Not c Is Nothing
            c = Me.GetNextControl(c, True)
            If Not c Is Nothing Then Myctrls.Add(c)
        End While
        For Each mbox As System.Windows.Forms.Control In Myctrls
            AddHandler mbox.Click, AddressOf ForAll_Click
        Next

        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0
        Lbprog.CompSel = False
        Lbmodule.LoadPrtImages(Me, 0, ImgLst, Tools)
        Lbmodule.FixColors(Me)
        Lbmodule.CountCtrls(Me, FldCnt)

        Etos.Text = VB.Year(Lbmodule.Sdate)
        Mon.Text = VB.Month(Lbmodule.Sdate)

        If Lbmodule.Scomp <> "" Then
            Ccode.Text = Lbmodule.Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
    End Sub

    Private Sub PrtOik_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits, so keys are handled only when
        ' no modifier key is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case Keys.F3
                    eventArgs.Handled = True
                    Select Case VB.Left(Me.ActiveControl.Name, 5)
                        Case "Ccode"
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Pcode"
                            ProSrch.MdiParent = Main
                            ProSrch.Show()
                    End Select
                Case Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' The key is saved for the Activated handler. Keys that were handled here are stored as 0.
        Keypr = KeyCode
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Lbmodule.FixNumTxt(Mon, 0, False)
        ' A month of 0 or above 12, for example "13", is reset to the month of Lbmodule.Sdate
        ' unless Lbprog.Oiksel is 1.
        If (Val(Mon.Text) = 0 Or Val(Mon.Text) > 12) And Lbprog.Oiksel <> 1 Then
            Mon.Text = VB.Month(Lbmodule.Sdate)
        End If
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        Lbmodule.FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters, for example "24", is replaced by the year of
        ' Lbmodule.Sdate unless Lbprog.Oiksel is 1.
        If Len(VB.Trim(Etos.Text)) < 4 And Lbprog.Oiksel <> 1 Then
            Etos.Text = VB.Year(Lbmodule.Sdate)
        End If
    End Sub

    Private Sub PrtData()
        Dim AS400N105 As Entypa = New Entypa

        ' Nothing is printed unless both a company code and a project code are present.
        If VB.Trim(Ccode.Text) = "" Or VB.Trim(Pcode.Text) = "" Then Exit Sub

        Lbprog.EntRec = Ccode.Text
        Lbprog.EntRst = Pcode.Text
        Lbprog.EntAnt = 1
        Lbprog.EntSel = 48
        ' EntShow is True only when PopSelected is 1, which is set by the first toolbar button.
        ' F10 reuses whatever value PopSelected already holds.
        Lbprog.EntShow = Lbmodule.PopSelected = 1
        Lbprog.EntProst(0) = 0
        Lbprog.EntProst(1) = 0
        Lbprog.EntEtos(0) = Val(Etos.Text)
        Lbprog.EntApo = Val(Mon.Text)
        Lbprog.EntEos = 0
        Lbprog.EntAnal = False
        Lbprog.EntChgPg = False
        Lbprog.EntPdf = False
        AS400N105.MdiParent = Main
        AS400N105.Show()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        ' The button's position in its owner's Items list decides the action. Positions 0 and 1
        ' set PopSelected to 1 or 2 and then print, and position 2 closes the form.
        Select Case eventSender.Owner.Items.IndexOf(eventSender)
            Case 0, 1
                Lbmodule.PopSelected = eventSender.Owner.Items.IndexOf(eventSender) + 1
                PrtData()

            Case 2
                Exodos()
        End Select

    End Sub
End Class
