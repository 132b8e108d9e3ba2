' Cleans up and checks the text the user leaves in the form's input boxes, and reacts to a few
' checkbox and button events. Most Leave handlers remove one trailing CR-LF pair from a text box;
' some also swap apostrophes for backticks or pass the value to CheckAfm, FixNumTxt or FixDate.
' Enter handlers on number and date boxes select all the text, so typing replaces it. The two load
' buttons copy the credentials and a tax number into shared variables, then show a child window
' inside Main. Odoro keeps the last seen state of CdoroCalc from one event to the next.
Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    Public WithEvents Cal43 As System.Windows.Forms.PictureBox
    Public WithEvents Cal42 As System.Windows.Forms.PictureBox
    Public WithEvents CsynApo As System.Windows.Forms.TextBox
    Public WithEvents CsynEos As System.Windows.Forms.TextBox
    Public WithEvents Lbl78 As System.Windows.Forms.Label
    Public WithEvents Cadia20 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg9 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg8 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg7 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg6 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg5 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg4 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg3 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg2 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg1 As System.Windows.Forms.CheckBox
    Public WithEvents CsynErg0 As System.Windows.Forms.CheckBox
    Public WithEvents Ctpte1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' LoadTpte1 is the button whose Click is handled by LoadTpte1_Click at the end of this class
    ''' part.
    ''' </summary>
    Public WithEvents LoadTpte1 As System.Windows.Forms.Button
	
	'************************************************
	'Τιμή μεταβλητής ότι προστέθηκαν δώρα και στα ΦΜ
	'************************************************
	
	'**************************************************
	'Μεταβλητές για ανάγνωση στοιχείων απο το ΤΠΤΕ
	'**************************************************

    Private Sub Cepon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cepon.Leave
        ' The length guard keeps Mid's start (Len - 1) at 1 or more, since Mid fails on a start of
        ' 0. For "AB" & vbCrLf (length 4), Mid(text, 3, 2) is vbCrLf and Left(text, 2) leaves
        ' "AB". Only one pair is removed, so text ending in two CR-LF pairs keeps one.
        If Len(Cepon.Text) >= 2 Then
            If Mid(Cepon.Text, Len(Cepon.Text) - 1, 2) = vbCrLf Then Cepon.Text = Microsoft.VisualBasic.Left(Cepon.Text, Len(Cepon.Text) - 2)
        End If
	End Sub
	
	''' <summary>
	''' Same single trailing CR-LF trim as Cepon_Leave; the handlers below repeat it for their own
	''' boxes.
	''' </summary>
	Private Sub Codos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Codos.Leave
        If Len(Codos.Text) >= 2 Then
            If Mid(Codos.Text, Len(Codos.Text) - 1, 2) = vbCrLf Then Codos.Text = Microsoft.VisualBasic.Left(Codos.Text, Len(Codos.Text) - 2)
        End If
	End Sub
	
	Private Sub Cpolh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cpolh.Leave
        If Len(Cpolh.Text) >= 2 Then
            If Mid(Cpolh.Text, Len(Cpolh.Text) - 1, 2) = vbCrLf Then Cpolh.Text = Microsoft.VisualBasic.Left(Cpolh.Text, Len(Cpolh.Text) - 2)
        End If
	End Sub
	
	Private Sub Ctk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ctk.Leave
        If Len(Ctk.Text) >= 2 Then
            If Mid(Ctk.Text, Len(Ctk.Text) - 1, 2) = vbCrLf Then Ctk.Text = Microsoft.VisualBasic.Left(Ctk.Text, Len(Ctk.Text) - 2)
        End If
	End Sub
	
	Private Sub Yepon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yepon.Leave
        If Len(Yepon.Text) >= 2 Then
            If Mid(Yepon.Text, Len(Yepon.Text) - 1, 2) = vbCrLf Then Yepon.Text = Microsoft.VisualBasic.Left(Yepon.Text, Len(Yepon.Text) - 2)
        End If
	End Sub
	
	Private Sub Yonoma_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yonoma.Leave
        If Len(Yonoma.Text) >= 2 Then
            If Mid(Yonoma.Text, Len(Yonoma.Text) - 1, 2) = vbCrLf Then Yonoma.Text = Microsoft.VisualBasic.Left(Yonoma.Text, Len(Yonoma.Text) - 2)
        End If
	End Sub
	
	Private Sub Yodos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yodos.Leave
        If Len(Yodos.Text) >= 2 Then
            If Mid(Yodos.Text, Len(Yodos.Text) - 1, 2) = vbCrLf Then Yodos.Text = Microsoft.VisualBasic.Left(Yodos.Text, Len(Yodos.Text) - 2)
        End If
	End Sub
	
	Private Sub Ypolh_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ypolh.Leave
        If Len(Ypolh.Text) >= 2 Then
            If Mid(Ypolh.Text, Len(Ypolh.Text) - 1, 2) = vbCrLf Then Ypolh.Text = Microsoft.VisualBasic.Left(Ypolh.Text, Len(Ypolh.Text) - 2)
        End If
	End Sub
	
	Private Sub Ytk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ytk.Leave
        If Len(Ytk.Text) >= 2 Then
            If Mid(Ytk.Text, Len(Ytk.Text) - 1, 2) = vbCrLf Then Ytk.Text = Microsoft.VisualBasic.Left(Ytk.Text, Len(Ytk.Text) - 2)
        End If
	End Sub
	
	Private Sub Ypateras_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ypateras.Leave
        If Len(Ypateras.Text) >= 2 Then
            If Mid(Ypateras.Text, Len(Ypateras.Text) - 1, 2) = vbCrLf Then Ypateras.Text = Microsoft.VisualBasic.Left(Ypateras.Text, Len(Ypateras.Text) - 2)
        End If
	End Sub
	
	Private Sub Ythlef_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ythlef.Leave
        If Len(Ythlef.Text) >= 2 Then
            If Mid(Ythlef.Text, Len(Ythlef.Text) - 1, 2) = vbCrLf Then Ythlef.Text = Microsoft.VisualBasic.Left(Ythlef.Text, Len(Ythlef.Text) - 2)
        End If
	End Sub
	
	Private Sub Yafm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yafm.Leave
        If Len(Yafm.Text) >= 2 Then
            If Mid(Yafm.Text, Len(Yafm.Text) - 1, 2) = vbCrLf Then Yafm.Text = Microsoft.VisualBasic.Left(Yafm.Text, Len(Yafm.Text) - 2)
        End If
		' CheckAfm runs after the trim, so it sees the value without a trailing line break.
		CheckAfm(Yafm.Text, True)
	End Sub
	
	Private Sub Ytayf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ytayf.Leave
        If Len(Ytayf.Text) >= 2 Then
            If Mid(Ytayf.Text, Len(Ytayf.Text) - 1, 2) = vbCrLf Then Ytayf.Text = Microsoft.VisualBasic.Left(Ytayf.Text, Len(Ytayf.Text) - 2)
        End If
	End Sub
	
	Private Sub Ydoy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ydoy.Leave
        If Len(Ydoy.Text) >= 2 Then
            If Mid(Ydoy.Text, Len(Ydoy.Text) - 1, 2) = vbCrLf Then Ydoy.Text = Microsoft.VisualBasic.Left(Ydoy.Text, Len(Ydoy.Text) - 2)
        End If
        ' Apostrophes become backticks after the trim. A count of Len(text) is at least the number
        ' of apostrophes, so every one is replaced.
        Ydoy.Text = Replace(Ydoy.Text, "'", "`", 1, Len(Ydoy.Text))
    End Sub
	
	Private Sub CdoroCalc_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CdoroCalc.CheckStateChanged
        If CdoroCalc.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            CdoroCalc.Text = "Υπολογισμός δώρων με την τρέχουσα εργασιακή κατάσταση του εργαζόμενου"
        Else
            CdoroCalc.Text = "Υπολογισμός δώρων με την ανα μήνα εργασιακή κατάσταση του εργαζόμενου"
        End If
        ' The message appears only when the box is now Checked and its state differs from Odoro.
        ' Odoro is updated on the next line, so the message comes once per change to Checked and
        ' not on repeated events with the same state.
        If CdoroCalc.CheckState = System.Windows.Forms.CheckState.Checked And CdoroCalc.CheckState <> Odoro Then ErrMess(122, "", "", 0)
        Odoro = CByte(CdoroCalc.CheckState)
    End Sub

    Private Sub Cfile_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cfile.Leave
        On Error GoTo Err_Renamed
        ' The file is loaded only when the path is non-empty and Dir finds a match, since Dir
        ' returns "" for a missing path. The existence test uses the raw text, but the load uses
        ' the trimmed text. Any run-time error here jumps to ErrMess(16).
        If Cfile.Text <> "" Then If Dir(Cfile.Text) <> "" Then Ckeim.LoadFile(Trim(Cfile.Text), RichTextBoxStreamType.PlainText)
        Exit Sub
