' Handles events for the form's arrays of numeric text boxes, each box matching an element of an
' array field in Kin at offset KapdPage plus the box's index. Entering a box selects all of its
' text. Leaving a box reformats the text with FixNumTxt. Only when the value then differs from the
' stored one does it set KlockApd to its second entry, copy the form into Kin with LoadFrmToKin
' and mark the record changed. Label clicks and NextAna change KanaPage, saving the form into Kin
' first and reloading it with LoadKinToFrm afterwards.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Page from 0 to 17, set by Lbl_Click or NextAna; as a Short field it starts at 0.
	''' </summary>
	Private KanaPage As Short
	
	Private Sub Ahmer_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ahmer.Leave
		Dim Index As Short = Ahmer.GetIndex(eventSender)
		FixNumTxt(Ahmer(Index), 2, True)
		' Kin keeps these values as whole numbers scaled by 100, so text 1.25 becomes 125 and
		' matches a stored 125. Retyping the stored value therefore does not mark the record
		' changed.
		If RoundNum(CDbl(Ahmer(Index).Text) * 100, 0) <> Kin.Ahmer(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Aapod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapod.Enter
		Dim Index As Short = Aapod.GetIndex(eventSender)
		' Selecting MaxLength characters from position 0 covers the whole text, so typing replaces
		' the old value.
		Aapod(Index).SelectionStart = 0
		Aapod(Index).SelectionLength = Aapod(Index).MaxLength
	End Sub
	
	Private Sub Aapod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapod.Leave
		Dim Index As Short = Aapod.GetIndex(eventSender)
		FixNumTxt(Aapod(Index), 2, True)
		If RoundNum(CDbl(Aapod(Index).Text) * 100, 0) <> Kin.Aapod(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub AergazAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergazAx.Enter
		Dim Index As Short = AergazAx.GetIndex(eventSender)
		AergazAx(Index).SelectionStart = 0
		AergazAx(Index).SelectionLength = AergazAx(Index).MaxLength
	End Sub
	
	Private Sub AergazAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergazAx.Leave
		Dim Index As Short = AergazAx.GetIndex(eventSender)
		FixNumTxt(AergazAx(Index), 2, True)
		If RoundNum(CDbl(AergazAx(Index).Text) * 100, 0) <> Kin.AergazAx(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub AergodAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergodAx.Enter
		Dim Index As Short = AergodAx.GetIndex(eventSender)
		AergodAx(Index).SelectionStart = 0
		AergodAx(Index).SelectionLength = AergodAx(Index).MaxLength
	End Sub
	
	Private Sub AergodAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergodAx.Leave
		Dim Index As Short = AergodAx.GetIndex(eventSender)
		FixNumTxt(AergodAx(Index), 2, True)
		If RoundNum(CDbl(AergodAx(Index).Text) * 100, 0) <> Kin.AergodAx(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Aeee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeee.Enter
		Dim Index As Short = Aeee.GetIndex(eventSender)
		Aeee(Index).SelectionStart = 0
		Aeee(Index).SelectionLength = Aeee(Index).MaxLength
	End Sub
	
	Private Sub Aeee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeee.Leave
		Dim Index As Short = Aeee.GetIndex(eventSender)
		FixNumTxt(Aeee(Index), 2, True)
		If RoundNum(CDbl(Aeee(Index).Text) * 100, 0) <> Kin.Aeee(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Amee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amee.Enter
		Dim Index As Short = Amee.GetIndex(eventSender)
		Amee(Index).SelectionStart = 0
		Amee(Index).SelectionLength = Amee(Index).MaxLength
	End Sub
	
	Private Sub Amee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Amee.Leave
		Dim Index As Short = Amee.GetIndex(eventSender)
		FixNumTxt(Amee(Index), 2, True)
		If RoundNum(CDbl(Amee(Index).Text) * 100, 0) <> Kin.Amee(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Apos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apos.Enter
		Dim Index As Short = Apos.GetIndex(eventSender)
		Apos(Index).SelectionStart = 0
		Apos(Index).SelectionLength = Apos(Index).MaxLength
	End Sub
	
	Private Sub Apos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apos.Leave
		Dim Index As Short = Apos.GetIndex(eventSender)
		' Apos is formatted with no decimals and compared through Val without the 100 scaling the
		' other boxes use.
		FixNumTxt(Apos(Index), 0, False)
		If Val(Apos(Index).Text) <> Kin.Apos(KapdPage + Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Lbl_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Lbl.Click
		Dim Index As Short = Lbl.GetIndex(eventSender)
		' Only labels 149 to 166 act: label 149 gives page 0 and label 166 gives page 17.
		If Index < 149 Or Index > 166 Then Exit Sub
		' Saving before KanaPage changes keeps edits on the current page from being lost when
		' LoadKinToFrm reloads the form.
		LoadFrmToKin()
		KanaPage = Index - 149
		LoadKinToFrm()
	End Sub
	
	Private Sub NextAna_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextAna.Click
		Dim i As Short
		Dim Found As Boolean
		
		Found = False
		
		LoadFrmToKin()
		
		' Searches forward for the next Ysapod box whose value rounds to nonzero. At page 17
		' nothing follows, so this pass is skipped and the wrap-around search below runs.
		If KanaPage < 17 Then
			For i = KanaPage + 1 To 17
				If RoundNum(CDbl(Ysapod(i).Text), 0) <> 0 Then
					KanaPage = i
					Found = True
					Exit For
				End If
			Next 
		End If
		
		' Wraps round from page 0 and may land back on the current page. For example, at page 5
		' with only box 2 nonzero, the page becomes 2. If every box rounds to 0, KanaPage keeps
		' its old value.
		If Not Found Then
			For i = 0 To 17
				If RoundNum(CDbl(Ysapod(i).Text), 0) <> 0 Then
					KanaPage = i
					Exit For
				End If
			Next 
		End If
		
		LoadKinToFrm()
		
		' Skips focusing when KanaPage is -1, a value this code never sets itself.
		If KanaPage = -1 Then Exit Sub
		Ysapod(KanaPage).Focus()
	End Sub
End Class
