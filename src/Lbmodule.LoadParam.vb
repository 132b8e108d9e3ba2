' Loads the program's start-up state into module-level variables. It first reads one fixed-layout
' parameter record from Param.Bt in the application folder, then fills several lookup tables and
' flags in code. The record is the Colors, PassWrd, MnuJobs and KinUpd blocks followed by Filler,
' laid end to end. Each block's byte offset is the sum of the earlier blocks' sizes, where a
' block's size is its array length times the Len of its first element. A file that holds the first
' three blocks but not the full record is read, rewritten in the full layout and reopened. A file
' shorter than that leaves Param with in-code defaults.
Option Strict Off
Option Explicit On
Partial Module Lbmodule
	
    ''' <summary>
    ''' Handles the parameter record first and closes handle 1 before the in-code tables are filled;
    ''' none of those tables depends on what was read from the file.
    ''' </summary>
    Public Sub LoadParam()
        Dim I, J As Short

        ' Must run before any offset is computed, because every FileGet and FilePut position below
        ' is built from Param's array lengths and element sizes.
        Param.Initialize()

        ' Each PassWrd entry is set to ten spaces, so Len(Param.PassWrd(0)) adds 10 per entry to
        ' the offset sums, and the fixed-length string reads below take ten characters per entry.
        For I = 0 To 9
            Param.PassWrd(I) = Space(10)
        Next I
        ' Filler's five characters set both its share of the full-record size and how many
        ' characters the final FileGet reads into it.
        Param.Filler = New String(" ", 5)

        ' Binary mode with read/write access creates the file when it is missing, so a first run
        ' sees LOF(1) = 0 and falls through to the defaults; positions given to FileGet and
        ' FilePut are 1-based.
        FileOpen(1, My.Application.Info.DirectoryPath & "\Param.Bt", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared)
        ' A file that holds at least the first three blocks but is shorter than the full record
        ' is taken to be the older layout, which ends after MnuJobs. Only the first three blocks
        ' are read from it.
        If LOF(1) >= Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) AndAlso LOF(1) < Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + Param.KinUpd.Length * Len(Param.KinUpd(0)) + Len(Param.Filler) Then
            ' With C, P and M as the byte sizes of the first three blocks, Colors is read from
            ' position 1, PassWrd from C+1 and MnuJobs from C+P+1. KinUpd is not read here, so the
            ' value written for it below is whatever it holds at this point.
            FileGet(1, Param.Colors, 1, , )
            FileGet(1, Param.PassWrd, Param.Colors.Length * Len(Param.Colors(0)) + 1, , True)
            FileGet(1, Param.MnuJobs, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + 1, , )
			' A converted file gets "11000" as its filler, whereas a file already in the full
			' layout supplies its own Filler through the read further down.
			Param.Filler = "11000"
            ' Rewrites the three blocks in place and adds KinUpd at C+P+M+1 and Filler at
            ' C+P+M+K+1, where K is KinUpd's size; this extends the file to the full record
            ' length.
            FilePut(1, Param.Colors, 1, , )
            FilePut(1, Param.PassWrd, Param.Colors.Length * Len(Param.Colors(0)) + 1, , True)
            FilePut(1, Param.MnuJobs, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + 1, , )
            FilePut(1, Param.KinUpd, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + 1, , )
            FilePut(1, Param.Filler, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + Param.KinUpd.Length * Len(Param.KinUpd(0)) + 1, )
			' After the read-only reopen, LOF(1) equals the full record length, so the next test
			' takes the Else branch and reads back the record just written.
			FileClose(1)
            FileOpen(1, My.Application.Info.DirectoryPath & "\Param.Bt", OpenMode.Binary, OpenAccess.Read, OpenShare.Shared)
		End If
		
        ' Any file still shorter than the full record here, including an empty or newly created
        ' one, is ignored and Param takes the in-code defaults; nothing in this branch writes them
        ' back to the file.
        If LOF(1) < Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + Param.KinUpd.Length * Len(Param.KinUpd(0)) + Len(Param.Filler) Then
            ' Sets Colors entries 0 to 13 in pairs, with index n on the same line as index n+7.
            Param.Colors(0) = 0 : Param.Colors(7) = 9
            Param.Colors(1) = 0 : Param.Colors(8) = 7
            Param.Colors(2) = 0 : Param.Colors(9) = 7
            Param.Colors(3) = 0 : Param.Colors(10) = 15
            Param.Colors(4) = 0 : Param.Colors(11) = 15
            Param.Colors(5) = 12 : Param.Colors(12) = 15
            Param.Colors(6) = 9 : Param.Colors(13) = 15

            ' Passwords become empty strings, replacing the ten-space padding; the offsets that
            ' relied on that padding were already used in the size test above.
            Param.PassWrd(0) = ""
            Param.PassWrd(1) = ""
            Param.PassWrd(2) = ""
            Param.PassWrd(3) = ""
            Param.PassWrd(4) = ""
            Param.PassWrd(5) = ""
            Param.PassWrd(6) = ""
            Param.PassWrd(7) = ""
            Param.PassWrd(8) = ""
            Param.PassWrd(9) = ""

            ' All 9 × 1000 MnuJobs cells, indices 0–8 by 0–999, default to 1.
            For I = 0 To 8
                For J = 0 To 999
                    Param.MnuJobs(I, J) = 1
                Next J
            Next I
        Else
            ' A full-size file is read block by block at the same running offsets used when
            ' writing: 1, C+1, C+P+1, C+P+M+1 and C+P+M+K+1. Any bytes past the end of the record
            ' are not read.
            FileGet(1, Param.Colors, 1, , )
            FileGet(1, Param.PassWrd, Param.Colors.Length * Len(Param.Colors(0)) + 1, , True)
            FileGet(1, Param.MnuJobs, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + 1, , )
            FileGet(1, Param.KinUpd, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + 1, , )
            FileGet(1, Param.Filler, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + Param.KinUpd.Length * Len(Param.KinUpd(0)) + 1)
		End If
		' Closes handle 1 on both paths, whichever of the opens above was the last, so the number
		' is free again afterwards.
		FileClose(1)
		
		' The loops and fixups below assign every WinToDos index from 0 to 255; codes 0–127 map to
		' themselves.
		For I = 0 To 127
			WinToDos(I) = I
		Next 
		'Κεφαλαια
		For I = 193 To 217
			' Indices 193–209 shift down by 65 (193→128, 209→144); from 211 the shift is 66, so
			' 211→145 follows 209 with no gap. Index 210 gets 144 here but is overwritten with 228
			' further down.
			If I <= 209 Then
				WinToDos(I) = I - 65
			Else
				WinToDos(I) = I - 66
			End If
		Next 
		
		'Πεζα
		For I = 225 To 248
			' Indices 225–248 shift down by 73 (225→152, 248→175). Plain arithmetic would give
			' 242→169 and 243→170; the two cases swap them.
			Select Case I
				Case 242
					WinToDos(I) = 170
				Case 243
					WinToDos(I) = 169
				Case Else
					WinToDos(I) = I - 73
			End Select
		Next 
		
        ' Indices 128–175 move up by 48 to 176–223. The letter loops never touch these indices, so
        ' the order of the loops does not matter.
        For I = 128 To 175
            WinToDos(I) = I + 48
        Next I

        ' Indices 176–192 move up by 58 to 234–250.
        For I = 176 To 192
            WinToDos(I) = I + 58
        Next I
		
		' Of these fixups, only index 210 replaces a value set by the loops; the rest fill indices
		' 218–224 and 249–255, which no loop reaches.
		WinToDos(249) = 224
		WinToDos(220) = 225
		WinToDos(221) = 226
		WinToDos(222) = 227
		WinToDos(223) = 229
		WinToDos(252) = 230
		WinToDos(253) = 231
		WinToDos(254) = 233
		WinToDos(210) = 228
		WinToDos(218) = 232
		WinToDos(219) = 251
		WinToDos(224) = 252
		WinToDos(250) = 253
		WinToDos(251) = 254
		WinToDos(255) = 255
		
		' Rcods, Rpers and Rlens are parallel arrays over indices 0–150. Rcods(n) is n+1 as a
		' four-digit string, Rpers(n) is the label for that code, and Rlens(n) is the number
		' paired with it. Entries are grouped by label prefix rather than by index, and across
		' this block and the next, every index from 0 to 150 is assigned exactly once.
		Rcods(0) = "0001" : Rpers(0) = "Εταιρεία_Κωδικός    " : Rlens(0) = 10
		Rcods(1) = "0002" : Rpers(1) = "Εταιρεία_Επωνυμία   " : Rlens(1) = 40
		Rcods(2) = "0003" : Rpers(2) = "Εργαζ_Κωδικός       " : Rlens(2) = 10
		Rcods(3) = "0004" : Rpers(3) = "Εργαζ_Επώνυμο       " : Rlens(3) = 30
		Rcods(4) = "0005" : Rpers(4) = "Εργαζ_Ονομα         " : Rlens(4) = 15
		Rcods(5) = "0006" : Rpers(5) = "Εργαζ_ΕπωνυμοΠατερα " : Rlens(5) = 30
		Rcods(6) = "0007" : Rpers(6) = "Εργαζ_ΟνομαΠατερα   " : Rlens(6) = 15
		Rcods(7) = "0008" : Rpers(7) = "Εργαζ_ΕπωνυμΜητερας " : Rlens(7) = 30
		Rcods(8) = "0009" : Rpers(8) = "Εργαζ_ΟνομαΜητερας  " : Rlens(8) = 15
		Rcods(9) = "0010" : Rpers(9) = "Εργαζ_Ταυτότητα     " : Rlens(9) = 10
		Rcods(10) = "0011" : Rpers(10) = "Εργαζ_ΟδοςΑριθμος   " : Rlens(10) = 31
		Rcods(11) = "0012" : Rpers(11) = "Εργαζ_Πολη          " : Rlens(11) = 15
		Rcods(12) = "0013" : Rpers(12) = "Εργαζ_ΤΚ            " : Rlens(12) = 5
		Rcods(13) = "0014" : Rpers(13) = "Εργαζ_Τηλέφωνο1     " : Rlens(13) = 15
		Rcods(14) = "0015" : Rpers(14) = "Εργαζ_Τηλεφωνο2     " : Rlens(14) = 15
		Rcods(15) = "0016" : Rpers(15) = "Εργαζ_ΓραμμΓνωσεις  " : Rlens(15) = 25
		Rcods(16) = "0017" : Rpers(16) = "Εργαζ_Υπηκοότητα    " : Rlens(16) = 40
		Rcods(17) = "0018" : Rpers(17) = "Εργαζ_ΗμερΓεννησης  " : Rlens(17) = 10
		Rcods(18) = "0019" : Rpers(18) = "Εργαζ_ΟικογΚαταστ   " : Rlens(18) = 1
		Rcods(19) = "0020" : Rpers(19) = "Εργαζ_Γενος         " : Rlens(19) = 1
		Rcods(20) = "0021" : Rpers(20) = "Εργαζ_ΚέντραΚοστους " : Rlens(20) = 25
		Rcods(21) = "0022" : Rpers(21) = "Εργαζ_ΠοσΚεντΚοστους" : Rlens(21) = 6
		Rcods(22) = "0023" : Rpers(22) = "Εργαζ_ΛογαρΠληρωμων " : Rlens(22) = 16
		Rcods(23) = "0024" : Rpers(23) = "Εργαζ_ΛογαρΠροκαταβ " : Rlens(23) = 16
		Rcods(24) = "0025" : Rpers(24) = "Εργαζ_ΛογαρΔανείων  " : Rlens(24) = 16
		Rcods(25) = "0026" : Rpers(25) = "Εργαζ_Κατηγορία     " : Rlens(25) = 25
		Rcods(26) = "0027" : Rpers(26) = "Εργαζ_Τραπεζα       " : Rlens(26) = 25
		Rcods(27) = "0028" : Rpers(27) = "Εργαζ_ΛογαρΤραπεζας " : Rlens(27) = 28
		Rcods(28) = "0029" : Rpers(28) = "Εργαζ_Οικοδομικά    " : Rlens(28) = 1
		Rcods(29) = "0030" : Rpers(29) = "Εργαζ_ΤριετιεςΟικοδ " : Rlens(29) = 2
		Rcods(30) = "0031" : Rpers(30) = "Εργαζ_ΚυλιομΩραρια  " : Rlens(30) = 1
		Rcods(31) = "0032" : Rpers(31) = "Εργαζ_Υποκατάστημα  " : Rlens(31) = 35
		Rcods(32) = "0033" : Rpers(32) = "Εργαζ_Α.Φ.Μ.        " : Rlens(32) = 14
		Rcods(33) = "0034" : Rpers(33) = "Εργαζ_Δ.Ο.Υ.        " : Rlens(33) = 20
		Rcods(34) = "0035" : Rpers(34) = "Εργαζ_ΠροστΜελη     " : Rlens(34) = 2
		Rcods(35) = "0036" : Rpers(35) = "Εργαζ_ΣυντελΦορου   " : Rlens(35) = 6
		Rcods(36) = "0037" : Rpers(36) = "Εργαζ_ΜειωσηΦορου   " : Rlens(36) = 1
		Rcods(37) = "0038" : Rpers(37) = "Εργαζ_ΑριθμΟΕΑΔ     " : Rlens(37) = 10
		Rcods(38) = "0039" : Rpers(38) = "Εργαζ_ΑριθμΑνηλίκου " : Rlens(38) = 10
		Rcods(39) = "0040" : Rpers(39) = "Εργαζ_ΑριθμΑλλοδαπου" : Rlens(39) = 20
		Rcods(40) = "0041" : Rpers(40) = "Εργαζ_ΕκκαθαρΦορου  " : Rlens(40) = 1
		Rcods(41) = "0042" : Rpers(41) = "Εργαζ_ΤεκμαρτηΥπερωρ" : Rlens(41) = 10
		Rcods(42) = "0043" : Rpers(42) = "Εργαζ_ΑυτομΥπολΥπερ " : Rlens(42) = 1
		Rcods(43) = "0044" : Rpers(43) = "Εργαζ_Προκαταβολή   " : Rlens(43) = 10
		Rcods(44) = "0045" : Rpers(44) = "Εργαζ_Κ.Α.Δ.        " : Rlens(44) = 4
		Rcods(45) = "0046" : Rpers(45) = "Εργαζ_Κ.Α.Δ.Ειδικότ " : Rlens(45) = 6
		Rcods(46) = "0047" : Rpers(46) = "Εργαζ_ΑσφαλΗμερες   " : Rlens(46) = 2
		Rcods(47) = "0048" : Rpers(47) = "Εργαζ_ΕργασΚατασταση" : Rlens(47) = 12
		Rcods(48) = "0049" : Rpers(48) = "Εργαζ_Επαγγελμα     " : Rlens(48) = 25
		Rcods(49) = "0050" : Rpers(49) = "Εργαζ_Ταμεια        " : Rlens(49) = 35
		Rcods(50) = "0051" : Rpers(50) = "Εργαζ_ΑριθΜητρΑσφαλ " : Rlens(50) = 15
		Rcods(51) = "0052" : Rpers(51) = "Εργαζ_Α.Μ.Κ.Α.      " : Rlens(51) = 11
		Rcods(52) = "0053" : Rpers(52) = "Εργαζ_ΕιδικηΑσφαλιση" : Rlens(52) = 2
		Rcods(53) = "0054" : Rpers(53) = "Εργαζ_ΜισθοδΠεριοδοι" : Rlens(53) = 32
		Rcods(54) = "0055" : Rpers(54) = "Εργαζ_Ωραριο        " : Rlens(54) = 35
		Rcods(55) = "0056" : Rpers(55) = "Εργαζ_ΟριοΑσφαλΕισφ " : Rlens(55) = 1
		Rcods(56) = "0057" : Rpers(56) = "Εργαζ_ΤεκμαρτΕισφορ " : Rlens(56) = 1
		Rcods(57) = "0058" : Rpers(57) = "Εργαζ_ΑμοιβηΤεκμαρτα" : Rlens(57) = 1
		Rcods(58) = "0059" : Rpers(58) = "Εργαζ_ΑσφαλΚλαση    " : Rlens(58) = 9
		Rcods(59) = "0060" : Rpers(59) = "Εργαζ_Εποχιακος     " : Rlens(59) = 1
		Rcods(60) = "0061" : Rpers(60) = "Εργαζ_Ε.Ε.Ε.        " : Rlens(60) = 1
		Rcods(61) = "0062" : Rpers(61) = "Εργαζ_ΜειωσηΕ.Ε.    " : Rlens(61) = 1
		Rcods(62) = "0063" : Rpers(62) = "Εργαζ_ΠροσαυξΔωρων  " : Rlens(62) = 1
		Rcods(63) = "0064" : Rpers(63) = "Εργαζ_ΕνεργηΣυμβαση " : Rlens(63) = 1
		Rcods(64) = "0065" : Rpers(64) = "Εργαζ_Συμβαση       " : Rlens(64) = 58
		Rcods(65) = "0066" : Rpers(65) = "Εργαζ_ΣυμβασΕπιδοματ" : Rlens(65) = 39
		Rcods(66) = "0067" : Rpers(66) = "Εργαζ_ΜισθολΚλιμακιο" : Rlens(66) = 2
		Rcods(67) = "0068" : Rpers(67) = "Εργαζ_ΗμερΕναρξΣυμβ " : Rlens(67) = 10
		Rcods(68) = "0069" : Rpers(68) = "Εργαζ_Επιδόματα     " : Rlens(68) = 25
		Rcods(69) = "0070" : Rpers(69) = "Εργαζ_ΑποδοχεςΕπιδομ" : Rlens(69) = 10
		Rcods(70) = "0071" : Rpers(70) = "Εργαζ_ΠληρεςΩραριο  " : Rlens(70) = 1
		Rcods(71) = "0072" : Rpers(71) = "Εργαζ_ΟλεςΗμερες    " : Rlens(71) = 1
		Rcods(72) = "0073" : Rpers(72) = "Εργαζ_ΗμερεςΕβδομαδα" : Rlens(72) = 1
		Rcods(73) = "0074" : Rpers(73) = "Εργαζ_ΩρεςΗμερα     " : Rlens(73) = 1
		Rcods(74) = "0075" : Rpers(74) = "Εργαζ_ΠρουπηρΓενικη " : Rlens(74) = 5
		Rcods(75) = "0076" : Rpers(75) = "Εργαζ_ΠρουπηρΚλαδου " : Rlens(75) = 5
		Rcods(76) = "0077" : Rpers(76) = "Εργαζ_ΠρουπηρΑπολυτη" : Rlens(76) = 5
		Rcods(77) = "0078" : Rpers(77) = "Εργαζ_ΠρουπηρΕταιρ  " : Rlens(77) = 5
		Rcods(78) = "0079" : Rpers(78) = "Εργαζ_Επιδότηση     " : Rlens(78) = 25
		Rcods(79) = "0080" : Rpers(79) = "Εργαζ_ΕπιδότησηΠοσο " : Rlens(79) = 5
		Rcods(80) = "0081" : Rpers(80) = "Εργαζ_Ειδικότητα    " : Rlens(80) = 25
		Rcods(81) = "0082" : Rpers(81) = "Εργαζ_ΠροτυπΗμερες  " : Rlens(81) = 6
		Rcods(82) = "0083" : Rpers(82) = "Εργαζ_ΠροτυπΑσφΗμερ " : Rlens(82) = 2
		Rcods(83) = "0084" : Rpers(83) = "Εργαζ_ΠροτυπΩρες    " : Rlens(83) = 6
		Rcods(84) = "0085" : Rpers(84) = "Εργαζ_ΠροτυπΥπερωρ  " : Rlens(84) = 6
		' Indices 135, 136 and 146–150 carry Εργαζ_ labels and are set here with that group,
		' although their codes fall among the Κιν_ entries.
		Rcods(135) = "0136" : Rpers(135) = "Εργαζ_Πρόσληψη      " : Rlens(135) = 10
		Rcods(136) = "0137" : Rpers(136) = "Εργαζ_Αποχώρηση     " : Rlens(136) = 10
		Rcods(146) = "0147" : Rpers(146) = "Εργαζ_ΗμΛηξΑδΑλλ    " : Rlens(146) = 10
		Rcods(147) = "0148" : Rpers(147) = "Εργαζ_Email         " : Rlens(147) = 40
		Rcods(148) = "0149" : Rpers(148) = "Εργαζ_ΤόποςΕργασ. " : Rlens(148) = 50
		Rcods(149) = "0150" : Rpers(149) = "Εργαζ_ΕκπΕπιπ.    " : Rlens(149) = 12
        Rcods(150) = "0151" : Rpers(150) = "Εργαζ_ΟρισμΧρον   " : Rlens(150) = 9
		
		' Indices 85–134 and 137–138 hold Κιν_ labels, while 139–145 mix Εταιρεία_, Εργαζ_ and
		' Κιν_ labels.
		Rcods(85) = "0086" : Rpers(85) = "Κιν_Ετος            " : Rlens(85) = 4
		Rcods(86) = "0087" : Rpers(86) = "Κιν_Μηνας           " : Rlens(86) = 2
		Rcods(87) = "0088" : Rpers(87) = "Κιν_ΕιδοςΑποδοχων   " : Rlens(87) = 20
		Rcods(88) = "0089" : Rpers(88) = "Κιν_Ημερες          " : Rlens(88) = 10
		Rcods(89) = "0090" : Rpers(89) = "Κιν_Ωρες            " : Rlens(89) = 10
		Rcods(90) = "0091" : Rpers(90) = "Κιν_ΑσφαλΗμερες     " : Rlens(90) = 2
		Rcods(91) = "0092" : Rpers(91) = "Κιν_Κυριακες        " : Rlens(91) = 2
		Rcods(92) = "0093" : Rpers(92) = "Κιν_ΥπερωρίεςΩρες   " : Rlens(92) = 6
		Rcods(93) = "0094" : Rpers(93) = "Κιν_ΣυντελΥπερωρ    " : Rlens(93) = 5
		Rcods(94) = "0095" : Rpers(94) = "Κιν_Επιδόματα       " : Rlens(94) = 25
		Rcods(95) = "0096" : Rpers(95) = "Κιν_ΑποδοχεςΕπιδομ  " : Rlens(95) = 10
		Rcods(96) = "0097" : Rpers(96) = "Κιν_Ταμεία          " : Rlens(96) = 35
		Rcods(97) = "0098" : Rpers(97) = "Κιν_ΕισφορεςΕργαζομ " : Rlens(97) = 10
		Rcods(98) = "0099" : Rpers(98) = "Κιν_ΕισφορεςΕργοδοτ " : Rlens(98) = 10
		Rcods(99) = "0100" : Rpers(99) = "Κιν_Υποκατάστημα    " : Rlens(99) = 34
		Rcods(100) = "0101" : Rpers(100) = "Κιν_Επιδότηση       " : Rlens(100) = 25
		Rcods(101) = "0102" : Rpers(101) = "Κιν_ΑξίαΕπιδότησης  " : Rlens(101) = 10
		Rcods(102) = "0103" : Rpers(102) = "Κιν_Συμβαση         " : Rlens(102) = 58
		Rcods(103) = "0104" : Rpers(103) = "Κιν_ΣυμβασηΕπιδοματα" : Rlens(103) = 39
		Rcods(104) = "0105" : Rpers(104) = "Κιν_ΑποδοχεςΣυμβασης" : Rlens(104) = 10
		Rcods(105) = "0106" : Rpers(105) = "Κιν_ΑσθενειαΗμερες  " : Rlens(105) = 6
		Rcods(106) = "0107" : Rpers(106) = "Κιν_ΑσθενειαΩρες    " : Rlens(106) = 6
		Rcods(107) = "0108" : Rpers(107) = "Κιν_ΑσθενειαΜισθοδ  " : Rlens(107) = 6
		Rcods(108) = "0109" : Rpers(108) = "Κιν_ΑσθενειαΗμερομ  " : Rlens(108) = 10
		Rcods(109) = "0110" : Rpers(109) = "Κιν_ΑτυχημαΕγκυμοσ  " : Rlens(109) = 1
		Rcods(110) = "0111" : Rpers(110) = "Κιν_ΕγκυμοσΗμερες   " : Rlens(110) = 6
		Rcods(111) = "0112" : Rpers(111) = "Κιν_ΕγκυμοσΩρες     " : Rlens(111) = 6
		Rcods(112) = "0113" : Rpers(112) = "Κιν_ΗμερΕφαπΑμοιβων " : Rlens(112) = 10
		Rcods(113) = "0114" : Rpers(113) = "Κιν_Παρατηρησεις    " : Rlens(113) = 40
		Rcods(114) = "0115" : Rpers(114) = "Κιν_ΑποδοχΒασικες   " : Rlens(114) = 10
		Rcods(115) = "0116" : Rpers(115) = "Κιν_ΑποδοχΥπερωριων " : Rlens(115) = 10
		Rcods(116) = "0117" : Rpers(116) = "Κιν_ΑποδοχΑσθενειας " : Rlens(116) = 10
		Rcods(117) = "0118" : Rpers(117) = "Κιν_Προκαταβολες    " : Rlens(117) = 10
		Rcods(118) = "0119" : Rpers(118) = "Κιν_ΑποδοχΑναδρομικ " : Rlens(118) = 10
		Rcods(119) = "0120" : Rpers(119) = "Κιν_ΑποδοχΠριμ      " : Rlens(119) = 10
		Rcods(120) = "0121" : Rpers(120) = "Κιν_ΑποδοχΙσολογισ  " : Rlens(120) = 10
		Rcods(121) = "0122" : Rpers(121) = "Κιν_Δανειο          " : Rlens(121) = 10
		Rcods(122) = "0123" : Rpers(122) = "Κιν_ΠροσαυξησηΔωρων " : Rlens(122) = 10
		Rcods(123) = "0124" : Rpers(123) = "Κιν_ΧαρτοσΕργαζομ   " : Rlens(123) = 10
		Rcods(124) = "0125" : Rpers(124) = "Κιν_ΧαρτοσΕργοδοτη  " : Rlens(124) = 10
		Rcods(125) = "0126" : Rpers(125) = "Κιν_ΟΓΑΕργαζομ      " : Rlens(125) = 10
		Rcods(126) = "0127" : Rpers(126) = "Κιν_ΟΓΑΕργοδοτη     " : Rlens(126) = 10
		Rcods(127) = "0128" : Rpers(127) = "Κιν_Φορος           " : Rlens(127) = 10
		Rcods(128) = "0129" : Rpers(128) = "Κιν_Ε.Ε.Ε.          " : Rlens(128) = 10
		Rcods(129) = "0130" : Rpers(129) = "Κιν_ΜειωσηΕ.Ε.      " : Rlens(129) = 10
		Rcods(130) = "0131" : Rpers(130) = "Κιν_ΑδειαΗμερες     " : Rlens(130) = 10
		Rcods(131) = "0132" : Rpers(131) = "Κιν_ΩρεςΔιευθετησης " : Rlens(131) = 6
		Rcods(132) = "0133" : Rpers(132) = "Κιν_Σύνολο_Αποδοχών " : Rlens(132) = 10
		Rcods(133) = "0134" : Rpers(133) = "Κιν_Σύνολο_Κρατήσεων" : Rlens(133) = 10
		Rcods(134) = "0135" : Rpers(134) = "Κιν_Πληρωτέο        " : Rlens(134) = 10
		Rcods(137) = "0138" : Rpers(137) = "Κιν_Κοστός          " : Rlens(137) = 10
		Rcods(138) = "0139" : Rpers(138) = "Κιν_ΛεκτικόΥπερωριών" : Rlens(138) = 20
		Rcods(139) = "0140" : Rpers(139) = "Εταιρεία_ΑΦΜ        " : Rlens(139) = 14
		Rcods(140) = "0141" : Rpers(140) = "Εταιρεία_ΑριθΜητρΙΚΑ" : Rlens(140) = 20
		Rcods(141) = "0142" : Rpers(141) = "Εργαζ_ΑπαλΕισφΑλλ" : Rlens(141) = 3
		Rcods(142) = "0143" : Rpers(142) = "Εργαζ_Αφορ5000" : Rlens(142) = 3
		Rcods(143) = "0144" : Rpers(143) = "Εργαζ_Μισθός" : Rlens(143) = 10
		Rcods(144) = "0145" : Rpers(144) = "Κιν_ΣυνΕξωτΕπιδομάτ" : Rlens(144) = 10
		Rcods(145) = "0146" : Rpers(145) = "Κιν_ΕισφοραΑλληλ" : Rlens(145) = 10
		
		' These run-time flags and counters are reset to fixed starting values on every call.
		MultOpened = False
		Energ = 1
		' The path is trimmed and then given a trailing backslash only if it lacks one, so a file
		' name can be appended directly; a path already ending in a backslash is left as is.
		GlbPath = Trim(My.Application.Info.DirectoryPath)
		If Right(GlbPath, 1) <> "\" Then GlbPath = GlbPath & "\"
        CompSrt = 1
        ErgSrt = 1
        SumDims = False
		
		' AsfHm maps indices 0–30 to a non-decreasing sequence from 1 to 25. Each step adds 1,
		' except at indices 3, 9, 15, 21, 27 and 30, which repeat the previous value; for example,
		' AsfHm(9) = AsfHm(8) = 8 and AsfHm(30) = AsfHm(29) = 25.
		AsfHm(0) = 1
		AsfHm(1) = 2
		AsfHm(2) = 3
		AsfHm(3) = 3
		AsfHm(4) = 4
		AsfHm(5) = 5
		AsfHm(6) = 6
		AsfHm(7) = 7
		AsfHm(8) = 8
		AsfHm(9) = 8
		AsfHm(10) = 9
		AsfHm(11) = 10
		AsfHm(12) = 11
		AsfHm(13) = 12
		AsfHm(14) = 13
		AsfHm(15) = 13
		AsfHm(16) = 14
		AsfHm(17) = 15
		AsfHm(18) = 16
		AsfHm(19) = 17
		AsfHm(20) = 18
		AsfHm(21) = 18
		AsfHm(22) = 19
		AsfHm(23) = 20
		AsfHm(24) = 21
		AsfHm(25) = 22
		AsfHm(26) = 23
		AsfHm(27) = 23
		AsfHm(28) = 24
		AsfHm(29) = 25
		AsfHm(30) = 25
		
		' InterLink starts at -1, while the flags below start False and the stored client height
		' and width start at 0.
		InterLink = - 1
        InterVideo = False

        SelOikodom = False
		
		MainClHei = 0
		MainClWid = 0
	End Sub
	
End Module