Err_Renamed:
        ErrMess(16, "", "", 0)
    End Sub
	
	Private Sub ClockEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClockEtos.Enter
		' Selecting from 0 for MaxLength characters selects all the text on entry.
		ClockEtos.SelectionStart = 0
        ClockEtos.SelectionLength = ClockEtos.MaxLength
	End Sub

    Private Sub ClockEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClockEtos.Leave
        ' Any text that is not exactly 4 characters becomes "0", both before and after FixNumTxt,
        ' so the box ends with either a 4-character value or "0". For example, "202" becomes "0".
        ' The second check catches any length change FixNumTxt makes.
        If Len(ClockEtos.Text) <> 4 Then ClockEtos.Text = "0"
        FixNumTxt(ClockEtos)
        If Len(ClockEtos.Text) <> 4 Then ClockEtos.Text = "0"
    End Sub
	
	Private Sub ClockMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClockMon.Enter
		ClockMon.SelectionStart = 0
        ClockMon.SelectionLength = ClockMon.MaxLength
	End Sub
	
	Private Sub ClockMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ClockMon.Leave
		FixNumTxt(ClockMon)
		' Only values above 12 are reset; 0 through 12 stay as FixNumTxt leaves them.
		If Val(ClockMon.Text) > 12 Then ClockMon.Text = "0"
	End Sub
	
	Private Sub Argies_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Argies.Enter
		' Argies is a control array; GetIndex finds the element that raised the event, so one
		' handler serves every element.
		Dim Index As Short = Argies.GetIndex(eventSender)
		Argies(Index).SelectionStart = 0
        Argies(Index).SelectionLength = Argies(Index).MaxLength
    End Sub
	
	Private Sub Argies_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Argies.Leave
		Dim TmpDate As String
		Dim Index As Short = Argies.GetIndex(eventSender)
		TmpDate = Trim(Argies(Index).Text)
		' A blank entry stays blank. A non-blank entry that FixDate rejects is cleared. Otherwise
		' the trimmed text, as FixDate leaves it, is written back.
		If TmpDate <> "" And Not FixDate(TmpDate) Then TmpDate = ""
		Argies(Index).Text = TmpDate
	End Sub
	
	Private Sub Arithmos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Arithmos.Enter
		Dim Index As Short = Arithmos.GetIndex(eventSender)
		Arithmos(Index).SelectionStart = 0
        Arithmos(Index).SelectionLength = Arithmos(Index).MaxLength
    End Sub
	
	Private Sub Arithmos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Arithmos.Leave
		Dim Index As Short = Arithmos.GetIndex(eventSender)
		' Arithmos elements get the same number clean-up as ClockMon, with no range check.
		FixNumTxt(Arithmos(Index))
	End Sub
	
	Private Sub CafmTayf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CafmTayf.Leave
		' The extra parentheses turn the argument into an expression. Even if CheckAfm takes it
		' ByRef, it cannot write back into CafmTayf.Text.
		CheckAfm((CafmTayf.Text), True)
	End Sub
	
	Private Sub Cdoy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cdoy.Leave
		' Unlike Ydoy, this box gets no CR-LF trim, only the apostrophe swap.
		Cdoy.Text = Replace(Cdoy.Text, "'", "`", 1, Len(Cdoy.Text))
	End Sub
	
	Private Sub Clogo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Clogo.Leave
		' A blank or spaces-only logo path resets both the width and the height to "0"; a
		' non-blank path leaves them unchanged.
		If Trim(Clogo.Text) = "" Then
			ClogoWid.Text = "0"
			ClogoHei.Text = "0"
		End If
	End Sub
	
	Private Sub Cmon_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmon.CheckStateChanged
		Dim Index As Byte
		If Cmon.CheckState = System.Windows.Forms.CheckState.Checked Then
			Cmon.Text = "Διμηνιαία Προσωρινή"
		Else
			Cmon.Text = "Μηνιαία Προσωρινή"
		End If
		' Steps of 2 visit elements 0, 2, 4, 6, 8 and 10 of Arithmos, Hmerom and Cal. These are
		' disabled when the box is Checked and enabled when it is Unchecked; odd elements are
		' never touched. Each array needs an element at index 10.
		For Index = 0 To 11 Step 2
			Arithmos(Index).Enabled = (Cmon.CheckState = System.Windows.Forms.CheckState.Unchecked)
			Hmerom(Index).Enabled = (Cmon.CheckState = System.Windows.Forms.CheckState.Unchecked)
			Cal(Index).Enabled = (Cmon.CheckState = System.Windows.Forms.CheckState.Unchecked)
		Next Index
	End Sub

    Private Sub LoadTpte_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LoadTpte.Click
        ' The flag and the WcmpTpte reset happen before the credential check, so they apply even
        ' when the check fails.
        TptePress = True
        WcmpTpte = ""
        ' Or evaluates both sides. If either the code or the password is blank after trimming,
        ' ErrMess(108) is shown and no window opens.
        If Trim(IkaCode.Text) = "" Or Trim(IkaPass.Text) = "" Then
            ErrMess(108, "", "", 0)
        Else
            ' The shared values are set before Show, so they are already in place when the window
            ' starts.
            WikaCode = IkaCode.Text
            WikaPass = IkaPass.Text
            WcmpAfm = CafmTayf.Text
            ' Setting MdiParent to Main makes the window open as a child inside Main.
            InterTpte.MdiParent = Main
            InterTpte.Show()
        End If
    End Sub

    Private Sub LoadTpte1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LoadTpte1.Click
        ' Mirrors LoadTpte_Click, but sets TptePress1 and opens InterTpteTeka. The same credential
        ' check applies.
        TptePress1 = True
        WcmpTpte = ""
        If Trim(IkaCode.Text) = "" Or Trim(IkaPass.Text) = "" Then
            ErrMess(108, "", "", 0)
        Else
            WikaCode = IkaCode.Text
            WikaPass = IkaPass.Text
            WcmpAfm = CafmTayf.Text
            InterTpteTeka.MdiParent = Main
            InterTpteTeka.Show()
        End If
    End Sub
End Class
