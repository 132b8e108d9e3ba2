Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class LbCompSrch
    Inherits System.Windows.Forms.Form

    '-----------------------Ταυτότητα Οφειλών ΤΑΧΙΣ-NET---------------------------------
    '-----------------------------------------------------------------------------------
    'ας προσεχθεί πως λόγω του ότι η Cnt έχει την τιμή με την οποία διαβάζουμε την 
    'στήλη(1η Διάσταση) και την γραμμή(2η Διάσταση) του πίνακα Xreh(,)
    '-----------------------Ταυτότητα Οφειλών ΤΑΧΙΣ-NET---------------------------------
    'και μετά να φορέσει στοιχεία

    ''' <summary>
    ''' Each page load advances a chain of pages keyed on the URL. Every branch navigates to the
    ''' next page, and the following DocumentComplete carries on from there.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(eventSender As Object, eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim brdoc As mshtml.HTMLDocument
        Dim brbtn As mshtml.HTMLButtonElement
        Dim brAnch As mshtml.HTMLAnchorElement
        Dim brTC As mshtml.HTMLTableCell
        Dim URL As String = eventArgs.uRL.ToString()
        Dim YrTxSc1, YrTxSc2, YrTxSc4 As Short

        ' Once the logout anchor has been clicked, any later page loads are ignored.
        If LogOut Then Exit Sub
        ' Any runtime error resumes at the next statement, so a failed lookup or CDbl leaves that
        ' slot unchanged and the scan continues.
        On Error GoTo Proch
        '*****************Login Ταχισ***************************************************
        If Microsoft.VisualBasic.Left(URL, 39) = "https://login.gsis.gr/mylogin/login.jsp" Then
            ' Credentials are typed only on the first visit to the login page; a later visit to it
            ' ends the handler without submitting.
            If FrstTm = True Then
                FrstTm = False
                brdoc = WebBr.Document
                ' Rslt field 0 is the username and field 1 is the password.
                brdoc.getElementsByName("username").item(0).Value = Trim(Rslt.Fields(0).Value)
                brdoc.getElementsByName("password").item(0).value = Trim(Rslt.Fields(1).Value)

                brbtn = brdoc.getElementsByName("btn_login").item(0)
                brbtn.click()
            Else
                GoTo Fige
            End If
        End If

        '*****************MAIN TAXIS PAGE***********************************************
        'Την αντάλλαξα με την home.htm και έβγαζε δικιά της σελίδα
        If Microsoft.VisualBasic.Left(URL, 53) = "https://www1.gsis.gr/taxisnet/info/protected/home.htm" Then
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayDebtInfoAndPay.htm")
        End If

        '***************ΔΗΛΩΣΕΙΣ************************************
        '---------------Οφειλών----------------------------------------
        '----------------Ρυθμίσεων-------------------------------------

        '***********WEB Οφειλών
        If URL = "https://www1.gsis.gr/taxisnet/info/protected/displayDebtInfoAndPay.htm" And FrstRead Then
            ' All 200 slots of both rows are cleared before the first pass, so the arrays must be
            ' sized at least (1, 199).
            For YrTxSc1 = 0 To 199
                Xreh(0, YrTxSc1) = ""
                Xreh(1, YrTxSc1) = ""
                XrehAx(0, YrTxSc1) = 0
                XrehAx(1, YrTxSc1) = 0
                Taytot(0, YrTxSc1) = ""
                Taytot(1, YrTxSc1) = ""
            Next YrTxSc1
            ' Starting at -1 makes the first expected button showTObut_0. Buttons are matched only
            ' in sequence, so an id out of order is passed over.
            YrTxSc2 = -1
            Cnt = 0
            brdoc = WebBr.Document
            For YrTxSc1 = 0 To brdoc.all.length - 1
                If brdoc.all.item(YrTxSc1).GetType().Name = "HTMLButtonElementClass" Then
                    brbtn = brdoc.all.item(YrTxSc1)
                    If brbtn.id = "showTObut_" & YrTxSc2 + 1 Then
                        If Trim(brbtn.innerText) = "Ταυτότητα" Then
                            If Cnt > 199 Then Exit For
                            ' The positions -12 and -4 are counted in document.all from the button
                            ' and depend on the page markup staying exactly the same.
                            brTC = brdoc.all.item(YrTxSc1 - 12) 'Ετος Ημερομηνίας Ταυτότητας Οφειλής
                            Xreh(0, Cnt) = brTC.innerText
                            brTC = brdoc.all.item(YrTxSc1 - 4) '----------------ΠΟΣΟ
                            ' CDbl parses with the current culture's decimal and group separators.
                            XrehAx(0, Cnt) = CDbl(brTC.innerText)
                            Cnt += 1
                            If Cnt > 199 Then Exit For
                            YrTxSc2 = YrTxSc2 + 1 'Αριθμός θέσης σε Tables με id = installmentInfo
                            ' The whole document is searched again for each debt to find its
                            ' installmentInfo_n table.
                            For YrTxSc4 = 0 To brdoc.all.length - 1
                                If brdoc.all.item(YrTxSc4).GetType().Name = "HTMLTableClass" Then
                                    Dim brTab As mshtml.HTMLTable = brdoc.all.item(YrTxSc4)
                                    If brTab.id = "installmentInfo_" & YrTxSc2 Then
                                        Dim YrTxSc3 As Short = YrTxSc4 + 1
                                        ' Rows are read from just after the table until the next
                                        ' installmentInfo table begins or the end of the document
                                        ' is near.
                                        Do
                                            If brdoc.all.item(YrTxSc3).GetType().Name = "HTMLTableRowClass" Then
                                                Dim brTr As mshtml.HTMLTableRow = brdoc.all.item(YrTxSc3)
                                                ' Only rows whose class starts with "tblRow", other
                                                ' than "tblRowX", are treated as installment lines.
                                                ' In these, the cell at +2 is the due date and the
                                                ' cell at +5 is the payment amount.
                                                If Microsoft.VisualBasic.Left(brTr.className, 6) = "tblRow" And brTr.className <> "tblRowX" Then
                                                    '------------------------------Αφου βρει γραμμή για δόση 1 η πρώτη που μετράει
                                                    'από πάνω προς τα κάτω και έχοντας ανοίξει ταυτότητα Οφειλής
                                                    'διαβάζει το ΠΟΣΟ ΠΛΗΡΩΜΗΣ(Αν είναι 0)---------------------------------
                                                    brTC = brdoc.all.item(YrTxSc3 + 5)
                                                    ' Installments with a zero payment amount are
                                                    ' skipped.
                                                    If CDbl(brTC.innerText) <> 0 Then
                                                        '-------------Αφού έβρει ότι το ΠΟΣΟ ΠΛΗΡΩΜΗΣ είναι διάφορο του 0
                                                        'παίρνει την 1η δόση και το ΠΟΣΟ ΠΛΗΡΩΜΗΣ και ανεβάζει κατά ένα τον μετρητή της γραμμής
                                                        'που θα αποταθει στον επόμενο πίνακα χρέους στην περίπτωση που είναι περισσότερες απο 200---------------------------------------------------------
                                                        If Cnt > 199 Then GoTo Proc1
                                                        brTC = brdoc.all.item(YrTxSc3 + 2)
                                                        Xreh(0, Cnt) = brTC.innerText
                                                        brTC = brdoc.all.item(YrTxSc3 + 5) 'Ποσό Πληρωμής
                                                        XrehAx(0, Cnt) = CDbl(brTC.innerText)
                                                        Cnt += 1
                                                        If Cnt > 199 Then GoTo Proc1
                                                    End If
                                                End If
                                            End If
                                            YrTxSc3 = YrTxSc3 + 1
                                            ' The scan stops one element before the last element
                                            ' of the document.
                                            If YrTxSc3 = brdoc.all.length - 1 Then Exit Do
                                            If brdoc.all.item(YrTxSc3).GetType().Name = "HTMLTableClass" Then
                                                Dim brTab2 As mshtml.HTMLTable = brdoc.all.item(YrTxSc3)
                                                If brTab2.id = "installmentInfo_" & YrTxSc2 + 1 Then
                                                    Exit Do
                                                End If
                                            End If
                                        Loop Until False
                                    End If
                                End If
                            Next YrTxSc4
                        End If
Proc1:
                    End If
                End If
            Next YrTxSc1
            ' The first pass continues on the arrangements page while FrstRead is still True.
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayArrangementInfoAndPay.htm")
        End If
        '*********WEB Ρυθμίσεων
        If URL = "https://www1.gsis.gr/taxisnet/info/protected/displayArrangementInfoAndPay.htm" And FrstRead Then
            YrTxSc2 = -1
            Cnt = 0
            brdoc = WebBr.Document
            For YrTxSc1 = 0 To brdoc.all.length - 1
                If brdoc.all.item(YrTxSc1).GetType().Name = "HTMLButtonElementClass" Then
                    brbtn = brdoc.all.item(YrTxSc1)
                    If brbtn.id = "showTObut_" & YrTxSc2 + 1 Then
                        If Trim(brbtn.innerText) = "Ταυτότητα" Then
                            ' On this page the year sits 11 elements before the button, one closer
                            ' than on the debt page.
                            brTC = brdoc.all.item(YrTxSc1 - 11) 'Ετος Ρύθμισης
                            Xreh(1, Cnt) = brTC.innerText
                            brTC = brdoc.all.item(YrTxSc1 - 4) 'Ποσό Ρύθμισης Οφειλής
                            XrehAx(1, Cnt) = CDbl(brTC.innerText)
                            Cnt += 1
                            If Cnt > 199 Then Exit For
                            YrTxSc2 = YrTxSc2 + 1 'Αριθμός θέσης σε Tables με id = installmentInfo
                            For YrTxSc4 = 0 To brdoc.all.length - 1
                                If brdoc.all.item(YrTxSc4).GetType().Name = "HTMLTableClass" Then
                                    Dim brTab As mshtml.HTMLTable = brdoc.all.item(YrTxSc4)
                                    If brTab.id = "installmentInfo_" & YrTxSc2 Then
                                        Dim YrTxSc3 As Short = YrTxSc4 + 1
                                        Do
                                            If brdoc.all.item(YrTxSc3).GetType().Name = "HTMLTableRowClass" Then
                                                Dim brTr As mshtml.HTMLTableRow = brdoc.all.item(YrTxSc3)
                                                If Microsoft.VisualBasic.Left(brTr.className, 6) = "tblRow" And brTr.className <> "tblRowX" Then
                                                    'Αφου βρει γραμμή για δόση 1 η πρώτη που μετράει από πάνω προς τα κάτω
                                                    'και έχοντας ανοίξει ταυτότητα ΡΥΘΜΙΣΗΣ διαβάζει το ΠΟΣΟ ΠΛΗΡΩΜΗΣ(Αν είναι 0)
                                                    brTC = brdoc.all.item(YrTxSc3 + 5)
                                                    If CDbl(brTC.innerText) <> 0 Then
                                                        'Αφού βρει ότι το ΠΟΣΟ ΠΛΗΡΩΜΗΣ είναι διάφορο του 0
                                                        'παίρνει την 1η δόση και το ΠΟΣΟ ΠΛΗΡΩΜΗΣ και ανεβάζει κατά ένα τον μετρητή της γραμμής
                                                        'που θα αποταθει στον επόμενο πίνακα χρέους στην περίπτωση που είναι περισσότερες απο 200
                                                        'Δεν θα πρέπει να έχει συμπληρωμένο ΠΟΣΟ ΠΛΗΡΩΜΗΣ καθώς εφτάνει η ΛΗΞΗΠΡΟΘΕΣΜΙΑΣ
                                                        brTC = brdoc.all.item(YrTxSc3 + 2) 'Λήξη Προθεισμίας 
                                                        ' Only installments due no later than next year are
                                                        ' kept. For example, in 2024 dates up to the end of
                                                        ' 2025 are listed.
                                                        If Year(CDate(brTC.innerText)) <= Year(Now) + 1 Then
                                                            '------------------------------------------------------------------------------------
                                                            'Δεν εμφανίζνται τα οφειλόμενα ποσά που έχουν ενταχθεί σε ρύθμιση τα τυχόν έγινε πληρωμή.
                                                            brTC = brdoc.all.item(YrTxSc3 + 2)
                                                            Xreh(1, Cnt) = brTC.innerText
                                                            brTC = brdoc.all.item(YrTxSc3 + 5) 'Ποσό Πληρωμής
                                                            XrehAx(1, Cnt) = CDbl(brTC.innerText)
                                                            Cnt += 1
                                                            If Cnt > 199 Then GoTo Proc2 'απ. 29/01/2018
                                                        End If
                                                    End If
                                                End If
                                            End If
                                            YrTxSc3 = YrTxSc3 + 1
                                            If YrTxSc3 = brdoc.all.length - 1 Then Exit Do
                                            If brdoc.all.item(YrTxSc3).GetType().Name = "HTMLTableClass" Then
                                                Dim brTab2 As mshtml.HTMLTable = brdoc.all.item(YrTxSc3)
                                                If brTab2.id = "installmentInfo_" & YrTxSc2 + 1 Then
                                                    Exit Do
                                                End If
                                            End If
                                        Loop Until False
                                    End If
                                End If
                            Next YrTxSc4
                        End If
                        '************************************************************************************************************************
Proc2:
                    End If
                End If
            Next YrTxSc1
            ' From here on, the second pass clicks each identity button in turn to collect its
            ' code.
            FrstRead = False 'Αφού διαβάσει μια φορά το FrstRead τίθεται σε False(από True)
            'και ξαναρχίζει διαδικασία Ιδια ταυτότητα,(προκαταβολικά ανοίγει δόσις,(τσεκάρει κατ'αρχήν αν 
            'έχει πληρωμή) και ενημερώνει την ΧρεωστAx(2,'200) με πόσα αντίστοιχα ευρώ
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayDebtInfoAndPay.htm")
            ' Cnt now counts buttons, so it restarts at 0 to match showTObut_0.
            Cnt = 0 'Αρχικοποιείται ο μετρητής για την επανάληψη του loop απο την αρχή
            GoTo Fige
        End If

        ' The button loads the debt code page, which stores the code, advances Cnt and returns
        ' here. When no button with the next number exists, the arrangements page is taken next
        ' with Cnt back at 0.
        If URL = "https://www1.gsis.gr/taxisnet/info/protected/displayDebtInfoAndPay.htm" And FrstRead = False Then
            'ΠΑΤΙΕΣΗ ΤΩΝ BUTTONS ΓΙΑ ΕΜΦΑΝΙΣΗ ΤΩΝ ΚΩΔΙΚΩΝ ΤΑΥΤΟΤΗΤΑΣ-------------------------------------------------------
            Dim It As Boolean = False
            brdoc = WebBr.Document
            ' Taytot rows are numbered by button. Xreh rows also include installment lines, so the
            ' two indexes differ once a debt has installments.
            brbtn = brdoc.getElementById("showTObut_" & Cnt)
            If Not IsNothing(brbtn) Then
                It = True
                ' Disabled buttons are enabled first so every debt's code is requested.
                If brbtn.disabled = True Then
                    brbtn.disabled = False
                End If
                brbtn.click()
            Else
                It = False
            End If
            If It = False Then
                Cnt = 0
                WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayArrangementInfoAndPay.htm")
            End If
            GoTo Fige
        End If

        '***********Σελίδα Ταυτότητας Οφειλής
        If Microsoft.VisualBasic.Left(URL, 64) = "https://www1.gsis.gr/taxisnet/info/protected/displayDebtCode.htm" Then
            brdoc = WebBr.Document
            For YrTxSc1 = 0 To brdoc.all.length - 1
                If brdoc.all.item(YrTxSc1).GetType().Name = "HTMLTableCellClass" Then
                    brTC = brdoc.all.item(YrTxSc1)
                    ' The code is read from the cell after the label; if the label appears more
                    ' than once, the last match is kept.
                    If brTC.innerText = "Ταυτότητα Οφειλής" Then
                        brTC = brdoc.all.item(YrTxSc1 + 1)
                        Taytot(0, Cnt) = brTC.innerText
                    End If
                End If
            Next YrTxSc1
            ' Advancing Cnt makes the next return to the list click the following button.
            Cnt += 1
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayDebtInfoAndPay.htm")
            GoTo Fige
        End If

        '----------------------LOGOUT ΑΠΟ WEB TAXIS----------------------------------
        'Όταν δεν υπάρχουν άλλες ταυτότητες ρυθμίσεων, βρίσκεται η βούλα (btn-danger), πατιέται
        'και σταματά η ανάγνωση-----------------------------------------
        If URL = "https://www1.gsis.gr/taxisnet/info/protected/displayArrangementInfoAndPay.htm" And FrstRead = False Then
            Dim It As Boolean = False
            brdoc = WebBr.Document
            brbtn = brdoc.getElementById("showTObut_" & Cnt)
            If Not IsNothing(brbtn) Then
                It = True
                If brbtn.disabled = True Then
                    brbtn.disabled = False
                End If
                brbtn.click()
            Else
                It = False
            End If
            ' With no arrangement buttons left, the portal is signed out of and the list is
            ' printed.
            If It = False Then
                Cnt = 0
                brdoc = WebBr.Document
                For YrTxSc1 = 0 To brdoc.all.length - 1
                    If brdoc.all.item(YrTxSc1).GetType().Name = "HTMLAnchorElementClass" Then
                        brAnch = brdoc.all.item(YrTxSc1)
                        'Βούλα btn btn-danger
                        If InStr(" " & brAnch.className & " ", " btn-danger ") > 0 Then
                            brAnch.click()
                            LogOut = True
                            Exit For
                        End If
                    End If
                Next YrTxSc1
                ' Printing runs even when no logout anchor was found, and in that case LogOut
                ' stays False.
                PrtYpoxr()
            End If
            GoTo Fige
        End If

        '***********Σελίδα Ταυτότητας Ρυθμισμένης Οφειλής
        If Microsoft.VisualBasic.Left(URL, 71) = "https://www1.gsis.gr/taxisnet/info/protected/displayArrangementCode.htm" Then
            brdoc = WebBr.Document
            For YrTxSc1 = 0 To brdoc.all.length - 1
                If brdoc.all.item(YrTxSc1).GetType().Name = "HTMLTableCellClass" Then
                    brTC = brdoc.all.item(YrTxSc1)
                    If brTC.innerText = "Ταυτότητα Ρυθμισμένης Οφειλής" Then
                        brTC = brdoc.all.item(YrTxSc1 + 1)
                        Taytot(1, Cnt) = brTC.innerText
                    End If
                End If
            Next YrTxSc1
            Cnt += 1
            WebBr.Navigate("https://www1.gsis.gr/taxisnet/info/protected/displayArrangementInfoAndPay.htm")
        End If
        ' Any URL not handled above simply ends the handler.
        GoTo Fige


Proch:
        ' Execution continues after the statement that failed, not at the start of the branch.
        Resume Next
Fige:
        On Error GoTo 0
    End Sub

End Class
