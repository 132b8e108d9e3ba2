' Opens a detail form for the record under the marked line of the paged output shown in Pict, and
' handles that output's page-range boxes, scrollbars, mouse wheel and arrow keys. GoRecord reads
' the shared arrays PrtDesc, PrtFrm and PrtKeys and, when there is more than one target, asks
' which one through the LbPopUp dialog. It then passes a key to the chosen form through Gcode and
' Ergasia and shows it inside Main. Leaving EosSel ends page-range entry and calls PrtPages. The
' scrollbars move the Pict control itself, shifting its Top and Left.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class Lbprint
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a target form for the marked line, takes that form's key field from the line's key
    ''' string, and opens the form as an MDI child of Main.
    ''' </summary>
    Private Sub GoRecord()
        Dim i As Byte
        Dim s As Short
        Dim PopKind As Byte
        Dim FormCount As Byte

        ' PopSelected is saved because the popup overwrites it; it is put back on the cancel path
        ' and at the end.
        s = PopSelected
        PopStr = ""
        FrmSel = -1
        PopKind = 0

        ' Without a first target description or a marked line there is nothing to open. PopStr and
        ' FrmSel have already been reset at this point.
        If Len(PrtDesc(0)) = 0 Or MarkLin = -1 Then Exit Sub

        ' A second description means several targets, so the user is asked. Otherwise index 0 is
        ' used without a popup.
        If Len(PrtDesc(1)) <> 0 Then
            ' The popup position becomes the index into PrtFrm and the 47-character key fields, so
            ' positions only line up when the filled descriptions run without gaps from index 0.
            For i = 0 To 9
                If Len(PrtDesc(i)) <> 0 Then
                    PopStr = PopStr & PrtDesc(i) & "|" ' Επόμενη εγγραφή αν έχει περιεχόμενο
                    PopKind = PopKind + 1 ' Αυξάνει τον αριθμό εγγραφών κατά μία
                End If
            Next i
            ' The exit item always comes last, at position PopKind + 1.
            PopStr = PopStr & "Έξοδος" & "|"
            LbPopUp.ShowDialog()
            ' Example: with three targets, PopKind is 3 and picking item 4 (exit) sets PopSelected
            ' to 0, giving FrmSel -1. Picking item 2 gives FrmSel 1.
            If PopSelected = PopKind + 1 Then PopSelected = 0
            FrmSel = PopSelected - 1
        Else
            FrmSel = 0
        End If
        ' Cancel path. The popup's result is discarded and the previous PopSelected value returns.
        If FrmSel = -1 Then
            PopSelected = s
            Exit Sub
        End If

        ' The open form whose Name matches the target is closed, and only the first match. A later
        ' reference to that form's default instance then yields a new window rather than the one
        ' already open.
        FormCount = My.Application.OpenForms.Count - 1
        For i = 0 To FormCount
            If CStr(My.Application.OpenForms.Item(i).Name) = PrtFrm(FrmSel) Then
                My.Application.OpenForms.Item(i).Close()
                Exit For
            End If
        Next

        ' Each case sets the same three things for its own slot of Gcode and Ergasia: the trimmed
        ' key, the value 2, and a Show only when the key is not blank.
        Select Case PrtFrm(FrmSel)
            Case "LbCompDt"
                ' The key string for the marked line on the current page holds one 47-character
                ' field per target. Example: FrmSel 2 reads characters 95 to 141.
                Gcode(0) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(0) = 2
                ' A blank key leaves the form unopened, even though any open copy was already
                ' closed above.
                If Gcode(0) <> "" Then
                    LbCompDt.MdiParent = Main
                    LbCompDt.Show()
                End If
            Case "LbCodesDt"
                Gcode(1) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(1) = 2
                If Gcode(1) <> "" Then
                    LbCodesDt.MdiParent = Main
                    LbCodesDt.Show()
                End If
            Case "IkaDt"
                Gcode(2) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(2) = 2
                If Gcode(2) <> "" Then
                    IkaDt.MdiParent = Main
                    IkaDt.Show()
                End If
            Case "EpiDt"
                Gcode(3) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(3) = 2
                If Gcode(3) <> "" Then
                    EpiDt.MdiParent = Main
                    EpiDt.Show()
                End If
            Case "OraDt"
                Gcode(4) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(4) = 2
                If Gcode(4) <> "" Then
                    OraDt.MdiParent = Main
                    OraDt.Show()
                End If
            Case "YpoDt"
                ' Trimming twice gives the same result as trimming once.
                Gcode(5) = Trim(Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47)))
                Ergasia(5) = 2
                If Gcode(5) <> vbNullString Then
                    YpoDt.MdiParent = Main
                    YpoDt.Show()
                End If

            Case "TamDt"
                Gcode(9) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(9) = 2
                If Gcode(9) <> vbNullString Then
                    TamDt.MdiParent = Main
                    TamDt.Show()
                End If

            Case "TamIstDt"
                Gcode(10) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(10) = 2
                If Gcode(10) <> vbNullString Then
                    TamIstDt.MdiParent = Main
                    TamIstDt.Show()
                End If

            Case "ErgDt"
                Gcode(11) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(11) = 2
                If Gcode(11) <> vbNullString Then
                    ErgDt.MdiParent = Main
                    ErgDt.Show()
                End If

            Case "ParamDt"
                Gcode(12) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(12) = 2
                If Gcode(12) <> vbNullString Then
                    ParamDt.MdiParent = Main
                    ParamDt.Show()
                End If

            Case "ErgApodDt"
                Gcode(13) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(13) = 2
                If Gcode(13) <> vbNullString Then
                    ErgApodDt.MdiParent = Main
                    ErgApodDt.Show()
                End If

            Case "ErgDatesDt"
                Gcode(14) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(14) = 2
                If Gcode(14) <> vbNullString Then
                    ErgDatesDt.MdiParent = Main
                    ErgDatesDt.Show()
                End If

            Case "ErgDanDt"
                Gcode(15) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(15) = 2
                If Gcode(15) <> vbNullString Then
                    ErgDanDt.MdiParent = Main
                    ErgDanDt.Show()
                End If

            Case "KinDt"
                Gcode(16) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(16) = 2
                If Gcode(16) <> vbNullString Then
                    KinDt.MdiParent = Main
                    KinDt.Show()
                End If

            Case "JobDt"
                Gcode(17) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(17) = 2
                If Gcode(17) <> vbNullString Then
                    JobDt.MdiParent = Main
                    JobDt.Show()
                End If

            Case "ProDt"
                Gcode(18) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(18) = 2
                If Gcode(18) <> vbNullString Then
                    ProDt.MdiParent = Main
                    ProDt.Show()
                End If

            Case "OikDt"
                Gcode(19) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(19) = 2
                If Gcode(19) <> vbNullString Then
                    OikDt.MdiParent = Main
                    OikDt.Show()
                End If

            Case "RepYpDt"
                Gcode(20) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(20) = 2
                If Gcode(20) <> vbNullString Then
                    RepYpDt.MdiParent = Main
                    RepYpDt.Show()
                End If

            Case "RepFiltDt"
                Gcode(21) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(21) = 2
                If Gcode(21) <> vbNullString Then
                    RepFiltDt.MdiParent = Main
                    RepFiltDt.Show()
                End If

            Case "RepParsDt"
                Gcode(22) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(22) = 2
                If Gcode(22) <> vbNullString Then
                    RepParsDt.MdiParent = Main
                    RepParsDt.Show()
                End If

            Case "RepDt"
                Gcode(23) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(23) = 2
                If Gcode(23) <> vbNullString Then
                    RepDt.MdiParent = Main
                    RepDt.Show()
                End If

            Case "TmimaDt"
                Gcode(24) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(24) = 2
                If Gcode(24) <> vbNullString Then
                    TmimaDt.MdiParent = Main
                    TmimaDt.Show()
                End If

            Case "ErgPlhrDt"
                Gcode(27) = Trim(Mid(PrtKeys(PlstNo(PictPageNo - 1, MarkLin)), FrmSel * 47 + 1, 47))
                Ergasia(27) = 2
                If Gcode(27) <> vbNullString Then
                    ErgPlhrDt.MdiParent = Main
                    ErgPlhrDt.Show()
                End If
        End Select

        ' PopSelected is restored so the popup's choice does not leak to other users of that
        ' variable.
        PopSelected = s

    End Sub

	
	''' <summary>
	''' Selecting everything on entry makes typing replace the old value. Passing MaxLength as the
	''' length covers the whole text, because the selection is clamped to the text length.
	''' </summary>
	Private Sub ApoSel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoSel.Enter
		ApoSel.SelectionStart = 0
		ApoSel.SelectionLength = ApoSel.MaxLength
	End Sub
	
	Private Sub ApoSel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoSel.Leave
        ' A start page of 0 is raised to 1 before the text is normalised.
        If ApoSel.Text = "0" Then ApoSel.Text = "1"
        FixNumTxt(ApoSel, 0, False)
	End Sub
	
	Private Sub ApoSel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoSel.MouseDown
		ApoSel.SelectionStart = 0
		ApoSel.SelectionLength = ApoSel.MaxLength
	End Sub
	
	Private Sub EosSel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosSel.Enter
		EosSel.SelectionStart = 0
		EosSel.SelectionLength = EosSel.MaxLength
	End Sub
	
	Private Sub EosSel_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosSel.MouseDown
		EosSel.SelectionStart = 0
		EosSel.SelectionLength = EosSel.MaxLength
	End Sub
	
	''' <summary>
	''' The end-page box closes the range entry.
	''' </summary>
	Private Sub EosSel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosSel.Leave
        FixNumTxt(EosSel, 0, False)

		' A visible ApoSel means range entry is in progress. The boxes and label are hidden before
		' PrtPages runs.
		If ApoSel.Visible Then
			ApoSel.Visible = False
			TxtLbl.Visible = False
			EosSel.Visible = False
			PrtPages()
		End If
	End Sub
	
	Private Sub Vert_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Vert.ValueChanged
		' The picture is moved opposite to the scroll value, so scrolling down slides it upward
		' inside its container.
		Pict.Top = Vert.Value * -1
	End Sub
	
	Private Sub Oriz_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Oriz.ValueChanged
		Pict.Left = Oriz.Value * -1
	End Sub
	
	Private Sub Oriz_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Oriz.Scroll
		
		Dim eventType As System.Windows.Forms.ScrollEventType
		eventType = eventArgs.Type
		
		' At the end of a drag the position is applied once more from the final value.
		If eventType = System.Windows.Forms.ScrollEventType.EndScroll Then
			Oriz_ValueChanged(Oriz, eventArgs)
		End If
	End Sub


	Private Sub Vert_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles Vert.Scroll
		
		Dim eventType As System.Windows.Forms.ScrollEventType
		eventType = eventArgs.Type
		
		If eventType = System.Windows.Forms.ScrollEventType.EndScroll Then
			Vert_ValueChanged(Vert, eventArgs)
		End If
	End Sub
	
	Private Sub Pict_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pict.MouseWheel
		'Gets the scroll value
		Dim intScrollAmt As Integer
		' Example: one notch down gives Delta -120. With 3 scroll lines and a font size of 10,
		' that is -3 times 10, or -30, and the value grows by 30.
		intScrollAmt = (CInt(e.Delta * SystemInformation.MouseWheelScrollLines / 120) * Pict.Font.Size)
		' Negative amounts scroll down. The step is skipped entirely if it would reach Maximum,
		' rather than clamped.
		If intScrollAmt < 0 Then
			'Checks to be sure we are not going out of bounds
			If (Vert.Value + (intScrollAmt * - 1)) < Vert.Maximum Then
				'Straight forward adding the scroll amount to the current value
				Vert.Value = Vert.Value + (intScrollAmt * - 1)
			End If
		Else
			' Scrolling up only happens when not already at the top, and overshoot is clamped to 0
			' instead of skipped.
			If Vert.Value > 0 Then
				If (Vert.Value + (intScrollAmt * - 1)) > 0 Then
					'Straight forward adding the scroll amount to the current value
					Vert.Value = Vert.Value + (intScrollAmt * - 1)
				Else
					Vert.Value = 0
				End If
			End If
		End If
	End Sub


    Private Sub Pict_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Pict.PreviewKeyDown
        ' Marking the arrow keys as input keys sends them to the
        ' picture's key events instead of letting them move focus.
        e.IsInputKey = (e.KeyValue = System.Windows.Forms.Keys.Down Or e.KeyValue = System.Windows.Forms.Keys.Up Or e.KeyValue = System.Windows.Forms.Keys.Right Or e.KeyValue = System.Windows.Forms.Keys.Left)
    End Sub

End Class
