' Shows a context menu at the mouse position with one entry per "|"-terminated segment of PopStr,
' then closes. PopSelected carries the result out: the chosen entry's number, or 0 on Escape. Load
' labels the items before Activated displays the menu.
Imports Microsoft.VisualBasic.Compatibility
Public Class LbPopUp
    Private I As Byte
    Dim Pos As Byte
    Dim Cnt As Short

    Public Sub LbPopUp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Str As String
        Str = PopStr
        PopSelected = 0

        Me.Focus()
        MenuEditor()
        For I = 0 To ContMnu.Items.Count - 1
            ContMnu.Items.Item(I).Visible = False
        Next
        ' Starting at -1 makes the first segment fill item 0. For "Open|Save|", items 0 and 1
        ' become "Open" and "Save".
        Cnt = -1
        Do
            Pos = InStr(1, Str, "|")
            If Pos Then
                Cnt = Cnt + 1
                ' Segments beyond the last menu item are dropped.
                If Cnt > ContMnu.Items.Count - 1 Then Exit Sub
                ContMnu.Items(Cnt).Text = Microsoft.VisualBasic.Left(Str, Pos - 1)
                ContMnu.Items(Cnt).Visible = True
                Str = Microsoft.VisualBasic.Right(Str, Len(Str) - Pos)
            End If
        Loop Until Str = ""
    End Sub

    Public Sub Mnu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu.Click
        ' Characters 4 and 5 of the sender's name give the number, so "Mnu12" yields 12.
        Dim Index As Short = CShort(Mid(eventSender.name, 4, 2))
        PopSelected = Index
        Call Dispose()
    End Sub

    Private Sub LbPopUp_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Me.Top = MousePosition.Y
        Me.Left = MousePosition.X

        ContMnu.Show(Me, 0, 0)
        ContMnu.Items(0).Select()
    End Sub

    Private Sub ContMnu_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles ContMnu.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            PopSelected = 0
            Call Dispose()
        End If
    End Sub


    Public Sub MenuEditor()
        For Each Item As ToolStripMenuItem In ContMnu.Items
            AddHandler Item.Click, AddressOf Mnu_Click
        Next
    End Sub
End Class
