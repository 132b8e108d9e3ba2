' Handles the drop-down lists of the ErgDt form and three code lookups. Each list clears
' KeysEnabled when it opens and sets it again when focus leaves, and several lists also react to a
' new choice. EypalOrom drives most of the form: its SelectedIndexChanged refills both EapodType
' lists, resets the fields that choices above 2 do not use, sets the period checkboxes and enables
' or disables the controls. EcalcType, Eoikodom, Eekath, EyperCalc and Ehours force their own
' index back to an allowed value when the current EypalOrom, Eoikodom or Eplhres choice rules it
' out. The Load helpers read a code's description through the shared RstRslt recordset on MisCon,
' clear the code when no row matches, and close the recordset again.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Partial Public Class ErgDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Each DropDown handler in this class clears KeysEnabled and the matching Leave handler sets
	''' it again, so the flag stays False from the moment a list opens until focus leaves it.
	''' </summary>
	Private Sub EoikoKat_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EoikoKat.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub EoikoKat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EoikoKat.Leave
		
		KeysEnabled = True
		' LoadSymb runs before CalcApod(False), so the calculation sees whatever LoadSymb has
		' loaded for the new EoikoKat choice.
		LoadSymb()
		CalcApod(False)
	End Sub
	
	
	Private Sub Egenos_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Egenos.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub Egenos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Egenos.Leave
		
		KeysEnabled = True
	End Sub
	
	
	Private Sub Eoikodom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eoikodom.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub Eoikodom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eoikodom.Leave
		
		KeysEnabled = True
	End Sub
	
	
	Private Sub Eoikodom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eoikodom.SelectedIndexChanged
		Dim MnCnt As Byte
		
		' When GlComp.Coikodom is 0 the list is pinned to index 0. Setting SelectedIndex raises
		' this handler again, which takes the same branch and stops because the index no longer
		' changes.
		If GlComp.Coikodom = 0 Then
			Eoikodom.SelectedIndex = 0
		Else
			
			' Periods 12 to 15 follow the Eoikodom choice: index 1 unchecks them all, and any
			' other index checks them only while EypalOrom is 0 to 2, so for EypalOrom above 2
			' they keep their state.
			For MnCnt = 12 To 15
				
				If Eoikodom.SelectedIndex = 1 Then
					Eperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
				Else
					
					If EypalOrom.SelectedIndex <= 2 Then
						Eperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Checked
					End If
				End If
			Next MnCnt
			
			' Index 1 also unchecks period 16 and resets five related lists to entry 0; the reset
			' of Eekath runs that list's SelectedIndexChanged handler when the index changes.
			If Eoikodom.SelectedIndex = 1 Then
				
				Eperiod(16).CheckState = System.Windows.Forms.CheckState.Unchecked
				
				EeisfTekm.SelectedIndex = 0
				EamoibTekm.SelectedIndex = 0
				Eekath.SelectedIndex = 0
				Eeee.SelectedIndex = 0
				Emee.SelectedIndex = 0
				
			End If
		End If
	End Sub
	
	
	Private Sub Ekyliom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekyliom.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub Ekyliom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ekyliom.Leave
		
		KeysEnabled = True
		' Ekyliom index 1 rules out EyperCalc; the EyperCalc SelectedIndexChanged handler enforces
		' the same rule when EyperCalc itself changes.
		If Ekyliom.SelectedIndex = 1 Then
			EyperCalc.SelectedIndex = 0
		End If
	End Sub
	
	
	Private Sub EypalOrom_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EypalOrom.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub EypalOrom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EypalOrom.Leave
		
		' EapolTyp keeps its value only when EypalOrom is 1 or 2. Any other choice resets it on leaving
		' the list.
		If EypalOrom.SelectedIndex <> 1 And EypalOrom.SelectedIndex <> 2 Then
			EapolTyp.SelectedIndex = 0
		End If
		KeysEnabled = True
	End Sub
	
	
	''' <summary>
	''' Steps run in this order: reset Edaskal, E45 and EuseKlash, refill EapodType, check periods 0
	''' to 11, reset unused fields, set periods 12 to 16, then set Enabled flags. The flags come
	''' last so they reflect values the earlier steps have just set, such as EcalcType for Ehours.
	''' </summary>
	Private Sub EypalOrom_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EypalOrom.SelectedIndexChanged
		
		' Edaskal, E45 and EuseKlash apply only to index 2; for any other index they go back to
		' entry 0 and the first two are disabled. EuseKlash is reset but its Enabled state is not
		' changed here.
		If EypalOrom.SelectedIndex <> 2 Then
			Edaskal.SelectedIndex = 0
			E45.SelectedIndex = 0
			EuseKlash.SelectedIndex = 0
		End If
		
		Edaskal.Enabled = EypalOrom.SelectedIndex = 2
		E45.Enabled = EypalOrom.SelectedIndex = 2
		
		' Both lists are emptied and given a blank entry at position 0, which the last lines
		' select. An index not named in the Select Case below, for example 7, leaves both lists
		' with only that blank entry.
		Call EapodType(0).Items.Clear()
		Call EapodType(1).Items.Clear()
		Call EapodType(0).Items.Insert(0, (""))
		Call EapodType(1).Items.Insert(0, (""))
		
		Dim MnCnt As Byte
		' Eperiod(0) to (11) are checked for every index; for indexes 3 to 5 the matching Pperiod
		' boxes are also unchecked. Example: index 4 unchecks Pperiod(0..11), while index 6 leaves
		' them as they were.
		For MnCnt = 0 To 11
			Eperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Checked
			If EypalOrom.SelectedIndex > 2 And EypalOrom.SelectedIndex < 6 Then
				
				Pperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
				
			End If
		Next MnCnt
		
		Select Case EypalOrom.SelectedIndex
			' Indexes 0, 1, 2, 4 and 6 share one list, and both EapodType lists receive the same
			' eleven entries at positions 1 to 11. Each text starts with a two-digit code that
			' differs from its position, e.g. position 9 holds code 03.
			Case 0, 1, 2, 4, 6
				
				Call EapodType(0).Items.Insert(1, ("01-Τακτικές Αποδοχές"))
				Call EapodType(0).Items.Insert(2, ("04-Αμοιβές ασκούμενων δικηγόρων,πρακτική φοιτητών"))
				Call EapodType(0).Items.Insert(3, ("05-Αμοιβές μελών ΔΣ,διαχειριστών ΕΠΕ & ΙΚΕ"))
				Call EapodType(0).Items.Insert(4, ("08-Εισόδημα αξιωματικών εμπορικού πλοίου με ελληνική σημαία"))
				Call EapodType(0).Items.Insert(5, ("09-Εισόδημα κατώτερου πληρώματος εμπορικού πλοίου με ελληνική σημαία"))
				Call EapodType(0).Items.Insert(6, ("10-Εισόδημα αξιωματικών εμπορικού πλοίου με ξένη σημαία"))
				Call EapodType(0).Items.Insert(7, ("11-Εισόδημα κατώτερου πληρώματος εμπορικού πλοίου με ξένη σημαία"))
				Call EapodType(0).Items.Insert(8, ("16-Αποδοχές για υπηρεσίες στην αλλοδαπή από φορολ. κάτοικο Ελλάδος"))
				Call EapodType(0).Items.Insert(9, ("03-Λοιπές Αποδοχές"))
				Call EapodType(0).Items.Insert(10, ("56-Αμοιβές εργαζομένων υπαγόμενων σε ΟΓΑ, εως 150 ημερομ./ετος"))
				Call EapodType(0).Items.Insert(11, ("57-Αμοιβές μελών συνεταιρισμών υπαγομένων σε ΟΓΑ"))
				
				Call EapodType(1).Items.Insert(1, ("01-Τακτικές Αποδοχές"))
				Call EapodType(1).Items.Insert(2, ("04-Αμοιβές ασκούμενων δικηγόρων,πρακτική φοιτητών"))
				Call EapodType(1).Items.Insert(3, ("05-Αμοιβές μελών ΔΣ,διαχειριστών ΕΠΕ & ΙΚΕ"))
				Call EapodType(1).Items.Insert(4, ("08-Εισόδημα αξιωματικών εμπορικού πλοίου με ελληνική σημαία"))
				Call EapodType(1).Items.Insert(5, ("09-Εισόδημα κατώτερου πληρώματος εμπορικού πλοίου με ελληνική σημαία"))
				Call EapodType(1).Items.Insert(6, ("10-Εισόδημα αξιωματικών εμπορικού πλοίου με ξένη σημαία"))
				Call EapodType(1).Items.Insert(7, ("11-Εισόδημα κατώτερου πληρώματος εμπορικού πλοίου με ξένη σημαία"))
				Call EapodType(1).Items.Insert(8, ("16-Αποδοχές για υπηρεσίες στην αλλοδαπή από φορολ. κάτοικο Ελλάδος"))
				Call EapodType(1).Items.Insert(9, ("03-Λοιπές Αποδοχές"))
				Call EapodType(1).Items.Insert(10, ("56-Αμοιβές εργαζομένων υπαγόμενων σε ΟΓΑ, εως 150 ημερομ./ετος"))
				Call EapodType(1).Items.Insert(11, ("57-Αμοιβές μελών συνεταιρισμών υπαγομένων σε ΟΓΑ"))
				
			' Indexes 3 and 5 use another list, and here the two lists differ: EapodType(0) gets
			' sixteen entries and EapodType(1) eleven. The same SelectedIndex therefore means
			' different codes, e.g. position 2 is code 02 in the first list and 06 in the second.
			Case 3, 5
				
				Call EapodType(0).Items.Insert(1, ("01-Αρθρο 64π1 περ.δ εδάφιο 1 ν.4172/2013 (20%)"))
				Call EapodType(0).Items.Insert(2, ("02-Αρθρο 64π1 περ.δ εδάφιο 2 ν.4172/2013 (3%)"))
				Call EapodType(0).Items.Insert(3, ("03-Αρθρο 64π2 υποπερ.αα ν.4172/2013 (1%)"))
				Call EapodType(0).Items.Insert(4, ("04-Αρθρο 64π2 υποπερ.ββ ν.4172/2013 (4%)"))
				Call EapodType(0).Items.Insert(5, ("05-Αρθρο 64π2 υποπερ.γγ ν.4172/2013 (8%)"))
				Call EapodType(0).Items.Insert(6, ("06-Ακαθάριστα έσοδα από απαλλ/μενων,μη υπόχρεων τήρησης βιβλίων (20%)"))
				Call EapodType(0).Items.Insert(7, ("07-Προκαταβολή φόρου στις ελάχιστες αμοιβές δικηγόρων(δικηγ.συλλ.)(15%)"))
				Call EapodType(0).Items.Insert(8, ("08-Παρακράτηση φόρου από μερίσματα δικηγορικών συλλόγων (15%)"))
				Call EapodType(0).Items.Insert(9, ("09-Ελαχιστες αμοιβές από συμβόλαια σε γραμμάτια προείσπρ.δικηγ.συλλ.(0%)"))
				Call EapodType(0).Items.Insert(10, ("10-Αμοιβή μικρότερη των 300 παρ.8 και των 150 παρ.2 αρθρο 64 (0%)"))
				Call EapodType(0).Items.Insert(11, ("11-Αμοιβή εφάπαξ σε εργαζόμενους του ΟΤΕ (0%)"))
				Call EapodType(0).Items.Insert(12, ("12-Προμηθεια ασφαλιστικών εταιρειών (0%)"))
				Call EapodType(0).Items.Insert(13, ("13-Ελαχιστες αμοιβές από γραμμάτια προείσπρ.εκτός δικηγ.συλλ.(0%)"))
				Call EapodType(0).Items.Insert(14, ("14-Αρθρο 64π1 περ.δ εδάφιο 4 ν.4172/2013 από επιχειρ.δραστηρ.(3%)"))
				Call EapodType(0).Items.Insert(15, ("15-Ακαθάριστα έσοδα ιατρών ΕΣΥ από απογευμ.ιατρεία νοσοκομ. ΕΣΥ (20%)"))
				Call EapodType(0).Items.Insert(16, ("16-Εισόδημα από συμμετοχή σε επιτροπές ΕΦΚΑ"))
				
				Call EapodType(1).Items.Insert(1, ("01-Αρθρο 64π1 περ.δ εδάφιο 1 ν.4172/2013 (20%)"))
				Call EapodType(1).Items.Insert(2, ("06-Ακαθάριστα έσοδα από απαλλ/μενων,μη υπόχρεων τήρησης βιβλίων (20%)"))
				Call EapodType(1).Items.Insert(3, ("07-Προκαταβολή φόρου στις ελάχιστες αμοιβές δικηγόρων(δικηγ.συλλ.)(15%)"))
				Call EapodType(1).Items.Insert(4, ("08-Παρακράτηση φόρου από μερίσματα δικηγορικών συλλόγων (15%)"))
				Call EapodType(1).Items.Insert(5, ("09-Ελαχιστες αμοιβές από συμβόλαια σε γραμμάτια προείσπρ.δικηγ.συλλ.(0%)"))
				Call EapodType(1).Items.Insert(6, ("10-Αμοιβή μικρότερη των 300 παρ.8 και των 150 παρ.2 αρθρο 64 (0%)"))
				Call EapodType(1).Items.Insert(7, ("11-Αμοιβή εφάπαξ σε εργαζόμενους του ΟΤΕ (0%)"))
				Call EapodType(1).Items.Insert(8, ("12-Προμηθεια ασφαλιστικών εταιρειών (0%)"))
				Call EapodType(1).Items.Insert(9, ("13-Ελαχιστες αμοιβές από γραμμάτια προείσπρ.εκτός δικηγ.συλλ.(0%)"))
				Call EapodType(1).Items.Insert(10, ("97-Ακαθάριστα έσοδα ιατρών ΕΣΥ από απογευμ.ιατρεία νοσοκομ. ΕΣΥ (20%)"))
				Call EapodType(1).Items.Insert(11, ("06-Ακαθ.έσοδα απαλ/μενων,μη υπόχρ.τήρησης βιβλίων (MONO TAΞΙ) "))
				
		End Select
		
		' For indexes above 2 the fields that are disabled further down are reset first, so no
		' earlier entry stays in a disabled control. Setting Eoikodom, EcalcType, EyperCalc and
		' Ehours runs their SelectedIndexChanged handlers before this method goes on, whenever the
		' index actually changes.
		If EypalOrom.SelectedIndex > 2 Then
			
			Eoikodom.SelectedIndex = 0
			Ekyliom.SelectedIndex = 0
			
			EasfKlash.Text = "0"
			Eklash.Text = "0"
			' EcalcType becomes 0 for index 6 and 1 for every other index above 2; the EcalcType
			' handler forces index 6 to 0 and indexes 3 to 5 to 1 or 3, so it accepts both values
			' set here.
			If EypalOrom.SelectedIndex <> 6 Then
				EcalcType.SelectedIndex = 1
			Else
				EcalcType.SelectedIndex = 0
			End If
			EyperCalc.SelectedIndex = 0
			EeisfTekm.SelectedIndex = 0
			EamoibTekm.SelectedIndex = 0
			
			Eepox.SelectedIndex = 0
			Eeee.SelectedIndex = 0
			Emee.SelectedIndex = 0
			Eprosayx.SelectedIndex = 0
			Eplhres.SelectedIndex = 1
			Efull.SelectedIndex = 1
			Eweek.SelectedIndex = 0
			
			Ehours.SelectedIndex = 0
			
			Eepid.Text = ""
			EepiLekt.Text = ""
			EepidAxia.Text = "0,00"
			
			EstEt.Text = "0"
			EendEt.Text = "0"
			EstMhn.Text = "0"
			EendMhn.Text = "0"
			Emin.Text = "0"
			Emax.Text = "0"
			
			Eergz(0).Text = "0"
			Eergz(1).Text = "0"
			Eergz(2).Text = "0"
			Eergz(3).Text = "0"
			Eergo(0).Text = "0"
			Eergo(1).Text = "0"
			Eergo(2).Text = "0"
			Eergo(3).Text = "0"
			
			EstProg.Text = ""
			EendProg.Text = ""
			Escode.Text = ""
			Espin.Text = ""
			' LoadSymb is called before EsmbSt and EsymbStart are cleared, so it runs with their
			' old values still in place.
			LoadSymb()
			EsmbSt = ""
			EsymbStart.Text = ""
			Emk.Text = "0"
			EactSymb.SelectedIndex = 0
			
			PosExist = False
			
		End If
		
		' Periods 12 to 16 are unchecked when Eoikodom is 1 or the index is above 2. Otherwise 12
		' to 15 are checked and 16 keeps its state, as in the Eoikodom handler, which also never
		' checks 16.
		For MnCnt = 12 To 16 'periods
			If Eoikodom.SelectedIndex = 1 Or EypalOrom.SelectedIndex > 2 Then
				
				Eperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
				
			Else
				
				If MnCnt <= 15 Then
					Eperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Checked
				End If
			End If
		Next MnCnt
		
		' Eoikodom is only enabled for index 0, so every other index resets it here; for indexes 1
		' and 2 this is the only place it is reset.
		If EypalOrom.SelectedIndex <> 0 Then
			Eoikodom.SelectedIndex = 0
		End If
		EapodType(0).SelectedIndex = 0
		EapodType(1).SelectedIndex = 0
		' Enabled flags are set from the final index. Most fields are enabled only for 0 to 2;
		' Emee, EstProg and EendProg also for 4, Eekath up to 4, EapolTyp only for 1 and 2.
		' Example: index 4 enables Emee, Eekath, EstProg and EendProg and disables the rest of
		' this block.
		EapolTyp.Enabled = EypalOrom.SelectedIndex = 1 Or EypalOrom.SelectedIndex = 2
		Eoikodom.Enabled = EypalOrom.SelectedIndex = 0
		Ekyliom.Enabled = EypalOrom.SelectedIndex <= 2
		EasfKlash.Enabled = EypalOrom.SelectedIndex <= 2
		Eklash.Enabled = EypalOrom.SelectedIndex <= 2
		EyperCalc.Enabled = EypalOrom.SelectedIndex <= 2
		EeisfTekm.Enabled = EypalOrom.SelectedIndex <= 2
		EamoibTekm.Enabled = EypalOrom.SelectedIndex <= 2
		
		Eepox.Enabled = EypalOrom.SelectedIndex <= 2
		Eeee.Enabled = EypalOrom.SelectedIndex <= 2
		Emee.Enabled = EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 4
		Eprosayx.Enabled = EypalOrom.SelectedIndex <= 2
		Eekath.Enabled = EypalOrom.SelectedIndex <= 4
		Eplhres.Enabled = EypalOrom.SelectedIndex <= 2
		Efull.Enabled = EypalOrom.SelectedIndex <= 2
		Eweek.Enabled = EypalOrom.SelectedIndex <= 2
		' Ehours needs an index from 0 to 2 and either EcalcType 3 or Eplhres 0; the same
		' expression is used in Eplhres_Leave and EcalcType_SelectedIndexChanged, so change all
		' three together.
		Ehours.Enabled = EypalOrom.SelectedIndex <= 2 And (EcalcType.SelectedIndex = 3 Or Eplhres.SelectedIndex = 0)
		
		Eepid.Enabled = EypalOrom.SelectedIndex <= 2
		EepidAxia.Enabled = EypalOrom.SelectedIndex <= 2
		
		EstEt.Enabled = EypalOrom.SelectedIndex <= 2
		EendEt.Enabled = EypalOrom.SelectedIndex <= 2
		EstMhn.Enabled = EypalOrom.SelectedIndex <= 2
		EendMhn.Enabled = EypalOrom.SelectedIndex <= 2
		Emin.Enabled = EypalOrom.SelectedIndex <= 2
		Emax.Enabled = EypalOrom.SelectedIndex <= 2
		
		EstProg.Enabled = EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 4
		EendProg.Enabled = EypalOrom.SelectedIndex <= 2 Or EypalOrom.SelectedIndex = 4
		Escode.Enabled = EypalOrom.SelectedIndex <= 2
		Espin.Enabled = EypalOrom.SelectedIndex <= 2
		EsymbStart.Enabled = EypalOrom.SelectedIndex <= 2
		Emk.Enabled = EypalOrom.SelectedIndex <= 2
		EactSymb.Enabled = EypalOrom.SelectedIndex <= 2
	End Sub
	
	
	Private Sub EcalcType_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcalcType.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub EcalcType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcalcType.Leave
		
		KeysEnabled = True
		
		' ZeroProt runs only when leaving with EcalcType 0 or 3, the two values for which the
		' SelectedIndexChanged handler disables Phmeres, Pdays and Phour.
		If EcalcType.SelectedIndex = 0 Or EcalcType.SelectedIndex = 3 Then
			ZeroProt()
		End If
	End Sub
	
	
	''' <summary>
	''' Assigning SelectedIndex inside this handler raises it again before the outer run continues;
	''' both runs read SelectedIndex afresh, so the outer run works on the corrected value and
	''' OcalcType ends up holding it.
	''' </summary>
	Private Sub EcalcType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EcalcType.SelectedIndexChanged
		
		Dim MnCnt As Byte
		
		' Indexes 3 to 5 allow only EcalcType 1 or 3; anything else becomes 1. Example: EypalOrom
		' 4 with EcalcType 2 becomes 1.
		If EypalOrom.SelectedIndex >= 3 And EypalOrom.SelectedIndex <= 5 Then
			If EcalcType.SelectedIndex <> 1 And EcalcType.SelectedIndex <> 3 Then EcalcType.SelectedIndex = 1
		End If
		
		' Index 6 or Eoikodom 1 allows only EcalcType 0; this test runs after the rule above.
		If EypalOrom.SelectedIndex = 6 Or Eoikodom.SelectedIndex = 1 Then
			
			EcalcType.SelectedIndex = 0
			
		End If
		
		For MnCnt = 0 To 11
			
			' EcalcType 0 checks all twelve Pperiod boxes and any other value unchecks them; they
			' stay editable unless EcalcType is 1 or 3. Phours and Ptakt are editable for
			' EcalcType 1 or 2 while EypalOrom is 0 to 2, and only PhoursSyn(0) to (3) are set.
			If EcalcType.SelectedIndex = 0 Then
				Pperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Checked
			Else
				Pperiod(MnCnt).CheckState = System.Windows.Forms.CheckState.Unchecked
			End If
			
			Pperiod(MnCnt).Enabled = EcalcType.SelectedIndex <> 1 And EcalcType.SelectedIndex <> 3
			Phours(MnCnt).Enabled = (EcalcType.SelectedIndex = 1 Or EcalcType.SelectedIndex = 2) And EypalOrom.SelectedIndex <= 2
			Ptakt(MnCnt).Enabled = (EcalcType.SelectedIndex = 1 Or EcalcType.SelectedIndex = 2) And EypalOrom.SelectedIndex <= 2
			If MnCnt <= 3 Then PhoursSyn(MnCnt).Enabled = (EcalcType.SelectedIndex = 1 Or EcalcType.SelectedIndex = 2) And EypalOrom.SelectedIndex <= 2
			
		Next MnCnt
		
		Phmeres.Enabled = EcalcType.SelectedIndex <> 0 And EcalcType.SelectedIndex <> 3
		Pdays.Enabled = EcalcType.SelectedIndex <> 0 And EcalcType.SelectedIndex <> 3
		Phour.Enabled = EcalcType.SelectedIndex <> 0 And EcalcType.SelectedIndex <> 3
		
		' Ehours is reset to 0 whenever this path disables it, so a disabled Ehours is left at
		' entry 0.
		If EypalOrom.SelectedIndex <= 2 And (EcalcType.SelectedIndex = 3 Or Eplhres.SelectedIndex = 0) Then
			Ehours.Enabled = True
		Else
			Ehours.SelectedIndex = 0
			Ehours.Enabled = False
		End If
		
		' OcalcType holds the value stored by the last run, so ErrMess 132 appears only on a
		' change to a non-zero value while EypalOrom is 0 to 2. Example: 0 to 2 shows it, 2 to 0
		' does not.
		If EypalOrom.SelectedIndex <= 2 Then
			If OcalcType <> EcalcType.SelectedIndex And EcalcType.SelectedIndex <> 0 Then
				ErrMess(132, "", "", 0)
			End If
		End If
		
		OcalcType = EcalcType.SelectedIndex
		
	End Sub
	
	Private Sub Exart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Exart.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Exart_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Exart.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub EapodType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapodType.Leave
		KeysEnabled = True
		
	End Sub
	
	Private Sub EapodType_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EapodType.DropDown
		KeysEnabled = False
		
	End Sub
	
	Private Sub EyperCalc_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EyperCalc.DropDown
		
		KeysEnabled = False
	End Sub
	
	
	Private Sub EyperCalc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EyperCalc.Leave
		
		KeysEnabled = True
	End Sub
	
	
	Private Sub EyperCalc_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EyperCalc.SelectedIndexChanged
		
		' EyperCalc is locked to 0 when GlComp.CypolYper is 0 or Ekyliom is 1; the reassignment
		' raises this handler once more, which finds index 0 and changes nothing.
		If GlComp.CypolYper = 0 Or Ekyliom.SelectedIndex = 1 Then
			EyperCalc.SelectedIndex = 0
		End If
	End Sub
	
	Private Sub EorioAsf_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorioAsf.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub EorioAsf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EorioAsf.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub EeisfTekm_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeisfTekm.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub EeisfTekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EeisfTekm.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub EamoibTekm_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EamoibTekm.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub EamoibTekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EamoibTekm.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Eepox_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eepox.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eepox_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eepox.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Eeee_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eeee.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eeee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eeee.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Emee_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emee.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Emee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emee.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Eprosayx_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eprosayx.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eprosayx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eprosayx.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Eekath_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eekath.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eekath_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eekath.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Eekath_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eekath.SelectedIndexChanged
		
		' When Eoikodom or Eorism is 1 and EypalOrom is not 3, only Eekath 0 or 3 is allowed and
		' anything else becomes 0. EypalOrom 3 instead allows only 2 or 5 and falls back to 2;
		' example: choice 4 becomes 2.
		If (Eoikodom.SelectedIndex = 1 Or Eorism.SelectedIndex = 1) And EypalOrom.SelectedIndex <> 3 Then
			If Eekath.SelectedIndex <> 0 And Eekath.SelectedIndex <> 3 Then
				Eekath.SelectedIndex = 0
			End If
		End If
		
		If EypalOrom.SelectedIndex = 3 Then
			If Eekath.SelectedIndex <> 2 And Eekath.SelectedIndex <> 5 Then
				Eekath.SelectedIndex = 2
			End If
		End If
	End Sub
	
	Private Sub Eplhres_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eplhres.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eplhres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eplhres.Leave
		
		KeysEnabled = True
		
		' And binds tighter than Or, so this reads (Eplhres 1 and EcalcType not 3) or (Eplhres 0
		' and Ehours 8). Add parentheses before changing either half.
		If Eplhres.SelectedIndex = 1 And EcalcType.SelectedIndex <> 3 Or Eplhres.SelectedIndex = 0 And Ehours.SelectedIndex = 8 Then
			Ehours.SelectedIndex = 0
		End If
		
		' ErrMess 102 is shown when Oplhres is 1 and the list now stands at 0; Efull_Leave does
		' the same with Ofull.
		If Oplhres = 1 And Eplhres.SelectedIndex = 0 Then
			ErrMess(102, "", "", 0)
		End If
		
		' Ehours is re-enabled or disabled on leaving, since a new Eplhres value can change the
		' outcome of this test.
		Ehours.Enabled = EypalOrom.SelectedIndex <= 2 And (EcalcType.SelectedIndex = 3 Or Eplhres.SelectedIndex = 0)
		
	End Sub
	
	Private Sub Efull_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Efull.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Efull_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Efull.Leave
		
		KeysEnabled = True
		
		' Efull index 1 forces Eweek back to entry 0.
		If Efull.SelectedIndex = 1 Then
			Eweek.SelectedIndex = 0
		End If
		
		If Ofull = 1 And Efull.SelectedIndex = 0 Then
			ErrMess(102, "", "", 0)
		End If
		
	End Sub
	
	Private Sub Eweek_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eweek.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Eweek_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eweek.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Ehours_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ehours.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Ehours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ehours.Leave
		
		KeysEnabled = True
		
	End Sub
	
	Private Sub Ehours_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ehours.SelectedIndexChanged
		
		' Same test as in Eplhres_Leave. Resetting to 0 re-enters this handler once; assigning 0
		' again there leaves the index unchanged, so no further event follows.
		If Eplhres.SelectedIndex = 1 And EcalcType.SelectedIndex <> 3 Or Eplhres.SelectedIndex = 0 And Ehours.SelectedIndex = 8 Then
			Ehours.SelectedIndex = 0
		End If
		
	End Sub
	
	Private Sub EactSymb_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EactSymb.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub EactSymb_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EactSymb.Leave
		
		KeysEnabled = True
	End Sub
	
	Private Sub Echild_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Echild.DropDown
		
		KeysEnabled = False
	End Sub
	
	Private Sub Echild_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Echild.Leave
		
		KeysEnabled = True
	End Sub
	
	''' <summary>
	''' Shows the Epi description for EepidCod(Index) in EepidLekt(Index). A blank code, or one with
	''' no matching row, blanks the code and description and sets the amount to 0; either way
	''' EepidPoso_Leave is called directly so its logic runs for the new amount. Nothing happens
	''' while RstRslt is Nothing.
	''' </summary>
	Private Sub LoadEpi(ByVal Index As Short)
		
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		If Trim(EepidCod(Index).Text) = "" Then
			EepidLekt(Index).Text = ""
			EepidPoso(Index).Text = "0"
			EepidPoso_Leave(EepidPoso(Index), New System.EventArgs())
		Else
			
			' Single quotes in the code are doubled so the typed text stays inside the SQL string
			' literal; only the first field, Epper, is read.
			RstRslt.Open("Select Epper From Epi Where Epcode='" & Replace(EepidCod(Index).Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			
			If RstRslt.RecordCount > 0 Then
				EepidLekt(Index).Text = RstRslt.Fields(0).Value
			Else
				
				EepidCod(Index).Text = ""
				EepidLekt(Index).Text = ""
				EepidPoso(Index).Text = "0"
			End If
			
			' Called while RstRslt is still open; the recordset is shared with the other lookups,
			' so it is closed before any next Open.
			EepidPoso_Leave(EepidPoso(Index), New System.EventArgs())
			RstRslt.Close()
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Looks up EtamCod(Index) in Tam and keeps TamCods in step: slot IndexNo + Index holds the
	''' code shown in row Index. Example: with IndexNo 4 and Index 1, slot 5 is written, and a code
	''' equal to TamCods(2) is cleared as a duplicate.
	''' </summary>
	Private Sub LoadTameio(ByVal Index As Short)
		
		Dim Cnt As Byte
		
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		If Trim(EtamCod(Index).Text) = "" Then
			
			EtamLekt(Index).Text = ""
			TamCods(IndexNo + Index) = ""
			
		Else
			
			RstRslt.Open("Select Tper From Tam Where Tcode='" & Replace(EtamCod(Index).Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			
			If RstRslt.RecordCount > 0 Then
				EtamLekt(Index).Text = RstRslt.Fields(0).Value
			Else
				EtamCod(Index).Text = ""
				EtamLekt(Index).Text = ""
			End If
			
			RstRslt.Close()
			
			' The duplicate scan runs after the lookup, so a code found in Tam is still cleared if
			' another slot from 0 to 11 holds it; skipping slot IndexNo + Index lets the row keep
			' its own earlier value. A code the lookup already blanked can match empty slots,
			' which leaves it blank.
			For Cnt = 0 To 11
				
				If Trim(TamCods(Cnt)) = EtamCod(Index).Text And Cnt <> IndexNo + Index Then
					
					EtamCod(Index).Text = ""
					EtamLekt(Index).Text = ""
					Exit For
					
				End If
				
			Next Cnt
			
			' The slot is written last, so it holds the code as finally shown, blank if the lookup
			' or duplicate scan cleared it.
			TamCods(IndexNo + Index) = EtamCod(Index).Text
		End If
		
	End Sub
	
	''' <summary>
	''' Looks up Eeidik in Codes with the key formed as "01" followed by the typed code, and shows a
	''' slice of Cline cut by Mid with Codes(1).FldStart(0) and FldLen(0). Example: start 5 and
	''' length 30 take characters 5 to 34. No matching row blanks both boxes.
	''' </summary>
	Private Sub LoadEidik()
		
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		
		If Trim(Eeidik.Text) = "" Then
			EeidikLekt.Text = ""
		Else
			
			RstRslt.Open("Select Cline From Codes Where Ccode='01" & Replace(Eeidik.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			
			If RstRslt.RecordCount > 0 Then
				EeidikLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(1).FldStart(0), Codes(1).FldLen(0))
			Else
				Eeidik.Text = ""
				EeidikLekt.Text = ""
			End If
			
			RstRslt.Close()
			
		End If
		
	End Sub
	
End Class
