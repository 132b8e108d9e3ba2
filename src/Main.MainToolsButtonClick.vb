' Handles the main MDI window's toolbar, its exit and menu-rights saving, and its start-up
' sequence. Toolbar clicks choose an action by the clicked item's position, then open child forms,
' pop-up choice lists or external programs. Pop-ups share state through PopStr, which holds the
' '|'-separated list, and PopSelected, which holds the chosen 1-based item (0 when nothing is
' chosen). Main_Activated runs the one-time start-up, guarded by HasFormBeenLoaded,
' HasFormBeenActivatedOnce and the Ones flags. The toolbar's re-login button resets those flags
' and calls it again. Exodos either ends the program or, in menu-design mode, stores each user's
' menu rights through SaveCtrls.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Disable Warning BC42105 ' Η συνάρτηση δεν επιστρέφει τιμή σε όλες τις απόλυτες διαδρομομές του κώδικα


    Public Sub MainMnu10_MouseLeave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnu10.MouseLeave
        Dim Indx As ToolStripMenuItem = eventSender
        Dim cntr As Control
        ' The body runs only when the sender is some item other than MainMnu10 itself.
        If Indx.Name = "MainMnu10" Then Exit Sub

        ' Restores the saved theme number and persists it before recolouring, so the colours below
        ' follow the restored theme.
        ThemeNumber = TempThemeNumber
        SaveTheme()

        For Each cntr In Controls
            If TypeOf cntr Is MdiClient Then
                ' Themes up to 16 take the MDI background from palette entry 7 as an OLE colour;
                ' higher themes use plain white.
                If ThemeNumber <= 16 Then
                    cntr.BackColor = ColorTranslator.FromOle(Param.Colors(7))
                Else
                    cntr.BackColor = ColorTranslator.FromHtml("#ffffff")
                End If
                Exit For
            End If
        Next
        MainTools.BackColor = ColorTranslator.FromHtml(ToolbarColor)
        MainMnu.BackColor = ColorTranslator.FromHtml(MenuColor)
        ' Closing and reshowing the picture form redraws it under the restored theme; re-attaching
        ' it to this MDI parent and sending it to the back keeps it behind other children.
        If BmpFrm.Visible Then
            BmpFrm.Close()
            BmpFrm.MdiParent = Me
            BmpFrm.Show()
            BmpFrm.SendToBack()
        End If
        If News.Visible Then
            If ThemeNumber <= 16 Then
                News.BackColor = ColorTranslator.FromOle(Param.Colors(7))
            Else
                News.BackColor = ColorTranslator.FromHtml(ToolbarColor)
            End If
            ' The list follows the panel so both change colour together.
            News.NewsLst.BackColor = News.BackColor
        End If
    End Sub

    Public Sub MainMnu10_DropDownClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnu10.DropDownClosed
    End Sub

    Private Sub MainTools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, Button16.Click, Button17.Click, Button18.Click
        Dim Indx As ToolStripItem = eventSender
        Dim lngIndex As Short = MainToolsArray.GetIndex(Indx.Owner)
        On Error GoTo errHand
        ' The action depends on the item's position within its owning strip, not on its name, so
        ' reordering the toolbar changes which action each button runs.
        Select Case Indx.Owner.Items.IndexOf(Indx)
            Case 0
                LbCompSrch.MdiParent = Me
                LbCompSrch.Show()
            Case 1
                YpolMis.MdiParent = Me
                YpolMis.Show()
            Case 2
                KinDt.MdiParent = Me
                KinDt.Show()
            Case 3
                ' Mload(11) is set before the search form opens.
                Mload(11) = True
                ErgSrch.MdiParent = Me
                ErgSrch.Show()
            Case 4
                SymbSel = 0
                PopStr = "Τίτλοι Συμβάσεων|Αναλυτικές Γραμμές|Έξοδος|"
                LbPopUp.ShowDialog()
                ' The list has three entries, so 3 means the Exit entry and 0 means the dialog
                ' closed without a choice.
                If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                Select Case PopSelected
                    Case 1
                        SymbSel = 1
                        Mload(8) = True
                        SymbSrch.MdiParent = Me
                        SymbSrch.Show()
                    Case 2
                        SymbSel = 2
                        SymbRst.MdiParent = Me
                        SymbRst.Show()
                End Select
            Case 5
                ' Usage above the free limit, or RunCod set, opens the lock dialog; if GetCode
                ' still returns True afterwards, the program ends.
                If Appl.PrgUsed > Appl.UseFree Or Appl.RunCod = True Then
                    Lblock.ShowDialog()
                    If GetCode() = True Then
                        End
                    End If
                Else
                    ErrMess(13)
                End If
            Case 6
                Mn5_Click(Mn5.Item(600), New System.EventArgs())
            Case 7
                Mn7_Click(Mn7.Item(700), New System.EventArgs())
            Case 8
                ' Works only while a company code is selected; it fills the shared slots Gcode(0)
                ' and Ergasia(0) before the detail form opens.
                If Scomp <> "" Then
                    Gcode(0) = Scomp
                    Ergasia(0) = 2
                    LbCompDt.MdiParent = Me
                    LbCompDt.Show()
                End If
            Case 9
                PopStr = "Live Support 13|Supremo|Welberex AnyDesc|Έξοδος|"
                LbPopUp.ShowDialog()
                ' The fourth entry is Exit.
                If PopSelected = 4 Or PopSelected = 0 Then Exit Sub
                Select Case PopSelected
                    Case 1
                        ' Ends any running processes that match the image pattern, with their
                        ' child trees, before launching A_Remote.Exe.
                        Shell("TASKKILL /IM TEAMVIEWER* /T /F", AppWinStyle.MinimizedFocus)
                        Shell(My.Application.Info.DirectoryPath & "\A_Remote.Exe", AppWinStyle.Hide)
                    Case 2
                        Shell(My.Application.Info.DirectoryPath & "\Supremo_client.Exe", AppWinStyle.Hide)
                    Case 3
                        Shell(My.Application.Info.DirectoryPath & "\welberexnydesk.exe", AppWinStyle.NormalFocus)
                End Select
            Case 10
                NotifyUs()
                ' When the version check returns True, the updater starts hidden and this process
                ' ends at once.
                If IntVersionCheck() Then
                    Shell(My.Application.Info.DirectoryPath & "\liveupd.exe", AppWinStyle.Hide)
                    End
                End If
            Case 11
                ProgramMenu(510)
            Case 12
                InterLinks.MdiParent = Me
                InterLinks.Show()
            Case 13
                ' Setting both Ones flags and clearing the activation guard makes Main_Activated
                ' rerun the start-up and login path while skipping the title and status-bar block.
                Ones(0) = True
                Ones(1) = True
                HasFormBeenActivatedOnce = False
                Main_Activated(Me, New System.EventArgs())
            Case 14
                BackAna.ShowDialog()
            Case 15
                LbHmerSrch.MdiParent = Me
                LbHmerSrch.Show()
            Case 16
                If Scomp <> "" Then
                    PopStr = "Ο Λογαριασμός μου(ΤΑΞΙΣ)|Υ.Ε.Κ.Α.|ΙΚΑ-ΑΠΔ|ΙΚΑ-Οικον.Καρτ.Εργοδότη|ΙΚΑ-Βεβαίωση Ασφαλ.Ενημερ.|ΙΚΑ-Ηλεκρ.Εκδ.Ατομ.Λογαρ.Ασφαλ.|IKA-Πίνακας Χρεών Οφειλέτη|ΙΚΑ-Ηλεκρ.Καρτελ.Οφειλών|ΙΚΑ-Υπολογισμός Δόσεων|ΙΚΑ-Ρυθμιση Οφειλών|ΙΚΑ-Μηνύματα Οφειλών|Σ.Ε.Π.Ε.|Ε.Φ.Κ.Α. Καρτέλα Εισφορών|ETEAEΠ|Υπεύθυνη Δήλωση Εργαζόμενου|Βεβαίωση Εργοδότη Επιδόματος Ασθενείας|Ε.Φ.Κ.Α. Εργοδοτών|Ελεγχος Υπαγωγής ΤΕΚΑ|ΤΕΚΑ ΑΠΔ|Έξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 0 Then Exit Sub
                    ' Numbers from 15 up shift by one, so entry 15 opens page 16 and the Exit
                    ' entry (20) becomes 21. That value is the only one that skips the dialog.
                    If PopSelected >= 15 Then PopSelected += 1
                    If PopSelected <> 21 Then
                        InterMyLog.ShowDialog()
                    End If
                Else
                    ' Without a selected company only page 16 is offered, the same page as entry
                    ' 15 of the full list.
                    PopSelected = 16
                    InterMyLog.ShowDialog()
                End If
            Case 17
                Call Exodos()
        End Select
        GoTo leave
