' Draws one of three result views chosen by Pages, then scrolls VScroll back to the top; an empty
' RstRslt1 skips everything.
Imports Microsoft.Office.Interop
Imports System.Net.Mail


Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "globals"
#End Region

    Private Sub ShowOikApox()
        If RstRslt1.RecordCount <= 0 Then Exit Sub
        ' Any other Pages value draws nothing and leaves VScroll unchanged.
        If Pages = 0 Then
            ShowApox1()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 1 Then
            ShowApox2()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 2 Then
            ShowApox3()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
    End Sub

End Class
