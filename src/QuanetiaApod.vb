' Collects a year, month, date, a choice from the Apod list and a company code, then opens an
' Entypa form as a child of Main to show the report they describe. F10 or one of the first three
' toolbar buttons fills the shared Ent* settings in PrtData before that form is shown. Return, Up
' and Down step between fields through Lbmodule, bounded by FldCnt. KeysEnabled is cleared while
' the Apod list is dropped down, so the arrows move within the list there. KeyPr records the last
' key left unhandled, which decides whether Activated moves focus to Etos.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class QuanetiaApod
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds KeyCode from the last KeyDown; it is zero after a key that was consumed, and is reset
    ''' in Load and PrtData.
    ''' </summary>
    Dim KeyPr As Short
    Dim FldCnt As Short

    ''' <summary>
    ''' False only from the Apod drop-down until Apod loses focus or Return is pressed.
    ''' </summary>
    Dim KeysEnabled As Boolean
    Private Sub HmPro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPro.Enter
        ' SelectionLength of MaxLength reaches past any text length, so all text is selected.
        HmPro.SelectionStart = 0 : HmPro.SelectionLength = HmPro.MaxLength
    End Sub
    Private Sub HmPro_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmPro.Leave
        Dim tStr As String = Trim(HmPro.Text)

        ' Empty text stays empty; non-empty text is cleared when FixDate returns False.
        If tStr <> "" And Not FixDate(tStr) Then tStr = ""

        HmPro.Text = tStr
    End Sub
    Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
        KeysEnabled = False
    End Sub
    Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
        KeysEnabled = True
    End Sub
    Private Sub Cal_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cal.Click
        Lbcalendar.ShowDialog()
        ' HmPro takes whatever Wdate holds once the calendar dialog closes.
        HmPro.Text = Wdate
        Apod.Focus()
    End Sub
    Private Sub Exodos()

        Close()
    End Sub
    Private Sub QuanetiaApod_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' KeyPr is zero after Load, PrtData or a handled navigation key, so reactivating then puts
        ' focus on Etos.
        If KeyPr = 0 Then Etos.Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cControl As System.Windows.Forms.Control
        cControl = sender
        ' Controls named "Find…" and Buttons do not reactivate the form when clicked.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub QuanetiaApod_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmControls As New List(Of Control)


        ' GetNextControl walks the tab order from the form itself until it returns Nothing, so the
        ' list holds controls in tab sequence.
        Dim ctr As Control = Me.GetNextControl(Me, True)
        frmControls.Add(ctr)
        While Not ctr Is Nothing
            ctr = Me.GetNextControl(ctr, True)
            If Not ctr Is Nothing Then
                frmControls.Add(ctr)
            End If
        End While


        For Each uiControl As Control In frmControls

            AddHandler uiControl.Click, AddressOf ForAll_Click

        Next


        ' At 15 twips per pixel (96 DPI) the form lands 10 pixels down and about 11 across.
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(160)

        KeyPr = 0

        KeysEnabled = True
        FixColors(Me)

        ' FldCnt bounds the Return/Up/Down field navigation in QuanetiaApod_KeyDown.
        CountCtrls(Me, FldCnt)

        Apod.SelectedIndex = 0

        Etos.Text = CStr(Year(Sdate))
        Mon.Text = CStr(Month(Sdate))

        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)

        ' Defaults to the 15th of Sdate's month, e.g. month 3 gives "15/03/" plus Sdate's year.
        HmPro.Text = "15/" & Format(Sdate, "MM/yyyy")

    End Sub

    Private Sub QuanetiaApod_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so Shift alone gives 1, Ctrl 2, Alt 4; any
        ' modifier skips every case below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return navigates forward even while the list is open and re-enables arrow
                    ' navigation.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                    KeysEnabled = True
                Case System.Windows.Forms.Keys.Up
                    If KeysEnabled Then
                        eventArgs.Handled = True
                        Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Down
                    If KeysEnabled Then
                        eventArgs.Handled = True
                        Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Escape and unlisted keys leave KeyCode intact, so KeyPr keeps their code.
        KeyPr = KeyCode
    End Sub

    Private Sub PrtData()
        Dim Entypo As Entypa
        Entypo = New Entypa
        On Error GoTo PrtDataERR

        ' PopSelected 1 sets EntShow, 3 sets EntPdf, and 2 leaves both False; F10 reuses whatever
        ' PopSelected last held.
        EntShow = PopSelected = 1 'Εκτύπωση καταστάσεων
        KeyPr = 0
        EntProst(0) = 0
        EntProst(1) = 0
        EntPdf = PopSelected = 3
        EntEmail = 0
        EntTaxin = 0
        EntKK = ""
        EntSel = 32 '"32" είναι η κατάσταση μισθοδοσίας
        EntProkat = False
        EntParat = False
        EntAnal = False
        EntChgPg = False
        EntRedSymb = False


        EntRec = Trim(Ccode.Text)
        EntEtos(0) = Val(Etos.Text)
        ' EntApo and EntEos both take the one month, so the range spans a single month.
        EntApo = Val(Mon.Text)
        EntEos = Val(Mon.Text)
        EntDates(0) = HmPro.Text
        EntAnt = 1
        EntApod = Apod.SelectedIndex



        ' Without a company code the settings are filled but no form opens.
        If Trim(EntRec) <> "" Then
            Entypo.MdiParent = Main
            Entypo.Show()
        End If

        On Error GoTo 0
        Exit Sub

PrtDataERR:
        ' Error 364 is passed over silently; Resume Next then continues with the statement after
        ' the failing one.
        If Err.Number <> 364 Then MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0 : Mon.SelectionLength = Mon.MaxLength
    End Sub
    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        FixNumTxt(Mon, 0, False)
        ' Val yields 0 for non-numeric text, so "ab" or "13" both fall back to Sdate's month.
        If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then
            Mon.Text = CStr(Month(Sdate))
        End If
    End Sub
    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
    End Sub
    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' Under four characters, e.g. "24", falls back to Sdate's year.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = CStr(Year(Sdate))
        End If

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim eventButton1 = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The clicked item's position in its strip picks the action: positions 0 to 2 set
        ' PopSelected to 1 to 3 and print, position 3 closes.
        Select Case eventButton1.Owner.Items.IndexOf(eventButton1)

            Case 0, 1, 2
                PopSelected = eventButton1.Owner.Items.IndexOf(eventButton1) + 1
                PrtData()

            Case 3 'end
                Exodos()

        End Select

    End Sub

End Class
