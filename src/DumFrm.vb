' A zero-size form that, on first activation, shows a save dialog titled with the company and
' project codes and opened in the remembered folder. It then disposes itself, leaving the chosen
' path in FlExtName (empty on cancel or error) and its folder in GlbPath.
Partial Public Class DumFrm
	Inherits System.Windows.Forms.Form
	
	
	Dim FrstTm As Boolean
	
	Private Sub DumFrm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		Dim ii As Integer
		
		' Activated can fire more than once, so FrstTm, set in Load, lets the dialog run only
		' once.
		If Not FrstTm Then Exit Sub
		
		On Error GoTo L1
		
		FrstTm = False
		
		ComDlgSave.Title = "Ονομα αρχείου εξόδου"
		If Trim(FlCcode) <> "" Then
			ComDlgSave.Title = ComDlgSave.Title & " (Εταιρεία:" & Trim(FlCcode) & ")"
		End If
		If Trim(FlPcode) <> "" Then
			ComDlgSave.Title = ComDlgSave.Title & " (Εργο:" & FlPcode & ")"
		End If
		
		ComDlgSave.FileName = FlExtName
		If GlbPath <> "" Then
			' Replaces everything up to the last backslash with GlbPath, e.g. "C:\a\out.txt" with
			' "D:\x\" gives "D:\x\out.txt".
			For ii = Len(ComDlgSave.FileName) To 1 Step -1
				If Mid(ComDlgSave.FileName, ii, 1) = "\" Then
					ComDlgSave.FileName = GlbPath & Strings.Right(ComDlgSave.FileName, Len(ComDlgSave.FileName) - ii)
					Exit For
				End If
			Next 
		End If
		If ComDlgSave.ShowDialog (Me) = System.Windows.Forms.DialogResult.OK Then 
			For ii = Len(ComDlgSave.FileName) To 1 Step -1
				If Mid(ComDlgSave.FileName, ii, 1) = "\" Then
					' Keeps the trailing backslash, which the prefixing above relies on.
					GlbPath = Strings.Left(ComDlgSave.FileName, ii)
					Exit For
				End If
			Next 
		Else 
			MsgBox("Η ενέργεια ακυρώθηκε.",  Microsoft.VisualBasic.MsgBoxStyle.Critical)
			GoTo L1
		End If
		
		FlExtName = ComDlgSave.FileName
		
		GoTo L2
L1: 
		
		FlExtName = ""
L2: 
		
		On Error GoTo 0
		
		Me.Dispose()
	End Sub
	
	Private Sub DumFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The zero size leaves only the dialog visible.
		Me.Height = 0
		Me.Width = 0
		FrstTm = True
	End Sub
End Class
