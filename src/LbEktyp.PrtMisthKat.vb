' Prints a statement for the months Mon1 through Mon2. It first settles the option flags, then
' calls FixOneKat_MisthKat once per month, always passing the same Lbprint and Kinrec. Those calls
' fill the shared printer object, and FirstNotOpen decides between writing the titles and
' printing, or raising error 18.
Partial Module LbEktyp

    Public Sub PrtMisthKat(Acomp As String,
                           Ecomp As String, Mcomp As String, Aerg As String, Eerg As String, Merg As String,
                           Aypo As String, Eypo As String, Mypo As String, Etos As Short,
                           Mon1 As Byte, Mon2 As Byte, Apods As String, Taxin As Byte,
                           Analysh As Boolean, Synola As Boolean, EidosKin As Boolean, AsfHm As Boolean,
                           PrtParat As Boolean, Oikodom As Boolean,
                           PrtRest As Boolean, EpilComp As String,
                           DuplexPrt As Byte, Akk As String, Ekk As String, Mkk As String,
                           PerYpo As Boolean, PrtNewLin As Boolean, PrtOrar As Boolean,
                           Hours As Byte, Gdbr As Boolean, EpilErg As String)

        Dim Fx As Lbprint = New Lbprint
        Dim Krec As Lbprog.Kinrec
        Krec.Initialize()
        ' This stays False unless FixOneKat_MisthKat changes it, which it can do only if it takes
        ' this parameter by reference. If it is still False after the loop, ErrMess(18) runs and
        ' nothing is printed.
        Dim FirstNotOpen As Boolean = False
        ' If any of the three code filters differs from its default (four spaces, four Chr(255),
        ' "****"), Taxin is forced to 2.
        If Akk <> Space(4) Or Ekk <> Chr(255) & Chr(255) & Chr(255) & Chr(255) Or Mkk <> "****" Then Taxin = 2
        ' The order of these steps matters: Taxin 2 turns off Synola, and Synola True turns off
        ' EidosKin.
        If Taxin = 2 Then Synola = False
        If Synola = True Then EidosKin = False

        ' If Mon1 > Mon2, the loop body never runs, so FirstNotOpen stays False.
        For i As Byte = Mon1 To Mon2
            FixOneKat_MisthKat(Fx, Krec, AsfHm, PrtParat, Analysh, PrtNewLin,
                            Synola, PrtOrar, FirstNotOpen, DuplexPrt, Oikodom, PrtRest,
                            PerYpo, EidosKin, EpilComp, Taxin, Acomp, Ecomp, Mcomp, Akk, Ekk, Mkk,
                            Aerg, Eerg, Merg, Aypo, Eypo, Mypo,
                            Etos, Mon1, Mon2, i, Apods, Hours, Gdbr, EpilErg)
        Next
        If FirstNotOpen = True Then 'Εκτυπώσεις
            ' For a single month the title ends with "Mon1/Etos". For a range it ends empty, and
            ' the next row adds a period heading instead.
            Fx.FixTitles("Μισθοδοτική Κατάσταση " & IIf(Mon1 <> Mon2, "", Mon1 & "/" & Etos), 0, False)
            Fx.FixTitles("Εταιρεία                                                                        |" & IIf(Mon1 <> Mon2, "Διάστημα|", ""), 1, True)
            Fx.FixTitles("A/A Κωδικός    Επωνυμία                       Ονομα           Πατρώνυμο       ΑΜ Ι.Κ.Α.  ΑΜ Επι/κου Παρατηρήσεις                                             M.K.    Δάνειο Μικτ.Αποδ.|", 2, True, 1)
            Fx.FixTitles("Απ|Ημερες|   Ωρες|Αποδοχές                    |      Αξία|Εισ.Εργαζ.|Εισ.Εργοδ.| Επιδ.ΟΑΕΔ|    Σύνολο| Χαρ/μο| Ο.Γ.Α.|    Φ.Μ.Υ.| Κρατήσεις| Καθ.Αποδ.|    Κόστος|  Προκ/λή|  Πληρωτέο|", 3, True, 1)
            Fx.FixTitles("Αναλυτικό Ωραριο Εργασίας                                                                                                                                                             |", 4, True, 1)
            With Fx
                .Initprint(183, 5, 0, 0, False, True, False, "", "Sample Trading SA", "")
                .PictPages()
            End With
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub

End Module
