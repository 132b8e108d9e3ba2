' Shows one modal message box chosen by a numeric code, so the rest of the program can report
' problems, warnings and finished work by number instead of building the text itself. ErrMess
' returns nothing and checks no condition itself, so the caller decides when a message applies.
' Many cases add the optional company and employee codes on extra lines, case 30 can also add a
' transaction number, and cases 18 and 113 put Ccode into the text itself. Two cases read values
' held outside the call: case 3 reads the current Err number and case 101 reads Sdate. Each
' matching case calls MsgBox exactly once, and the call waits for the user before returning.
Partial Module Lbmodule

    '==================================================================================================================================
    'Rutine Messages
    Public Sub ErrMess(ByVal ErrorNo As Short, Optional ByVal Ccode As String = "", Optional ByVal Ecode As String = "", Optional ByVal Apod As Byte = 0)
        'Local Variables
        Dim Msg As String

        ' Nothing here checks the condition a message describes; the routine only displays a
        ' message and returns. There is no Case Else, so a number not listed (0, 135, anything
        ' above 147) shows nothing and the call returns silently. Each number always selects the
        ' same text, so reusing or moving a number changes what every call with that number shows.
        ' MsgBox is modal: execution waits until the user closes it, and the button result is
        ' thrown away.
        Select Case ErrorNo
            ' Each listed value appears in exactly one Case, so the order of the cases has no
            ' effect on which text is chosen; a new message needs a new Case with a value not yet
            ' used.
            Case 1
                ' Only the cases that build Msg use Ecode; only case 18 and case 113 use Ccode
                ' without it; only case 30 uses Apod. Every other case ignores all three optional
                ' arguments.
                MsgBox("To αρχείο συστήματος δεν υπάρχει.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            ' The icon and caption are fixed inside each case, so a caller cannot ask for the same
            ' text with a different icon or title; that needs a separate number.
            Case 2
                MsgBox("To αρχείο συστήματος χρησιμοποιείται.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            Case 3
                ' Err.Number is read when the message is built, not when the fault happened. Call
                ' this before anything resets Err, such as Err.Clear, a new On Error statement or
                ' leaving the handler, or the box shows 0. Str puts a leading space before a
                ' non-negative number, so error 53 is shown as " 53" after the equals sign.
                MsgBox("Πρόβλημα στο αρχείο συστήματος" & vbCrLf & "Λάθος = " & Str(Err.Number), MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            ' Style and caption are chosen independently: this case pairs the strong warning
            ' caption with the Information icon, while cases 1 to 3 pair the same caption with
            ' Critical.
            Case 4
                MsgBox("Δεν επιτρέπονται περισσότερες εγγραφές.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            Case 5
                MsgBox("Ο αριθμός ειδοποιητηρίου είναι λάθος.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            ' Cases 6 and 13 use captions about the program's security code instead of the general
            ' warning caption, so the box title itself shows which area raised it.
            Case 6
                MsgBox("Ο κωδικός είναι λανθασμένος.", MsgBoxStyle.Critical, "Κωδικός Ασφαλείας Προγράμματος")
            Case 7
                MsgBox("Η εγγραφή υπάρχει ήδη.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            Case 8
                MsgBox("Η εγγραφή δεν υπάρχει.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            Case 9
                MsgBox("Υπέρβαση 10.000 σελίδων.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            ' This text differs from case 1 only in not naming the system file; both use the same
            ' icon and caption, so the caller's choice of number is the only thing that tells them
            ' apart.
            Case 10
                MsgBox("To αρχείο δεν υπάρχει.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            Case 11
                MsgBox("Λανθασμένα ή ελλειπή στοιχεία.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            Case 12
                MsgBox("H εγγραφή έχει τροποποιηθεί από άλλο χρήστη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
            Case 13
                MsgBox("Το πρόγραμμα δεν χρειάζεται ανανέωση κωδικού.", MsgBoxStyle.Information, "Κωδικός Ασφαλείας")
            Case 14
                MsgBox("Δεν επιτρέπεται μεταβολή-διαγραφή της εγγραφής", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 15
                MsgBox("Μεγάλο όνομα αρχείου.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 16
                MsgBox("Το αρχείο δεν μπορεί να φορτωθεί.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 17
                MsgBox("Αόριστες παράμετροι έτους εργασίας.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 18
                ' Ccode is joined straight after the full stop with no space or new line, so "X12"
                ' becomes "...εγγραφές.X12". IIf evaluates both branches and returns Object. Here
                ' that is harmless because both branches are plain strings.
                MsgBox("Δεν υπάρχουν εγγραφές." & IIf(Ccode <> "", Ccode, ""), MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 19
                ' Msg is only assigned in the cases that build multi-line text. Each of those
                ' cases sets it before appending, so no text carries over from one call to the
                ' next.
                Msg = "Ελλειπή μισθολογικά στοιχεία." & vbCrLf & "Το πρόγραμμα δεν μπορεί να βρει αποδοχές είτε στο ιστορικό του εργαζόμενου είτε στα στοιχεία της σύμβασης."
                ' Company comes before employee, and each line is added only when its code is not
                ' empty. VB's <> treats a Nothing string as equal to "", so passing Nothing
                ' behaves like leaving the argument out. The same pattern repeats in every case
                ' that builds Msg.
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                ' With Ccode empty and Ecode "E5", the line above adds nothing and this one adds a
                ' single line, so the box shows the base text, a line break, then the employee
                ' label followed by E5.
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                ' Both appended lines are optional and the base text already holds two lines, so
                ' this case can show two, three or four lines, depending only on which codes the
                ' caller passes.
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 20
                ' The limit quoted in this text is only wording; nothing in this routine counts or
                ' enforces it. If the limit applied elsewhere changes, the text has to be edited
                ' to match. The same holds for cases 9, 21, 31, 42, 80 and 118.
                Msg = "Υπέρβαση 59 κινήσεων Α.Π.Δ."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                ' This case shares the append pattern of case 19 but uses the Critical icon; the
                ' icon is set per case and does not depend on whether any codes were appended.
                MsgBox(Msg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 21
                Msg = "Υπέρβαση 12 περιόδων υπολογισμού."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 22
                Msg = "Δεν υπάρχει η κίνηση ανάλυσης επιμερισμών."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 23
                ' The codes are appended after both base lines, so here the company and employee
                ' lines come below the advice to check working days; case 35 instead puts its
                ' final advice line after the codes.
                Msg = "Ο εργαζόμενος προσλήφθηκε αυτό το μήνα." & vbCrLf & "Ελέγξτε τις ΗΜΕΡΕΣ εργασίας του μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 24
                ' Cases 24 to 29 use captions that name the save or load operation instead of the
                ' general warning caption.
                MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf & "Κλείστε ΟΛΕΣ τις ενεργές εργασίες.", MsgBoxStyle.Critical, "Φύλαξη-Φόρτωση Αρχείων")
            Case 25
                ' The caption in cases 24 to 29 names the operation, so the warning word is placed
                ' on the first line of the body instead, followed by a vbCrLf before the actual
                ' problem.
                MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "Ο δίσκος δεν είναι διαθέσιμος.", MsgBoxStyle.Critical, "Φύλαξη-Φόρτωση Αρχείου")
            Case 26
                ' This long text has no vbCrLf; MsgBox wraps long text on its own, so where the
                ' lines break depends on the width the system gives the box.
                MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "To μέγεθος του αρχείου είναι μεγαλύτερο από τον ελεύθερο χωρό του δίσκου.", MsgBoxStyle.Critical, "Φύλαξη Αρχείου")
            Case 27
                ' Not every number reports a problem: 27, 43 and 56 confirm that work finished and
                ' use the Information icon, so the routine also carries success notices.
                MsgBox("H εργασία εκτελέστηκε κανονικά.", MsgBoxStyle.Information, "Ενημέρωση")
            Case 28
                MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "Το BackUp του αρχείου δεν υπάρχει.", MsgBoxStyle.Information, "Φόρτωση Αρχείου")
            Case 29
                MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "To αρχείο χρησιμοποιείται.", MsgBoxStyle.Critical, "Φύλαξη-Φόρτωση Αρχείου")
            Case 30
                ' Worked order for case 30: Ccode "A1", Ecode "" and Apod 3 give three lines.
                ' These are the base text, the company line for A1 and the transaction line for 3.
                ' The empty Ecode adds nothing.
                Msg = "Η κίνηση υπάρχει σε άλλο μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                ' Apod is a Byte, so only transaction numbers 1 to 255 can be shown. Zero is the
                ' default meaning "no number" and always suppresses this line, so transaction 0
                ' can never be displayed. The & operator turns the Byte into its digits, so 7
                ' gives "Κινηση      : 7".
                If Apod <> 0 Then Msg = Msg & vbCrLf & "Κινηση      : " & Apod
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 31
                ' Three icons occur across the cases: Critical, Information and Exclamation. This
                ' is the first Exclamation case, and only the style argument sets the icon.
                MsgBox("Υπερβαση 232 χαρακτήρων μήκους εκτύπωσης.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 32
                MsgBox("Το προγραμμά σας δεν υποστηρίζει περισσότερους χρήστες.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 33
                MsgBox("Δεν επιτρέπονται μεταβολές στο επιλεγμένο διάστημα.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 34
                Msg = "Ο εργαζόμενος αλλάζει κλίμακα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 35
                Msg = "Ο εργαζόμενος αποχώρησε αυτό το μήνα." & vbCrLf & "Ελέγξτε τις ΗΜΕΡΕΣ εργασίας του μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                ' This advice line is always appended after the optional company and employee
                ' lines, even when neither code was passed, so it always ends the message.
                Msg = Msg & vbCrLf & "O εργαζόμενος πιθανόν δικαιούται επίδομα αδείας, μη ληφθείσα άδεια, δώρο και αποζημίωση απόλυσης."
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 36
                MsgBox("Η εταιρεία δεν έχει οικοδομικά.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            ' Cases 37, 92 and 94 all report that nothing was selected, but 37 uses the
            ' Information icon while 92 and 94 use Critical.
            Case 37
                MsgBox("Δεν έχετε επιλέξει εταιρεία.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 38
                MsgBox("Ο εργαζόμενος δεν είναι οικοδόμος.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 39
                MsgBox("Λάθος ημερομηνιακά διαστήματα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 40
                MsgBox("Λάθος ημερομηνιακό διαστήμα ασθένειας.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 41
                Msg = "Υπέρβαση μέγιστων ασφαλιστικών ημερών/μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 42
                Msg = "Υπέρβαση 3 ημερών ασθενείας."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 43
                MsgBox("Η εγγραφή του αρχείου ολοκληρώθηκε.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 44
                Msg = "Πρέπει να αλλάξετε πίνακα σύμβασης στον εργαζόμενο."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 45
                MsgBox("Δεν έχετε ορίσει τo αρχείο backup του SqlServer.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 46
                ' Cases 46 and 124 have parallel wording for two different dates that already
                ' exist, and both are shown with the Critical icon.
                MsgBox("Η ημερομηνία αποχώρησης υπάρχει ήδη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 47
                MsgBox("Η ημερομηνία έναρξης σύμβασης προγενέστερη της ημερομηνίας πρόσληψης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 48
                MsgBox("Πολύ μεγάλη προυπηρεσία εταιρείας (σχέση ημερομηνιών πρόσληψης και συστήματος).", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 49
                MsgBox("Ημερομηνία συστήματος εκτος ορίων προσλήψεων.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 50
                MsgBox("Η εταιρεία δεν είναι ενεργή.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 51
                MsgBox("Η περιγραφή του αρχείου δεν υπάρχει.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 52
                MsgBox("Υπάρχουν εγγραφές διαφορετικού έτους/μήνα από το οριζόμενο διάστημα.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 53
                MsgBox("Υπάρχουν βάρδιες χωρίς εργαζόμενους.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 54
                ' Cases 54 and 55 differ only in scope: repetition between different shifts versus
                ' within the same shift. The caller must pass the number that matches the check it
                ' actually ran.
                MsgBox("Επανάλυψη εργαζόνενου μεταξύ βαρδιών.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 55
                MsgBox("Επανάλυψη εργαζόνενου στην ίδια βάρδια.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 56
                MsgBox("Η διαγραφή εκτελέστηκε κανονικά.", MsgBoxStyle.Information, "Διαγραφή Κινήσεων")
            Case 57
                MsgBox("Ο εργαζόμενος δεν ανήκει στα κυλιόμενα ωράρια.", MsgBoxStyle.Information, "Ανάπτυξη Ωραρίων")
            Case 58
                ' Cases 58 and 60 are the expired and the expiring-next-month forms of the same
                ' warning, each with the optional company and employee lines and the Information
                ' icon.
                Msg = "Η αδεια παραμονής του εργαζόμενου έχει λήξει."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 59
                ' The line-continuation underscores join one string argument. Each vbCrLf starts a
                ' new visible line in the box.
                MsgBox("H αλλαγή των ημερομηνίων πρόσληψης και έναρξης ισχύος" & vbCrLf & _
                "της σύμβασης αλλάζει το διάστημα υπολογισμού της" & vbCrLf & _
                "προυπηρεσίας του εργαζόμενου στην εταιρεία.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 60
                Msg = "Η αδεια παραμονής του εργαζόμενου λήγει τον επόμενο μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 61
                MsgBox("Δεν επιτρέπεται η διαγραφή.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 62
                Msg = "Υπαρχουν αρνητικές εισφορές."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                ' The three numbered steps are added inside the MsgBox argument and are not stored
                ' in Msg, so they always come after any company and employee lines; with both
                ' codes given the box shows six lines.
                MsgBox(Msg & vbCrLf & "1.Πρεπει να διαγραφεί αυτή η κίνηση." & vbCrLf & "2.Να επανυπολογιστεί η κίνηση αδείας ή τακτικών που υπάρχει ήδη." & vbCrLf & "3.Να ξανακαταχωρηθεί η κίνηση αυτή.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 63
                ' One string argument spread over two source lines; the vbCrLf puts the second
                ' sentence, with its capitalised requirement, on its own line.
                MsgBox("H ημερομηνια λήξης του προγράμματος επιδότησης" & vbCrLf & _
                "ΠΡΕΠΕΙ να συμφωνεί με την ημερομηνία αποχώρησης.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 64
                MsgBox("To ωράριο εργασίας ΠΡΕΠΕΙ να είναι πραγματικό λόγω των προγραμμάτων επιδοτήσης.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 65
                Msg = "Αλλάζουν τα ποσά των επιδοτήσεων."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 66
                MsgBox("Ο εργαζόμενος έχει αποχώρησει.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 67
                ' The single quotes inside the text are literal characters within a double-quoted
                ' string and are shown as they stand around the listed field names.
                MsgBox("Μετα την αλλαγή του ωραρίου προσέξτε τα πεδία" & vbCrLf & _
                "'Ολες οι ημερες-Πληρες Ωραριο-Ημερες εργασίας/εβδομαδα' στα εργασιακά και το ιστορικό του εργαζόμενου.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 68
                MsgBox("Μη επιτρεπτός χαρακτηρας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 69
                MsgBox("O εργαζόμενος δεν εχει ημερομηνία προσληψης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 70
                MsgBox("O εργαζόμενος δεν εχει ιστορικό αποδοχών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 71
                MsgBox("Προσέξτε το πεδίο 'Mείωσης Φόρου' (λόγω τέκνων).", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 72
                MsgBox("Δεν υπάρχουν πεδία από εργαζόμενους ή κινήσεις.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 73
                ' The figure in parentheses is fixed text; nothing here reads a file or program
                ' version, so it has to be edited by hand if the expected version changes.
                MsgBox("Η έκδοση των αρχείων είναι διαφορετική από αυτή του προγράμματος. (7.94)" & vbCrLf & "Επικοινωνήστε με τη Contoso.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 74
                MsgBox("Πρέπει να αλλάξετε την προυπηρεσία.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 75
                MsgBox("Ο τύπος της υπερωρίας είναι ασυμπλήρωτος.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 76
                MsgBox("Το διάστημα ωρών της υπερωρίας είναι ασυμπλήρωτο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 77
                MsgBox("Υπαρχει διαφορά μεταξύ ωρών υπερωριών και ημερήσιων υπερωριών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 78
                MsgBox("Δεν εχετε καταχωρήσει υπερωρίες στο πρόγραμμα ημερήσιων υπερωριών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 79
                ' The references in this text are fixed wording; the routine only tells the user
                ' which rules will apply and performs no calculation itself.
                MsgBox("Θα εφαρμοστεί η Εγκύκλιος 849/13.6.83 για τον υπολογισμό ΕΑ και άδειας και η Εγκύκλιος 45/7.12.2017 του ΙΚΑ για τον υπολογιμό των ασφαλιστικών ημερών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 80
                MsgBox("Υπέρβαση 2 υπερωριών / μέρα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 81
                MsgBox("Λανθασμένα ή ελλειπή στοιχεία έργου.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            Case 82
                MsgBox("Λανθασμένα ή ελλειπή στοιχεία υπόχρεου.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ !!!")
            Case 83
                MsgBox("Βρίσκεστε σε μεγέθυνση.Η σελίδα θα υποστεί σμίκρυνση στον εκτυπωτή.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 84
                MsgBox("Υπάρχει ταμείο με ΜΗΔΕΝΙΚΕΣ εισφορές.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 85
                MsgBox("Το πλαφόν του ταμείου είναι μηδέν.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 86
                ' Three lines in one Critical box; the names in single quotes are shown as
                ' written, and nothing here unlocks the period, since the text only tells the user
                ' where to do it.
                MsgBox("Το διάστημα για την εταιρεία είναι κλειδωμένο." & vbCrLf & "Ξεκλειδώνει αλλάζοντας το ετος/μηνα στην 'Λειτουργία'" & vbCrLf & "στα στοιχεία εταιρείας ή 'Λοιπές Παράμετροι' στις παραμέτρους του έτους", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 87
                MsgBox("Υπαρχει ασυμβατότητα βάσεων.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 88
                MsgBox("Ημερομηνία αποχώρησης μικρότερη της τρεχουσας ημερομηνίας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 89
                MsgBox("Οι ημέρες εργασίας/εβδομάδα είναι μηδέν.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 90
                MsgBox("Η απόλυτη προυπηρεσία ισχύει για καθηγητές ξένων γλωσσών και υπερτερεί ΟΛΩΝ των άλλων.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 91
                ' The two literals are joined with & and no separator, so the second sentence
                ' starts right after the full stop on the same line.
                MsgBox("Πολύ μεγάλος αριθμός εργαζομένων." & "Προσπαθήστε με μικρότερα όρια.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 92
                MsgBox("Δεν έχετε επιλέξει υποκατάστημα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 93
                MsgBox("Το υποκατάστημα είναι ανενεργό.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 94
                MsgBox("Δεν έχετε επιλέξει εργαζόμενο.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 95
                MsgBox("Υπάρχουν διαφορές στις επιδοτήσεις ΟΑΕΔ κίνησης-ΑΠΔ.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 96
                MsgBox("Ημερομηνία πρόσληψης μεγαλύτερη της τρεχουσας ημερομηνίας.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 97
                MsgBox("Ημερομηνία προειδοποίησης μεγαλύτερη της ημερομηνίας απόλυσης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 98
                MsgBox("Ημερομηνία προειδοποίησης πολυ προγενέστερη της ημερομηνίας απόλυσης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 99
                MsgBox("Δεν έχουν καταχωρηθεί τα ηλεκτρονικά στοιχεία του εργαζόμενου στην καρτέλλα 'Αναγνώριση' και στο πλήκτρο 'Ηλεκτ.Στ.'.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 100
                MsgBox("Καταχωρείτε παροχή σε είδος στον εργαζόμενο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 101
                ' Sdate is not a parameter, so the date shown comes from outside this call. In a
                ' Format pattern, "/" is replaced by the current culture's date separator, so the
                ' output is not guaranteed to contain literal slashes. Day and month are padded to
                ' two digits and the year to four.
                MsgBox("Τα στοιχεία του Πίνακα Προσωπικού θα στάλουν με ημερομηνία " & Format(Sdate, "dd/MM/yyyy"), MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 102
                ' Cases 102 and 115 share their opening sentence and differ only in the second
                ' part about what to send after a change, so passing the wrong number shows the
                ' wrong deadline rule.
                MsgBox("Πρέπει να στείλετε σύμβαση μερικής απασχόλησης στο ΥΕΚΑ εντός 8 ημερών και αν είναι μεταβολή συμπληρωματικό πίνακα τροποποίησης ωραρίου πριν την εναρξη της αλλαγής.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 103
                MsgBox("Πρέπει να στείλετε αναγγελία πρόσληψης μέχρι την ημερομηνία πρόσληψης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 104
                MsgBox("Πρέπει να στείλετε καταγγελία συμβασης (η οικοιοθελή αποχώρηση) εντός 4 εργασίμων ημερών από την προειδοποίηση ή την αποχώρηση (αν δεν υπάρχει προειδοποίηση)", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 105
                MsgBox("Πρέπει να στείλετε Πίνακα Προσωπικού εντός 15 ημερών", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 106
                ' The second line tells the user what to check; the routine itself does not look
                ' for other connected users before or after showing the box.
                MsgBox("To Backup δεν μπορεί να δημιουργηθεί." & vbCrLf & "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 107
                MsgBox("Δεν υπάρχουν ενεργοί μισθωτοί εργαζόμενοι για τον επόμενο μήνα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 108
                MsgBox("Ανύπαρκτα στοιχεία αποστολής.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 109
                MsgBox("Δεν μπορείτε να στείλετε Email, υπάρχουν περισσότερες απο μία εταιρείες στην εκτύπωση.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 110
                MsgBox("Η συνδεση με τα εσόδα-εξόδα δεν είναι δυνατή.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 111
                MsgBox("Δεν υπάρχει σύνδεση για την εταιρεία με τα έσοδα-έξοδα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 112
                MsgBox("Δεν υπάρχει κεντρικό υποκατάστημα στην εταιρεία εσόδων-εξόδων.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 113
                ' Ccode is always wrapped in parentheses with no emptiness test. When no code is
                ' passed, the message ends in empty "()".
                MsgBox("Δεν υπάρχουν όλοι οι λογαριασμοι στα έσοδα-εξοδα. (" & Ccode & ")", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 114
                MsgBox("Υπάρχει ταμείο που δεν δέχεται εισφορές στα τεκμαρτά,ενω ο εργαζόμενος έχει τεκμαρτές εισφορές.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 115
                MsgBox("Πρέπει να στείλετε σύμβαση μερικής απασχόλησης στο ΥΕΚΑ εντός 8 ημερών και αν είναι μεταβολή συμπληρωματικό πίνακα τροποποίησης αποδοχών εντός 15 ημερών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 116
                MsgBox("Τοποθετήστε ένα κενό DVD στην συσκευή.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 117
                MsgBox("Ο εργαζόμενος θα μισθοδοτηθεί τμηματικά.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 118
                MsgBox("Υπέρβαση 10 προσλήψεων-απολύσεων / μήνα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 119
                ' The text asks the user to try later, but nothing here retries; control simply
                ' returns to the caller once the box is closed.
                MsgBox("Ανεπιτυχής σύνδεση. Δοκιμάστε αργότερα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 120
                MsgBox("Πρόβλημα Συμβατότητας Internet Explorer.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 121
                MsgBox("Ο εργαζόμενος μπορεί να δικαιούται αποζημίωση απόλυσης.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 122
                ' Each fragment ends with a space before the next & _, so the joined text reads as
                ' one paragraph with no line breaks; dropping that trailing space would run two
                ' words together.
                MsgBox("Ο υπολογισμός των δώρων θα γίνει σε επίπεδο μήνα με την εργασιακή " & _
                "κατάσταση του εργαζόμενου σε εκείνο τον μήνα και το δώρο θα προκύψει από " & _
                "την αναλογία του κάθε μήνα. Για να είναι ο υπολογισμός ακριβής πρέπει να έχει " & _
                "καταχωρηθεί και η κίνηση τακτικών του μήνα του δώρου.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            ' Cases 123 and 138 are the this-month and next-month forms of the same age notice,
            ' and both use the Exclamation icon.
            Case 123
                MsgBox("Ο εργαζόμενος γίνεται 25 ετών αυτόν τον μήνα.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 124
                MsgBox("Η ημερομηνία απενεργοποίησης υπάρχει ήδη.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 125
                MsgBox("Διαφορετικά έτη στις ημερομηνίες ή ημερομηνίες στον ίδιο μήνα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 126
                Msg = "Ο εργαζόμενος απενεργοποιήθηκε ή ενεργοποιήθηκε αυτό το μήνα." & vbCrLf & "Ελέγξτε τις ΗΜΕΡΕΣ εργασίας του μήνα."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 127
                MsgBox("Υπέρβαση των ημερών αδείας / ετος.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 128
                MsgBox("O εργαζόμενος δεν έχει ενεργή την περίοδο του επιδόματος ισολογισμού.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 129
                MsgBox("Πρέπει να καταχωρήσετε πρώτα τις τακτικές αποδοχές, επειδή ο εργαζόμενος αποχώρησε αυτό το διάστημα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 130
                MsgBox("Η κίνηση προέρχεται από άλλο πρόγραμμα.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 131
                MsgBox("Οι δικαιούμενες ημέρες αδείας πιθανόν να είναι λάθος λόγω ύπαρξης διπλών καρτελλών. Παρακαλώ να διορθώσετε τις εγγραφές του ΥΕΚΑ.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 132
                ' The three numbered points are separate lines in one Critical box. The text
                ' continues across the underscored lines as a single string argument.
                MsgBox("Επιλέγοντας τρόπο υπολογισμού μισθοδοσίας διάφορο του ημερολογίου το πρόγραμμα δεν θα μπορεί να υπολογίσει" & vbCrLf & _
                       "1. την αναλογία Σαββάτου σε εργαζόμενους με πλήρες ωράριο," & vbCrLf & _
                       "2. την αναλογία των ημερών απουσίας για τον υπολογιμό των δώρων για εργαζόμενους μερικής απασχόλησης και" & vbCrLf & _
                       "3. την επέκταση των ημερών δικαιούμενης αδείας σε όλο το έτος για τους εκ περιτροπής εργαζόμενους.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 133
                MsgBox("Ο εργαζόμενος δεν είναι μισθωτός.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 134
                MsgBox("Ο εργαζόμενος δεν έχει ημερομηνία πρόσληψης ή αποχώρησης αυτό τον μήνα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 136
                ' This is the same two-line layout as case 73: the first line states the mismatch
                ' and the second is fixed contact advice, with no Ccode or Ecode appended.
                MsgBox("Ασυμφωνία προγράμματος και βάσης δεδομένων." & vbCrLf & _
                    "Επικοινωνήστε με τη Contoso.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 137
                ' Same optional company and employee lines as case 19, on a one-line base text,
                ' shown with the Critical icon.
                Msg = "Ο εργαζόμενος πρέπει να έχει ασφαλιστική κλάση 30."
                If Ccode <> "" Then Msg = Msg & vbCrLf & "Εταιρεία    : " & Ccode
                If Ecode <> "" Then Msg = Msg & vbCrLf & "Εργ/μενος : " & Ecode
                MsgBox(Msg, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Case 138
                MsgBox("Ο εργαζόμενος γίνεται 25 ετών τον επόμενο μήνα.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
            Case 139
                MsgBox("Το διάστημα της ασθένειας είναι μεγαλύτερο από τις δικαιούμενες ημέρες. Ελεγξτε τις μισθοδοτούμενες ημέρες του μήνα.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            ' This repeats the no-more-records notice of case 4 but also says the edition is
            ' introductory; both use the Information icon, so only the wording differs.
            Case 140
                MsgBox("Η έκδοση είναι εισαγωγική και δεν επιτρέπονται περισσότερες εγγραφές.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            ' The multiple-of-four rule is wording only; the divisibility test on the number of
            ' days has to be made by the caller before choosing this case.
            Case 141
                MsgBox("Η άδεια ειδικού σκοπού πρέπει να είναι πολλαπλάσια των 4 ημερών.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 142
                MsgBox("Το ΚΑΔ ΙΚΑ του επικουρικού ταμείου είναι κενό.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 143
                MsgBox("Υπάρχουν εργαζόμενοι που δεν έλαβαν την δικαιούμενη αδειά τους. Για να μεταφερθούν οι άδειες αυτές στο επόμενο έτος πρέπει να τρέξετε την εργασία 'Υπολογισμός Υπολοίπου Αδειών'.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            ' Cases 144 and 147 are the certain and the possible forms of the late-submission
            ' notice; both use Information and differ only in their text.
            Case 144
                MsgBox("Η υποβολή είναι εκπρόθεσμη.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 145
                MsgBox("Θα μεταφερθούν οι άδειες με ημερομηνία >= της τρέχουσας ημερομηνίας συστήματος. Οι παλαιότερες είναι εκπρόθεσμες.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 146
                ' The amounts are part of the literal with a comma as the decimal mark, so, unlike
                ' the date in case 101, they are not formatted by the current culture and do not
                ' change with regional settings.
                MsgBox("Ωρομίσθιο μικρότερο του 4,28 (υπαλληλος) ή του 4,78 (ημερομίσθιος).", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Case 147
                MsgBox("Η υποβολή ίσως είναι εκπρόθεσμη.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
        End Select

    End Sub

End Module
