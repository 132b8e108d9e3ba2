' Turns keystrokes on the ErgDt form into navigation between fields and tabs, button actions, and
' lookup windows. One KeyDown handler splits KeyData into the key code and the modifier bits. Keys
' pressed with no modifier go through a large Select Case. Ctrl+PageUp and Ctrl+PageDown go to a
' second block, and every other modifier combination is ignored. The handler depends on state
' shared with the rest of the class: KeysEnabled gates Enter, the arrows and Escape; FldCnt and
' the focused control's TabIndex go to Lbmodule; and CodeSelected, Gcode(6) and KeyPr are set
' before a lookup window is shown. Most shortcuts call the matching button's click handler
' directly with a new EventArgs, so a key press and a mouse click run the same code.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class ErgDt


    ''' <summary>
    ''' Handles KeyDown for the whole form, so it must tell apart the focused control, the selected
    ''' tab and the modifier state before acting. Setting eventArgs.Handled marks the key as
    ''' consumed; branches that skip it leave the key to normal processing.
    ''' </summary>
    Private Sub ErgDt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the low 16 bits of KeyData, so integer division by &H10000
        ' isolates them. Plain key gives 0, Shift gives 1, Ctrl gives 2, Ctrl+Shift gives 3. For
        ' example, Ctrl+PageDown is &H20000 Or 34 = &H20022, and &H20022 \ &H10000 = 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only unmodified keys reach this block, so Shift+F3 or Alt+Enter do nothing here.
        If Shift = 0 Then

            Select Case KeyCode

                Case System.Windows.Forms.Keys.Return   'ENTER
                    ' When the focused control is named "Ekeim", Enter is not marked handled and
                    ' passes on to that control unchanged.
                    If Me.ActiveControl.Name <> "Ekeim" Then
                        eventArgs.Handled = True
                        ' Advances when KeysEnabled is True, or when it is False but focus is on a
                        ' ComboBox. With KeysEnabled False and focus in a TextBox, Enter is
                        ' swallowed (Handled is already True) but focus does not move.
                        If KeysEnabled Or (Not KeysEnabled And TypeOf Me.ActiveControl Is ComboBox) Then
                            ' Lbmodule.KeyDown receives the form, the field count and the current
                            ' TabIndex to move forward. FindTab runs after it, so it works on
                            ' whatever focus the move produced.
                            Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                            Call FindTab()
                            KeyCode = 0
                            ' Reaching this line through the ComboBox exception turns KeysEnabled
                            ' back on, so the next Down/Up/Escape will act again.
                            KeysEnabled = True
                        End If
                    End If

                Case System.Windows.Forms.Keys.Down   'down
                    ' Unlike Enter, Down has no ComboBox exception: with KeysEnabled False the
                    ' arrow is left to the focused control. "Ekeim" is likewise excluded.
                    If KeysEnabled = True And Me.ActiveControl.Name <> "Ekeim" Then
                        eventArgs.Handled = True
                        Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        Call FindTab()
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.Up   'UP
                    If KeysEnabled = True And Me.ActiveControl.Name <> "Ekeim" Then
                        eventArgs.Handled = True
                        ' Mirror of the Down branch, using Lbmodule.KeyUp to move backwards before
                        ' FindTab.
                        Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                        Call FindTab()
                        KeyCode = 0
                    End If
                Case System.Windows.Forms.Keys.PageUp   'page up
                    ' PageUp and PageDown switch ErgTab pages instead of fields, and they do not
                    ' check KeysEnabled.
                    If Me.ActiveControl.Name <> "Ekeim" Then
                        eventArgs.Handled = True
                        ' Wraps around. With 5 tab pages, PageUp on index 2 gives 1, and PageUp on
                        ' index 0 gives Count - 1 = 4.
                        If Me.ErgTab.SelectedIndex > 0 Then
                            Me.ErgTab.SelectedIndex = Me.ErgTab.SelectedIndex - 1
                        Else
                            Me.ErgTab.SelectedIndex = Me.ErgTab.TabPages.Count - 1
                        End If
                        ' Changing tab re-enables key navigation, whatever state KeysEnabled was
                        ' in.
                        KeysEnabled = True
                    End If
                Case System.Windows.Forms.Keys.PageDown  'page down
                    If Me.ActiveControl.Name <> "Ekeim" Then
                        eventArgs.Handled = True
                        ' Wraps forwards. With 5 pages, PageDown on index 3 gives 4, and on index
                        ' 4 it goes back to 0.
                        If Me.ErgTab.SelectedIndex < Me.ErgTab.TabPages.Count - 1 Then
                            Me.ErgTab.SelectedIndex = Me.ErgTab.SelectedIndex + 1
                        Else
                            Me.ErgTab.SelectedIndex = 0
                        End If
                        KeysEnabled = True
                    End If
                Case System.Windows.Forms.Keys.Escape  'esc
                    ' Escape has no "Ekeim" check, only KeysEnabled. When KeysEnabled is False,
                    ' the key is not marked handled and the exit handler is not run.
                    If KeysEnabled = True Then
                        eventArgs.Handled = True
                        Call ExitBut_Click(ExitBut, New System.EventArgs())
                    End If
                Case System.Windows.Forms.Keys.F1    'f1
                    ' F1 and F2 run regardless of focus, tab or KeysEnabled.
                    eventArgs.Handled = True
                    Call LoadHelp()
                Case System.Windows.Forms.Keys.F2     'f2
                    eventArgs.Handled = True
                    Call PrtBut_Click(PrtBut, New System.EventArgs())

                Case System.Windows.Forms.Keys.F3    'f3
                    eventArgs.Handled = True
                    ' KeyPr keeps the key that opened a lookup (Keys.F3) in shared state before
                    ' any lookup form is shown.
                    KeyPr = KeyCode
                    ' Left returns the whole name when it is shorter than 7 characters. So a
                    ' 5-letter case such as "Ccode" matches only a control named exactly "Ccode",
                    ' while a 7-letter case such as "EcostCo" matches any name starting with those
                    ' 7 letters, such as "EcostCode".
                    Dim Itm As String = Microsoft.VisualBasic.Strings.Left(ActiveControl.Name, 7)
                    Select Case Itm
                        Case "Ccode"
                            ' Each lookup form is made an MDI child of Main before Show, so it
                            ' opens inside the main window rather than as a separate top-level
                            ' window.
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        Case "Eeidik"
                            ' Several fields share LbCodesSrch. CodeSelected is written before
                            ' Show, so the value for this field is already in place when the form
                            ' opens.
                            CodeSelected = 1
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Eepag"
                            CodeSelected = 8
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Eship"
                            CodeSelected = 11
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Ekathg"
                            CodeSelected = 2
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Etrap"
                            CodeSelected = 9
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "EcostCo"
                            CodeSelected = 5
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Eepid"
                            CodeSelected = 4
                            LbCodesSrch.MdiParent = Main
                            LbCodesSrch.Show()
                        Case "Eypo"
                            YpoSrch.MdiParent = Main
                            YpoSrch.Show()
                        Case "Eorario"
                            OraSrch.MdiParent = Main
                            OraSrch.Show()
                        Case "EtamCod"
                            TamSrch.MdiParent = Main
                            TamSrch.Show()
                        Case "EepidCo"
                            EpiSrch.MdiParent = Main
                            EpiSrch.Show()
                        ' These two names are shorter than 7 characters, so they match only
                        ' exactly. "EkadEid…" and "TeKadEi…" fall to their own cases below and
                        ' open a different form.
                        Case "Ekad", "TeKad"
                            KadSrch.MdiParent = Main
                            KadSrch.Show()
                        Case "Escode"
                            SymbSrch.MdiParent = Main
                            SymbSrch.Show()
                        Case "Efile1"
                            ' Each file-type field passes its own number to LoadFile. The numbers
                            ' here are 16, 17, 29 and 31.
                            Call LoadFile(16)

                        Case "Efile2"
                            Call LoadFile(17)

                        Case "Efoto"
                            Call LoadFile(29)

                        Case "Evitae"
                            Call LoadFile(31)
                        Case "EkadEid"
                            ' The relation window opens only when Ekad holds non-blank text. That
                            ' text is copied to Gcode(6) first, so the window sees the current
                            ' code; with a blank field F3 does nothing.
                            If Trim(Ekad.Text) <> "" Then
                                Gcode(6) = Ekad.Text
                                KadEidRel.MdiParent = Main
                                KadEidRel.Show()
                            End If
                        Case "TeKadEi"
                            ' Same rule as the Ekad case, but the key is read from TeKad.
                            If Trim(TeKad.Text) <> "" Then
                                Gcode(6) = TeKad.Text
                                KadEidRel.MdiParent = Main
                                KadEidRel.Show()
                            End If
                        Case "EasfKla"
                            Dim Xro As String
                            ' Builds a single string of choices separated by "|", with a "|" after
                            ' every entry including the last. Entries that continue a group start
                            ' with spaces, so their "-" lines up under the group name above.
                            Xro = "Κέντρα (χωρίς όργανα)-Μαίτρ|" & _
                                     "                     -Αρχισερβιτόροι|" & _
                                     "                     -Σερβιτόροι|" & _
                                     "                     -Μπάρμαν|" & _
                                     "                     -Βοηθοί Σερβιτόρων|" & _
                                     "                     -Βοηθοί Μπάρμαν|" & _
                                     "                     -Ντισκ Τζόκευ|" & _
                                     "Κέντρα (με όργανα)-Μαίτρ|" & _
                                     "                  -Αρχισερβοτόροι|" & _
                                     "                  -Σερβιτόροι|" & _
                                     "                  -Μπάρμαν|" & _
                                     "                  -Βοηθοί Σερβιτόρων|" & _
                                     "                  -Βοηθοί Μπάρμαν|" & _
                                     "                  -Ντίσκ Τζόκευ|" & _
                                     "                  -Μουσικοί Α|" & _
                                     "                  -Μουσικοί Β|" & _
                                     "                  -Αρτίστες Ασματος|" & _
                                     "                  -Αρτίστες Χορού|" & _
                                     "                  -Διερμηνείς|" & _
                                     "                  -Θυρωροί|" & _
                                     "                  -Ιματιοθήκες|" & _
                                     "                  -Καθαρίστριες|" & _
                                     "Κομμωτές-Κουρείς|" & _
                                     "Μανικιουρίστρες-Πεντικιουρίστες|" & _
                                     "Βοηθοί κουρείων-κομμωτηρίων|" & _
                                     "Παραγωγοί-Πλασιές-Περιοδεύοντες πωλητές|" & _
                                     "Εισπράκτορες γενικά|" & _
                                     "Οδηγοί ΤΑΞΙ (μονοβάρδια)|" & _
                                     "Οδηγοί ΤΑΞΙ (διπλοβάρδια)|" & _
                                     "Οδηγοί φορτοταξί|" & _
                                    "Αχθοφόροι πάσης φύσεως|" & _
                                    "Υπαλληλοι λουτρών|" & _
                                    "Σκοπευτήρια|" & _
                                    "Στιλβωτές-Βαφείς|" & _
                                    "Νεωκόροι-Καθαρίστριες|" & _
                                    "Ταξιθέτες κιν/φων-θεάτρων|" & _
                                    "Φωτοκινησιογράφοι|" & _
                                    "Πίνακας Α-Καπετάνιος,Μηχανικός,Αλιεργάτες|" & _
                                    "Πίνακας Α-Λοιπές ειδικότητες γενικά|" & _
                                    "Πίνακας Α-Μαθητευόμενοι|" & _
                                    "Πίνακας Β-Καπετάνιος,Μηχανικός,Αλιεργάτες|" & _
                                    "Πίνακας Β-Λοιπές ειδικότητες γενικά|" & _
                                    "Πίνακας Β-Μαθητευόμενοι|" & _
                                    "Διανομέας ετοίμων φαγητών (Καταργήθηκε)|"
                            ' Lbscroll is shown before InitScroll is called, and InitScroll then
                            ' gets its position, title and item string.
                            Lbscroll.MdiParent = Main
                            Lbscroll.Show()
                            ' Form and field positions are in pixels; InitScroll is given twips.
                            ' At 96 DPI (15 twips per pixel), a form at Left 100 with EasfKlash at
                            ' Left 200 gives 1500 + 3000 + 500 = 5000. CShort throws
                            ' OverflowException if the sum exceeds 32767.
                            Dim rr As Short = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(EasfKlash.Left) + 500)
                            ' The vertical anchor is 1000 twips above the sum of form and field
                            ' tops, so the list opens above the field rather than under it.
                            Dim cc As Short = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(EasfKlash.Top) - 1000)
                            ' The last argument, False, is passed only in this call; the
                            ' LbScrollBig call below passes just four arguments.
                            Lbscroll.InitScroll(rr, cc, "Επιλογή Κλάσης", Xro, False)
                        Case "EeidAsf"
                            Dim Xro As String
                            Xro = ""
                            ' Each entry begins with its two-digit code and ends with "|". Entries
                            ' are appended one by one, so the order here is the order of the list.
                            Xro = Xro & "01 Εργαζόμενοι Συνταξιούχοι ΙΚΑ ή άλλων ταμείων πλην ΝΑΤ,ΟΓΑ, (Με ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ)|"
                            Xro = Xro & "02 Εργαζόμενοι Συνταξιούχοι  άλλων ταμείων πλην ΝΑΤ,ΟΓΑ (Με ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΑΠΟ ΑΛΛΟ ΤΑΜΕΙΟ)|"
                            Xro = Xro & "03 Εργαζόμενοι Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,και συνταξιούχοι" & _
                               " ΙΚΑ Ν 3163/55 ( ΜΕ ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ ) χωρίς διπλασιασμό κλάδου σύνταξης|"
                            Xro = Xro & "04 Εργαζόμενοι Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,ΙΚΑ Ν 3163/55,(χωρίς" & _
                    " ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) και χωρίς διπλασιασμό κλάδου σύνταξης|"
                            Xro = Xro & "05 Εργαζόμενοι Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,ΙΚΑ Ν 3163/55," & _
                        " (ΜΕ ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) και διπλασιασμό κλάδου σύνταξης |"
                            Xro = Xro & "06 Εργαζόμενοι Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,ΙΚΑ Ν 3163/55, (χωρίς" & _
                    " ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) με διπλασιασμό κλάδου σύνταξης|"
                            Xro = Xro & "07 α) Παράλληλα ασφαλισμένοι επιλέξαντες κλάδο ΑΣΘΕΝΕΙΑΣ άλλου" & _
                            " φορέα  β)  Συνταξιούχοι λόγω θανάτου που έχουν επιλέξει την ασφάλιση του κλάδου" & _
                            " ΑΣΘΕΝΕΙΑΣ ΣΕ ΕΙΔΟΣ από άλλο φορέα|"
                            Xro = Xro & "08 Ασφαλισμένοι σύμφωνα με τις διατάξεις του Ν.1759/88, συγγενείς Α" & _
                        " και Β βαθμού εργοδότη που έχει ατομική επιχείρηση.|"
                            Xro = Xro & "09 Εξαιρούμενοι από την ασφάλιση ΙΚΑ ΤΕΑΜ για διάφορους λόγους όπως πχ." & _
                        " πολλαπλή απασχόληση με την αυτή ειδικότητα και υπαγωγή στην   " & _
                        "επικουρική ασφάλιση άλλου φορέα|"
                            Xro = Xro & "10 Εργαζόμενοι που επέλεξαν την συνέχιση της ασφάλισης τους στο" & _
                        " επικουρικό κλάδο ΙΚΑ ΤΕΑΜ με τις διατάξεις του Ν.1976/91ή οι καθ' οιονδήποτε" & _
                        " τρόπο εξαιρεθέντες από την ασφάλιση του επικουρικού ταμείου στο οποίο υπάγονται" & _
                        " με βάση την επαγγελματική τους ιδιότητα ( πχ ηλεκτρολόγοι απασχολούμενοι στην Δωδεκάνησο)|"
                            Xro = Xro & "11 ΝΕΟΙ ασφαλισμένοι εξαιρούμενοι από τον κλάδο σύνταξης και παροχών" & _
                            " ασθενείας σε είδος λόγω παράλληλης ασφάλισης σε άλλο ταμείο (αρθ.39 Ν.2084/92)|"
                            Xro = Xro & "12 Ασφαλισμένοι εξαιρούμενοι από την ασφάλιση κλάδου ασθενείας σε είδος" & _
                            " του ΙΚΑ και από τον επικουρικό κλάδο ΙΚΑ ΤΕΑΜ.|"
                            Xro = Xro & "13 Ασφαλισμένοι εξαιρούμενοι από τον κλάδο ΠΑΡΟΧΩΝ ΑΣΘΕΝΕΙΑΣ ΣΕ " & _
                            "ΕΙΔΟΣ ΚΑΙ ΣΕ ΧΡΗΜΑ|"
                            Xro = Xro & "14 Ασφάλιση σπουδαστών ΤΕΙ-ΑΕΙ που πραγματοποιούν την πρακτική τους" & _
                            " άσκηση|"
                            Xro = Xro & "15 Απασχολούμενοι με σύμβαση μίσθωσης έργου ή εξαιρούμενοι από την" & _
                            " ασφάλιση στους κλάδους ή λογαριασμούς οργανισμών κοινωνικής πολιτικής για οποιοδήποτε λόγο|"
                            Xro = Xro & "16 Μαθητές - τεχνίτες Β.Δ. 6-6-1952, Σχολών Μαθητείας ΟΑΕΔ και Ιδρυμάτων" & _
                     " παιδικής μέριμνας|"
                            Xro = Xro & "17 Αξιωματικοί πολεμικής διαθεσιμότητας.|"
                            Xro = Xro & "18 ΝΕΟΙ ασφαλισμένοι εξαιρούμενοι από την ασφάλιση του κλάδου σύνταξης" & _
                            " (κύριας και επικουρικής) και κλάδου παροχών ασθενείας σε είδος σύμφωνα με το " & _
                            "άρθρο 39 Ν.2084/92|"
                            ' Entries 19, 20, 22, 26 and others are built from several appends.
                            ' Only the final piece ends in "|", so the pieces join into one list
                            ' item.
                            Xro = Xro & "19 Ασφαλισμένοι εξαιρούμενοι από την ασφάλιση του κλάδου σύνταξης "
                            Xro = Xro & "(κύριας και επικουρικής) και από το "
                            Xro = Xro & " κλάδο παροχών ασθενείας (σε είδος και  σε χρήμα)|"
                            Xro = Xro & "20 Ασφαλισμένοι που συνεχίζουν την ασφάλισή τους στα Βαρέα και ανθυγιεινά"
                            Xro = Xro & " με βάση τις αρχές της τυπικής ασφάλισης.(Σημείωση. Στην προκειμένη περίπτωση θα πρέπει απαραίτητα να έχει" & _
                 " προηγηθεί έκδοση σχετικής απόφασης Διευθυντού)|"
                            Xro = Xro & "21 Ασφαλισμένοι με βάση δικαστική απόφαση(όταν δεν αφορά πραγματική απασχόληση) ή τελούντες σε διαθεσιμότητα ή επίσχεση εργασίας(Σημείωση. Στην περίπτωση αυτή εξαιρούνται από την προστασία του ΚΒΑΕ)|"
                            Xro = Xro & "22 Ασφαλισμένοι εξαιρούμενοι από την ασφάλιση του κλάδου παροχών ασθενείας(σε είδος και "
                            Xro = Xro & "χρήμα)και του επικουρικού κλάδου ΙΚΑ-ΤΕΑΜ|"
                            Xro = Xro & "23 Εργαζόμενοι με σύμβαση μίσθωσης έργου οι οποίοι είναι παράλληλα ασφαλισμένοι για τον κλάδο παροχών ασθενείας σε είδος από άλλο φορέα|"
                            Xro = Xro & "24 Νέοι ασφαλισμένοι εξαιρούμενοι από την ασφάλιση του ΙΚΑ βάσει του Ν. 2084/92 από τους κλάδους σύνταξης και παροχών " & _
                          "ασθενείας σε είδος απασχολούμενοι με σύμβαση μίσθωσης έργου ή σε εργοδότη ατομικής  επιχείρησης με τον οποίο έχουν συγγενική σχέση Α και Β βαθμού|"
                            Xro = Xro & "25 Συνταξιούχοι ΙΚΑ ή  οποιουδήποτε άλλου φορέα κυρίας ασφάλισης (Με ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) εργαζόμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "26 Συνταξιούχοι ΙΚΑ ή  οποιουδήποτε άλλου φορέα κυρίας ασφάλισης "
                            Xro = Xro & "(χωρίς ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) εργαζόμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "27 Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,ΙΚΑ Ν 3163/55 (ΜΕ ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) " & _
                          "και διπλασιασμό κλάδου σύνταξης εργαζόμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "28 Συνταξιούχοι Δημοσίου, ΝΑΤ,ΟΓΑ,ΙΚΑ Ν 3163/55 (χωρίς " & _
                          "ΑΣΘΕΝΕΙΑ ΣΕ ΕΙΔΟΣ ΙΚΑ) και διπλασιασμό κλάδου σύνταξης εργαζόμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "29 Απασχολούμενοι με σύμβαση μίσθωσης έργου οι οποίοι εξαιρούνται από την ασφάλιση ΙΚΑ ΤΕΑΜ για οποιοδήποτε λόγο|"
                            Xro = Xro & "30 Εργαζόμενοι οι οποίοι επέλεξαν την συνέχιση της ασφάλισης στο ΙΚΑ ΤΕΑΜ (όπως περίπτωση 10) και " & _
                             "συνδέονται με τον εργοδότη τους με σύμβαση μίσθωσης έργου ή εξαιρούμενοι από την ασφάλιση στους κλάδους ή λογαριασμούς οργανισμών κοινωνικής πολιτικής για οποιοδήποτε λόγο|"
                            Xro = Xro & "31 ΝΕΟΙ ασφαλισμένοι εξαιρεθέντες από τον κλάδο σύνταξης και παροχών " & _
                             "ασθενείας σε είδος λόγω παράλληλης ασφάλισης σε άλλο φορέα (αρθ..39 Ν.2084/92) απασχολούμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "32 Ασφαλισμένοι εξαιρούμενοι από τον κλάδο παροχών ασθενείας σε είδος και τον επικουρικό κλάδο ΙΚΑ " & _
                              "ΤΕΑΜ απασχολούμενοι με σύμβαση   μίσθωσης έργου|"
                            Xro = Xro & "33 Ασφαλισμένοι εξαιρούμενοι από τον κλάδο παροχών ασθενείας σε είδος και χρήμα απασχολούμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "34 Ασφαλισμένοι εξαιρούμενοι από τον κλάδο παροχών ασθενείας σε είδος και χρήμα και από τον επικουρικό κλάδο ΙΚΑ ΤΕΑΜ απασχολούμενοι με σύμβαση μίσθωσης έργου|"
                            Xro = Xro & "35 ΝΕΟΙ ΠΑΡΑΛΛΗΛΑ  ΑΣΦΑΛΙΣΜΕΝΟΙ ΣΤΟΝ ΟΓΑ|"
                            Xro = Xro & "36 Ασφάλιση σπουδαστών ΤΕΙ-ΑΕΙ που πραγματοποιούν την πρακτική τους " & _
                              "άσκηση και δεν καλύπτονται από άλλο φορέα για τον κλάδο παροχών ασθενείας σε είδος|"
                            Xro = Xro & "37 Εργαζόμενοι ΣΥΝΤΑΞΙΟΥΧΟΙ συνδεόμενοι με σχέση μίσθωσης έργου, "
                            Xro = Xro & "στους οποίους έχει εφαρμογή το άρθρο 63 του ν. 2676/1999|"
                            Xro = Xro & "38 Νέοι ασφαλισμένοι εξαιρούμενοι από τον κλάδο σύνταξης ΙΚΑ-ΕΤΑΜ "
                            Xro = Xro & " λόγω παράλληλης ασφάλισης|"
                            Xro = Xro & "39 Άνεργοι που προσλαμβάνονται σε θέσεις εργασίας κατά τη διάρκεια της " & _
                              "επιδότησής τους από τον ΟΑΕΔ και εξαιρούνται από τον κλάδο ανεργίας κατά το άρθρο 1 ν.3227/2004|"
                            Xro = Xro & "40 Επιδοτουμενοι από ΟΑΕΔ ανεργοι 16-24 ετων για ανάκτηση "
                            Xro = Xro & "εργασιακής εμπειριας ΥΠ.ΑΠ. 13251/531/2010|"
                            Xro = Xro & "41 Ασφαλισμένοι εξαιρούμενοι από τον κλάδο ασφαλισης και "
                            Xro = Xro & "παροχών ασθενείας σε ειδος και χρήμα λόγω παράλληλης ασφάλισης σε άλλο ταμείο|"
                            Xro = Xro & "42 Νέοι ασφαλισμένοι που παράλληλα ασφαλίζονται στον ΟΑΕΕ-ΤΕΒΕ "
                            Xro = Xro & "και εξαιρούνται από τον κλάδο συνταξης,ασθενειας σε έιδος και ανεργίας|"
                            ' Numbering jumps from 42 to 50. An entry's position in the list
                            ' therefore differs from its code from here on: the 43rd entry carries
                            ' code 50.
                            Xro = Xro & "50 Εξαίρεση από τον Κλάδο Ασθένειας  σε Είδος και Χρήμα "
                            Xro = Xro & "υπαγόμενων στην ασφάλιση Ε.Υ.Δ.Α.Π., Τ.Υ.Π.Ε.Τ., Α.Τ.Π.Σ.Υ.Τ.Ε., ΤΑΜΕΙΟΥ ΟΡΚΩΤΩΝ ΛΟΓΙΣΤΩΝ|"
                            Xro = Xro & "51 Εξαίρεση από τον Κλάδο Ασθένειας  σε Είδος "
                            Xro = Xro & "π.χ. συμβασιούχων της Εθνικής Τράπεζας ή της Τράπεζας " & _
                              "της Ελλάδος με υπαγωγή για είδος στο Τ.Υ.Π.Ε.Τ. ή  Α.Τ.Π.Σ.Υ.Τ.Ε. " & _
                              "αντίστοιχα» με ισχύ από 1/6/2016|"
                            Xro = Xro & "52 Εξαίρεση από τον Κλάδο Επικουρικής Ασφάλισης (π.χ. ασφαλισμένων τ. ΕΤΑΑ "
                            Xro = Xro & "- Τομέας ΤΣΜΕΔΕ σύμφωνα με τις διατάξεις του άρθρου 59, νόμου 3996/2011 με ισχύει 1/1/2017)|"
                            Xro = Xro & "53 Εξαίρεση από τον Κλάδο Επικουρικής Ασφάλισης " & _
                         "και Πρόνοιας υπαγόμενων στην ασφάλιση Ταμείων τα οποία παραμένουν " & _
                         "εκτός Ε.Τ.Ε.Α.Ε.Π. (π.χ. Επαγγελματικά Ταμεία ως Ν.Π.Ι.Δ. – Τ.Ε.Α. " & _
                         "- Ε.Α.Π.Α.Ε. – Ασφαλιστών & Ασφαλιστικών Επιχειρήσεων, Ε.Τ.Ε.Α.Π.Ε.Π.|"
                            Xro = Xro & "54 Εξαίρεση από τους Κλάδους Ασθένειας  (Είδος και Χρήμα)  " & _
                                "Επικουρικής Ασφάλισης και Πρόνοιας υπαγόμενων στην ασφάλιση του Ε.Δ." & _
                                "Ο.Ε.Α.Π. », με ισχύ από 1/12/2017|"

                            ' The longer special-insurance list uses LbScrollBig, which is
                            ' likewise shown before InitScroll.
                            LbScrollBig.MdiParent = Main
                            LbScrollBig.Show()
                            ' This list is also positioned from EasfKlash, not from the focused
                            ' EeidAsf control, offset 2000 twips left and 2000 up. The same Short
                            ' range limit applies.
                            Dim r1 As Short = CShort(VB6.PixelsToTwipsX(Me.Left) + VB6.PixelsToTwipsX(EasfKlash.Left) - 2000)
                            Dim c1 As Short = CShort(VB6.PixelsToTwipsY(Me.Top) + VB6.PixelsToTwipsY(EasfKlash.Top) - 2000)
                            LbScrollBig.InitScroll(r1, c1, "Επιλογή Ειδικής Ασφάλισης", Xro)
                    End Select
                Case System.Windows.Forms.Keys.F4   'f4
                    ' F4 depends on the tab: on page 4 it runs the AnalBut handler, and on page 1
                    ' it acts only while focus is in Efile1 or Efile2. On other pages the key is
                    ' not marked handled.
                    If ErgTab.SelectedIndex = 4 Then
                        eventArgs.Handled = True
                        Call AnalBut_Click(AnalBut, New System.EventArgs())
                    End If
                    If ErgTab.SelectedIndex = 1 Then
                        If Me.ActiveControl.Name = "Efile1" Then
                            eventArgs.Handled = True
                            ' Reuses the double-click handler so F4 and a double click on the file
                            ' field do the same thing.
                            Call Efile1_DoubleClick(Efile1, New System.EventArgs())
                        End If
                        If Me.ActiveControl.Name = "Efile2" Then
                            eventArgs.Handled = True
                            Call Efile2_DoubleClick(Efile2, New System.EventArgs())
                        End If
                    End If

                Case System.Windows.Forms.Keys.F5   'f5
                    ' F5, F6 and F7 each open a search form as an MDI child of Main, whatever tab
                    ' or field has focus.
                    eventArgs.Handled = True
                    ErgApodSrch.MdiParent = Main
                    ErgApodSrch.Show()
                Case System.Windows.Forms.Keys.F6     'f6
                    eventArgs.Handled = True
                    ErgDatesSrch.MdiParent = Main
                    ErgDatesSrch.Show()
                Case System.Windows.Forms.Keys.F7     'f7
                    eventArgs.Handled = True
                    ErgDanSrch.MdiParent = Main
                    ErgDanSrch.Show()
                Case System.Windows.Forms.Keys.F8     'f8
                    eventArgs.Handled = True
                    ' ShowDialog is modal, so this handler does not return until ErgMikta is
                    ' closed. The other F-key forms use Show and return at once.
                    ErgMikta.ShowDialog()
                Case System.Windows.Forms.Keys.F9    'f9
                    ' F9 is marked handled on every tab, even when none of the conditions below
                    ' applies and nothing runs.
                    eventArgs.Handled = True
                    If ErgTab.SelectedIndex = 4 Then
                        Call SymbBut_Click(SymbBut, New System.EventArgs())
                    End If
                    ' On tab 0, F9 obeys KodBut.Enabled, so the shortcut is blocked whenever the
                    ' button itself is disabled.
                    If ErgTab.SelectedIndex = 0 And KodBut.Enabled = True Then
                        Call KodBut_Click(KodBut, New System.EventArgs())
                    End If
                    ' On tab 2, F9 loads only when Appl.Quanetia is set.
                    If ErgTab.SelectedIndex = 2 And Appl.Quanetia = True Then
                        Call LoadQuanetiaTam()
                    End If

                Case System.Windows.Forms.Keys.F10    'f10
                    eventArgs.Handled = True
                    ' F10 saves by running the SaveBut click handler, so keyboard and button saves
                    ' follow the same path.
                    SaveBut_Click(SaveBut, New System.EventArgs())
                    KeyCode = 0
            End Select
        End If
        ' Ctrl with no other modifier. KeyCode still holds the pressed key here, because every
        ' branch that zeroes it runs only when Shift is 0.
        If Shift = 2 Then
            If (KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown) Then
                ' On tab 0, Ctrl+PageUp/PageDown steps through records only when Ergasia(11)
                ' equals 2. GetErgaz receives True for PageDown and False for PageUp.
                If ErgTab.SelectedIndex = 0 And Ergasia(11) = 2 Then
                    Call GetErgaz(KeyCode = System.Windows.Forms.Keys.PageDown)
                End If
                ' On tab 2, both Ctrl+PageUp and Ctrl+PageDown run the TamBut handler. This block
                ' never sets Handled, so the key also continues to the focused control.
                If ErgTab.SelectedIndex = 2 Then
                    Call TamBut_Click(TamBut, New System.EventArgs())
                End If
            End If
        End If
    End Sub

End Class