errHand:
        ' Errors numbered 387 pass silently; any other error shows its number and text. In both
        ' cases execution resumes at the statement after the failing one.
        If Err.Number <> 387 Then MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
leave:
        On Error GoTo 0
    End Sub

    Public Sub Exodos()
        ' With neither design flag set, this is a normal confirmed exit: user buttons are saved,
        ' the form closes and End stops the process.
        If MnuDezine = False And BuildUserTool = False Then
            If MsgBox("Επιβεβαίωση εξόδου", MsgBoxStyle.YesNo, "Τέλος λειτουργίας προγράμματος") = MsgBoxResult.Yes Then
                SaveUserBut()
                Me.Close()
                End
            End If
        Else
            ' In menu-design mode the flag clears before the question, so a No answer still leaves
            ' design mode; Suser becomes 9 either way. When only BuildUserTool is set, nothing
            ' happens.
            If MnuDezine = True Then
                MnuDezine = False
                If MsgBox("Επιβεβαίωση καταχώρησης δικαιωμάτων", MsgBoxStyle.YesNo, "Ορισμός μενού χρηστών") = MsgBoxResult.Yes Then
                    ' Stores the rights from the first nine top-level menus, items 0 to 8.
                    For I = 0 To 8
                        SaveCtrls(MainMnu.Items.Item(I))
                    Next
                    SaveParam()
                End If
                Suser = 9
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks three levels of drop-down items and writes one right per item into Param.MnuJobs for
    ''' the current Suser. The index is the last three characters of the item name, so each name
    ''' must end in digits. For example, an item named Mn5600 writes index 600. Every drop-down
    ''' entry is cast to ToolStripMenuItem.
    ''' </summary>
    Private Sub SaveCtrls(ByVal MnuItem As System.Windows.Forms.ToolStripMenuItem)
        Dim mnu1 As System.Windows.Forms.ToolStripMenuItem
        Dim mnu2 As System.Windows.Forms.ToolStripMenuItem
        Dim mnu3 As System.Windows.Forms.ToolStripMenuItem
        Dim I As Short
        Dim K As Short
        Dim L As Short
        For I = 0 To MnuItem.DropDownItems.Count - 1
            mnu1 = MnuItem.DropDownItems.Item(I)
            If Strings.Right(mnu1.Name, 3) >= 100 Then
                Select Case Strings.Right(mnu1.Name, 3)
                    ' These codes are always stored as 1 whatever their tick; other items store 1
                    ' when ticked or 0 otherwise, and lose their tick so the menu is clean for the
                    ' next user.
                    Case 213, 214, 216, 225, 226, 227, 230, 238, 239, 240, 448, 314, 400, 401, 404, 407, 606, 610
                        Param.MnuJobs(Suser, Strings.Right(mnu1.Name, 3)) = 1
                    Case Else
                        Param.MnuJobs(Suser, Strings.Right(mnu1.Name, 3)) = IIf(mnu1.Checked = True, 1, 0)
                        mnu1.Checked = False
                End Select
            End If
            ' Second level; it repeats the same rule as the first level.
            If mnu1.DropDownItems.Count <> 0 Then
                For K = 0 To mnu1.DropDownItems.Count - 1
                    mnu2 = mnu1.DropDownItems.Item(K)
                    If Strings.Right(mnu2.Name, 3) >= 100 Then
                        Select Case Strings.Right(mnu2.Name, 3)
                            Case 213, 214, 216, 225, 226, 227, 230, 238, 239, 240, 448, 314, 400, 401, 404, 407, 606, 610
                                Param.MnuJobs(Suser, Strings.Right(mnu2.Name, 3)) = 1
                            Case Else
                                Param.MnuJobs(Suser, Strings.Right(mnu2.Name, 3)) = IIf(mnu2.Checked = True, 1, 0)
                                mnu2.Checked = False
                        End Select
                    End If
                    ' Third level, the deepest one visited; deeper items are not stored.
                    If mnu2.DropDownItems.Count <> 0 Then
                        For L = 0 To mnu2.DropDownItems.Count - 1
                            mnu3 = mnu2.DropDownItems.Item(L)
                            If Strings.Right(mnu3.Name, 3) >= 100 Then
                                Select Case Strings.Right(mnu3.Name, 3)
                                    Case 213, 214, 216, 225, 226, 227, 230, 238, 239, 240, 448, 314, 400, 401, 404, 407, 606, 610
                                        Param.MnuJobs(Suser, Strings.Right(mnu3.Name, 3)) = 1
                                    Case Else
                                        Param.MnuJobs(Suser, Strings.Right(mnu3.Name, 3)) = IIf(mnu3.Checked = True, 1, 0)
                                        mnu3.Checked = False
                                End Select
                            End If
                        Next
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Main_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If HasFormBeenLoaded = False Then Exit Sub
        If HasFormBeenActivatedOnce = True Then Exit Sub
        ' When the database connection is not open or AllOk is false, user buttons are saved and
        ' the guard stays unset, so the next activation tries again.
        If MisCon.State <> ADODB.ObjectStateEnum.adStateOpen Or AllOk = False Then
            SaveUserBut()
            Exit Sub
        End If
        HasFormBeenActivatedOnce = True
        If Ones(0) Then
            ' A failed OpenMulti closes the window and ends the process before login.
            If OpenMulti() = False Then
                Me.Close()
                End
            End If
            Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            If BmpFoto Then
                BmpFrm.MdiParent = Me
                BmpFrm.Show()
                BmpFrm.SendToBack()
            Else
                ' Without the start-up photo, the third entry under top-level menu item 10 is
                ' relabelled to offer turning it on.
                Dim OptMenuItem As ToolStripMenuItem = MainMnu.Items(10)
                Dim PhotoMenu As ToolStripMenuItem = OptMenuItem.DropDownItems(2)
                PhotoMenu.Text = "Enable Photo"
                PhotoMenu.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/viewphoto.png")
            End If
            News.MdiParent = Me
            News.Show()
            News.Dock = System.Windows.Forms.DockStyle.Bottom
            Lbenter.ShowDialog()
            ' -1 from the login dialog ends the program. User 9 skips the rights step, so all
            ' menus stay as they are.
            If Suser = -1 Then
                Me.Close()
                End
            Else
                If Suser <> 9 Then
                    ' Applies rights to menu items 1 to 8. The six toolbar buttons below then copy
                    ' the enabled state of the menu entries that open the same forms.
                    For I = 1 To 8
                        CntCtrls(MainMnu.Items.Item(I))
                    Next
                    MainTools.Items.Item(0).Enabled = Mn1111.Enabled
                    MainTools.Items.Item(1).Enabled = Mn1101.Enabled
                    MainTools.Items.Item(2).Enabled = Mn1102.Enabled
                    MainTools.Items.Item(3).Enabled = Mn1104.Enabled
                    MainTools.Items.Item(6).Enabled = Mn5600.Enabled
                    MainTools.Items.Item(7).Enabled = Mn7700.Enabled
                End If
                Static UserButLoaded As Boolean ' A change of user keeps the bar as it is.
                If Not UserButLoaded Then LoadUserBut() : UserButLoaded = True
            End If
        End If
        ' One-time title and status-bar setup. A serial ending 55123 falls inside 55000–55999 and
        ' adds the introductory-edition tag to the title.
        If Ones(1) = False Then
            Me.BackColor = ColorTranslator.FromHtml("#ffffff")
            Me.Text = Strings.Left(Me.Text, 25) & " | Ver. " & Appl.PrgVer & IIf(Val(Strings.Right(Appl.SerialNo, 5)) >= 55000 And Val(Strings.Right(Appl.SerialNo, 5)) <= 55999, " (Εισαγωγική Εκδοση)", "") & " | SN:" & Appl.SerialNo & " | " & Strings.Left(Hmera(Sdate), 3) & " " & Format(Sdate, "dd/MM/yyyy")
            Select Case Appl.AccSql
                Case 0
                    Stbar.Items(5).Text = "Access"
                Case 1
                    Stbar.Items(5).Text = "SQL Server"
            End Select
            Stbar.Items(6).Text = My.Application.Info.DirectoryPath
            FixRegistry()
            CheckConvert()
            ' If GetCode still returns True after the lock dialog, the process ends. When the
            ' first check is False, Ones(1) is set and the method returns early, which skips the
            ' flag reset and timer start below.
            If GetCode() = True Then
                Lblock.ShowDialog()
                If GetCode() = True Then End
            Else
                If GetCode(True) Then
                End If
                Ones(1) = True
                Exit Sub
            End If

        End If
        ' After the first full pass Ones(0) is cleared; clearing Ones(1) at the same time means
        ' the title block runs again on a later rerun.
        If Ones(0) Then Ones(1) = False
        Ones(0) = False
        ' The start-up timer is enabled only while IntTmr0 is off.
        If IntTmr0.Enabled = False Then
            StTmr.Enabled = True
        End If
    End Sub

#Enable Warning BC42105 ' Η συνάρτηση δεν επιστρέφει τιμή σε όλες τις απόλυτες διαδρομομές του κώδικα

End Class
