' Handles keyboard navigation and shortcuts for a tabbed form. Enter and the arrow keys move focus
' through the Lbmodule routines, and FindTab then selects the tab page whose TabIndex range holds
' the focused control. Page Up and Page Down cycle the pages with wraparound, and the page-change
' handler pulls focus into the new page when the current control lies outside its range. F3 opens
' a lookup form chosen by the focused control's name, F10 runs the save handler and Escape runs
' the exit handler. The TabIndex ranges 0–19, 20–38, 39–51, 52–63 and 64–92 are repeated in
' FindTab and the page-change handler, so they must be changed together.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets Lbprog.Mload(11) to True and drops the AdoRslt reference before closing; Escape goes
    ''' through this same handler.
    ''' </summary>
    Private Sub ExitBut_Click(eventSender As Object, eventArgs As EventArgs) Handles ExitBut.Click
        Lbprog.Mload(11) = True
        AdoRslt = Nothing
        Me.Close()
    End Sub

    Private Sub ErgRest_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            'ENTER
            Case Keys.Return
                eventArgs.Handled = True
                ' Enter moves focus even while KeysEnabled is off, and then turns it back on
                ' below.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                FindTab()
                ' Zeroing KeyCode makes KeyPr record 0 for keys consumed here; keys with no case
                ' keep their own code in KeyPr.
                KeyCode = 0
                KeysEnabled = True
                'ΒΕΛΑΚΙ ΚΑΤΩ
            Case Keys.Down
                ' While KeysEnabled is off (a list dropped down) the arrow keys stay with the list.
                If KeysEnabled = True Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()
                    KeyCode = 0
                End If
                'ΒΕΛΑΚΙ ΑΝΩ
            Case Keys.Up
                'CALL GO UPS
                If KeysEnabled = True Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    FindTab()

                    KeyCode = 0
                End If
                'PAGE UP
            Case Keys.PageUp
                eventArgs.Handled = True
                ' With five pages, Page Up from page 0 wraps to page 4, and Page Down from page 4
                ' wraps to page 0.
                If ErgTab.SelectedIndex > 0 Then
                    ErgTab.SelectedIndex = ErgTab.SelectedIndex - 1
                Else
                    ErgTab.SelectedIndex = ErgTab.TabPages.Count - 1
                End If
                KeysEnabled = True
                'PAGE DOWN
            Case Keys.PageDown
                eventArgs.Handled = True
                If ErgTab.SelectedIndex < ErgTab.TabPages.Count - 1 Then
                    ErgTab.SelectedIndex = ErgTab.SelectedIndex + 1
                Else
                    ErgTab.SelectedIndex = 0
                End If
                KeysEnabled = True
                'ESC
            Case Keys.Escape
                eventArgs.Handled = True
                ' Calling the exit button's handler means Escape performs the same flag setting
                ' and cleanup as a click.
                ExitBut_Click(ExitBut, New EventArgs())
                'F3
            Case Keys.F3
                eventArgs.Handled = True
                Dim IDX As Short

                ' Several lookups first store a neighbouring field's text in Lbprog.Gcode. KalCode
                ' passes PerCode in Gcode(30), DimCode passes KalCode in Gcode(31) and KoinCode
                ' passes DimCode in Gcode(32). Each "Alli" variant reads its own "Alli" sibling
                ' instead.
                Select Case Me.ActiveControl.Name
                    Case "PerCodeAlli", "PerCode"
                        KalPer.MdiParent = Main
                        KalPer.Show()
                    Case "KalCode"
                        Lbprog.Gcode(30) = PerCode.Text
                        KalPerEnot.MdiParent = Main
                        KalPerEnot.Show()
                    Case "KalCodeAlli"
                        Lbprog.Gcode(30) = PerCodeAlli.Text
                        KalPerEnot.MdiParent = Main
                        KalPerEnot.Show()
                    Case "DimCode"
                        Lbprog.Gcode(31) = KalCode.Text
                        KalDimos.MdiParent = Main
                        KalDimos.Show()
                    Case "DimCodeAlli"
                        Lbprog.Gcode(31) = KalCodeAlli.Text
                        KalDimos.MdiParent = Main
                        KalDimos.Show()
                    Case "KoinCode"
                        Lbprog.Gcode(32) = DimCode.Text
                        KalKoin.MdiParent = Main
                        KalKoin.Show()
                    Case "KoinCodeAlli"
                        Lbprog.Gcode(32) = DimCodeAlli.Text
                        KalKoin.MdiParent = Main
                        KalKoin.Show()
                    Case "OaedCode"
                        YpOaed.MdiParent = Main
                        YpOaed.Show()
                    Case "YphkCode", "NationCode", "PrXora"
                        National.MdiParent = Main
                        National.Show()
                    Case "ProgCode"
                        ProgOAED.MdiParent = Main
                        ProgOAED.Show()
                    Case "XenhCode0", "XenhCode1"
                        Lang.MdiParent = Main
                        Lang.Show()
                    Case "EidCode"
                        EidYEKA.MdiParent = Main
                        EidYEKA.Show()
                    Case "Efile0", "Efile1", "Efile2", "Efile3"
                        ' The position of the focused control within the Efile control array picks
                        ' which file LoadFile handles.
                        IDX = Efile.GetIndex(ActiveControl)
                        LoadFile(IDX)
                    Case "EantCode"
                        ' Unlike the other lookups, this branch clears Mload(11), keeps Gcode(11)
                        ' in Ogcode and opens a fresh ErgSrch instance rather than showing an
                        ' existing form.
                        Lbprog.Mload(11) = False
                        Ogcode = Lbprog.Gcode(11)
                        Esrch = New ErgSrch
                        Esrch.MdiParent = Main
                        Esrch.Show()
                End Select
            Case Keys.F10
                'F10
                eventArgs.Handled = True
                ' F10 calls the save button's handler directly, so keyboard saves follow the same
                ' path as a click.
                SaveBut_Click(SaveBut, New EventArgs())
                KeyCode = 0
        End Select
        KeyPr = KeyCode
    End Sub


    Private Sub ErgTab_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles ErgTab.SelectedIndexChanged
        Static SntabID As Short = ErgTab.SelectedIndex
        Select Case ErgTab.SelectedIndex
            Case 0
                ' If the page changes to 1 while focus sits on TabIndex 5, which is in page 0's
                ' range, focus moves to Eekped. Focus already inside the page's range is left
                ' where it is.
                If Me.ActiveControl.TabIndex < 0 Or Me.ActiveControl.TabIndex > 19 Then
                    EtypTaft.Focus()
                End If
            Case 1
                If Me.ActiveControl.TabIndex < 20 Or Me.ActiveControl.TabIndex > 38 Then
                    Eekped.Focus()
                End If
            Case 2
                If Me.ActiveControl.TabIndex < 39 Or Me.ActiveControl.TabIndex > 51 Then
                    PerCode.Focus()
                End If
            Case 3
                If Me.ActiveControl.TabIndex < 52 Or Me.ActiveControl.TabIndex > 63 Then
                    Efile(0).Focus()
                End If
            Case 4
                If Me.ActiveControl.TabIndex < 64 Or Me.ActiveControl.TabIndex > 92 Then
                    ThCodProg.Focus()
                End If
        End Select

        SntabID = ErgTab.SelectedIndex
    End Sub

    ''' <summary>
    ''' Maps the focused control's TabIndex to its page. A TabIndex outside 0–92 leaves the selected
    ''' page unchanged.
    ''' </summary>
    Private Sub FindTab()

        ' TabIndex 45 falls in 39–51, so page 2 is selected. The resulting page-change event then
        ' leaves focus alone, because 45 is inside that page's range.
        If Me.ActiveControl.TabIndex >= 0 And Me.ActiveControl.TabIndex <= 19 Then
            ErgTab.SelectedIndex = 0
        ElseIf Me.ActiveControl.TabIndex >= 20 And Me.ActiveControl.TabIndex <= 38 Then
            ErgTab.SelectedIndex = 1
        ElseIf Me.ActiveControl.TabIndex >= 39 And Me.ActiveControl.TabIndex <= 51 Then
            ErgTab.SelectedIndex = 2
        ElseIf Me.ActiveControl.TabIndex >= 52 And Me.ActiveControl.TabIndex <= 63 Then
            ErgTab.SelectedIndex = 3
        ElseIf Me.ActiveControl.TabIndex >= 64 And Me.ActiveControl.TabIndex <= 92 Then
            ErgTab.SelectedIndex = 4
        End If
    End Sub
End Class
