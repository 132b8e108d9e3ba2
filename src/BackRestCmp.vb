Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class BackRestCmp
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Late-bound FileSystemObject created in Load only to test which drive letters exist, and
    ''' released when the form closes.
    ''' </summary>
    Dim FlSys As Object
    Dim RstRslt0 As New Recordset
    Dim RstRslt1 As New Recordset
    ''' <summary>
    ''' Filled in Load with the two recordsets; Ccode_Leave opens and closes element 0 for each
    ''' lookup.
    ''' </summary>
    Dim RstRslt(1) As Recordset

    ''' <summary>
    ''' KeyPr keeps the last key code left by KeyDown, so Activated can tell that the form is
    ''' regaining focus after an F3 search; FldCnt comes from CountCtrls and is passed to the
    ''' Lbmodule navigation calls.
    ''' </summary>
    Dim KeyPr, FldCnt As Short
    ''' <summary>
    ''' KeysEnable is false while the Disk list is dropped down, so Up and Down move through the
    ''' list instead of between fields; while Running is set, Escape, the F10 exit and the close
    ''' button are all refused.
    ''' </summary>
    Dim KeysEnable, Running As Boolean

    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If (RstRslt0 Is Nothing) Then Exit Sub
        If VB.Trim(Ccode.Text) = "" Then Cepon.Text = "" : Exit Sub
        With RstRslt(0)
            ' Quotes are doubled so an apostrophe stays part of the code. A keyset cursor
            ' makes RecordCount usable.
            .Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' An unknown code clears both boxes rather than keeping text that matches no company.
            If .RecordCount > 0 Then
                Cepon.Text = .Fields(0).Value
            Else
                Ccode.Text = "" : Cepon.Text = ""
            End If
            .Close()
        End With
    End Sub

    Private Sub Disk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Disk.Leave
        KeysEnable = True
    End Sub

    Private Sub Disk_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Disk.DropDown
        KeysEnable = False
    End Sub

    Private Sub Exodos()
        If Running Then Exit Sub
        Close() : Exit Sub

    End Sub

    ''' <summary>
    ''' Ccode gets focus first because the F3 branch of KeyDown opens the search only when Ccode is
    ''' the active control.
    ''' </summary>
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus() : BackRestCmp_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
    End Sub

    Private Sub BackRestCmp_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' When the search window opened by F3 closes and this form is
        ' active again with Ccode focused, the code it left in Gcode(0) is taken and looked up.
        If KeyPr = System.Windows.Forms.Keys.F3 AndAlso Me.ActiveControl.Name = "Ccode" Then
            If VB.Trim(Gcode(0)) <> "" Then
                Ccode.Text = VB.Trim(Gcode(0)) : Ccode_Leave(Ccode, New System.EventArgs())
            End If
        End If
    End Sub

    Private Sub ForAll_Click(sender As System.Object, e As System.EventArgs)
        Dim ctrl As Control : ctrl = CType(sender, Control)
        ' Clicking any control activates the form, except controls whose name starts with "Find"
        ' and buttons.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub BackRestCmp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Byte, D$
        Dim Ctrls As New List(Of Control)
        ' Walks the tab order from the first control and collects every control it reaches, so one
        ' Click handler can be attached to each.
        Dim Ctl As Control = GetNextControl(Me, True)
        Ctrls.Add(Ctl)
        While Ctl IsNot Nothing
            Ctl = GetNextControl(Ctl, True)
            If Ctl IsNot Nothing Then Ctrls.Add(Ctl)
        End While
        For Each Item As Control In Ctrls
            AddHandler Item.Click, AddressOf ForAll_Click
        Next
        ' Must run before any lookup, since Ccode_Leave works through RstRslt(0).
        RstRslt = {RstRslt0, RstRslt1}

        KeysEnable = True : Running = False
        ' Centres the form in the main window's client area, for example (1000 - 600) / 2 = 200
        ' for the left edge.
        Left = CInt((MainClWid - Me.Width) / 2)
        Top = CInt((MainClHei - Me.Height) / 2)
        KeyPr = 0 : Lbprog.CompSel = False
        CountCtrls(Me, FldCnt) : FixColors(Me)
        FlSys = CreateObject("Scripting.FileSystemObject")
        ' Tries each letter from A to Z and lists only the drives that exist.
        For i = Asc("A") To Asc("Z")
            D = VB.Chr(i)
            If FlSys.DriveExists(D) Then Disk.Items.Add(D)
        Next
        Disk.SelectedIndex = 0
        ' A company already chosen elsewhere (Scomp) is filled in and looked up straight away.
        If Scomp <> "" Then Ccode.Text = Scomp : Ccode_Leave(Ccode, New System.EventArgs())
    End Sub

    'UPGRADE_WARNING: Cancel geγονός καθορισμένο παράθυρο υποστηρίζει την τώρα εκδήλωση FormClosing. Κάντε κλίκ για περισσότερες πληροφορίες: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="81E052D6-3CFA-476A-8811-AD1F723C1559"'
    Private Sub BackRestCmp_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is cancelled while an operation runs; otherwise CompSel is set and the COM
        ' objects are released.
        If Running Then
            eventArgs.Cancel = True : Exit Sub
        Else
            CompSel = True : FlSys = Nothing
            RstRslt0 = Nothing : RstRslt1 = Nothing
        End If
    End Sub

    Private Sub BackRestCmp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so any modifier makes Shift nonzero; Ctrl+F3
        ' gives &H20072 \ &H10000 = 2, and the key is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then 'We ignore key combinations CTRL-?..
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                    KeysEnable = True

                Case System.Windows.Forms.Keys.Down
                    ' In a one-line If, every statement after Then depends on KeysEnable, so with
                    ' the list open the key is neither handled nor reset.
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    If KeysEnable Then eventArgs.Handled = True : Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()

                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' KeyCode stays F3 here, so KeyPr records it and Activated later reads the
                    ' code that the search form left in Gcode(0).
                    If Me.ActiveControl.Name = "Ccode" Then
                        LbCompSrch.MDIParent = Main : LbCompSrch.Show()
                    End If

                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    ' The menu lists Save, Load and Exit, and PopSelected returns 1, 2 or 3 in
                    ' that order.
                    PopStr = "Φύλαξη|Φόρτωση|Εξοδος|" : LbPopUp.ShowDialog()
                    Select Case PopSelected
                        Case 1 : BackAllCmp()
                        Case 2 : RestAllCmp()
                        Case 3 : Exodos()
                    End Select
                    KeyCode = 0
            End Select
        End If
        ' Keys that were consumed set KeyCode to 0 first, so only F3 or an unhandled key stays in
        ' KeyPr.
        KeyPr = KeyCode
    End Sub
End Class
