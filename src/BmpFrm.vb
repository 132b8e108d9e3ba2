''' <summary>
''' A borderless picture form placed at 5,5 that shows the current theme's intro image stretched
''' over its whole area. Both loading and every activation send it to the back, behind other
''' windows.
''' </summary>
Public Class BmpFrm
	Inherits System.Windows.Forms.Form
	Private Sub BmpFrm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None : Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Left = 5 : Me.Top = 5
		Me.Width = 1170 : Me.Height = 680
        ' Only the width is capped: with MainClWid 1000 it becomes 990, while the height stays
        ' 680.
        If Me.Width > MainClWid - 10 Then Me.Width = MainClWid - 10

		Img.Width = Me.Width : Img.Height = Me.Height
        ' Themes up to 16 have PNG pictures, later ones JPG: theme 3 loads Images\NornetoIntro3.png.
        Img.Image = System.Drawing.Image.FromFile(CStr(My.Application.Info.DirectoryPath & "/Images/" & "NornetoIntro" & CStr(ThemeNumber) & IIf(ThemeNumber <= 16, ".png", ".jpg")))
        Img.SizeMode = PictureBoxSizeMode.StretchImage
		Me.SendToBack()
	End Sub
	Private Sub BmpFrm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Me.SendToBack()
	End Sub
End Class
