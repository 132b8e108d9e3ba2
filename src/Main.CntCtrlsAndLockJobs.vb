' Enables or disables menu items and form controls by a three-digit job code. CntCtrls takes the
' code from the last three characters of each menu item's name, and LockJobs takes it from each
' control's Index member. Menu items start from the current user's entry in Param.MnuJobs. Code
' 505 then follows Appl.AccSql, and the 470, 600, 700 and 750 groups are narrowed by the Appl
' flags Roloi, Oikodom, Kyliom and Quanetia. Codes 600 and 700 also copy their result onto toolbar
' entries 6 and 7: MainTools for menus, MainToolsArray(1000) for controls.
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Main Module Variable Declarations"

    ''' <summary>
    ''' Walks up to three menu levels below MnuItem and never reaches items nested deeper. Each
    ''' item's state is recomputed from scratch, and a parent's result does not feed into its
    ''' children's.
    ''' </summary>
    Private Sub CntCtrls(ByVal MnuItem As System.Windows.Forms.ToolStripMenuItem)
        Dim N As Byte, J As Byte, K As Byte
        Dim Smnue As ToolStripMenuItem
        Dim Smnue1 As ToolStripMenuItem
        Dim Smnue2 As ToolStripMenuItem
        For N = 0 To MnuItem.DropDownItems.Count - 1
            Smnue = MnuItem.DropDownItems.Item(N)
            ' For example, an item named "mnuEdit601" yields code "601". It starts enabled only
            ' when Param.MnuJobs(Suser, "601") equals 1, and the Select below can then only narrow
            ' that, except for code 505.
            Smnue.Enabled = Param.MnuJobs(Suser, Microsoft.VisualBasic.Right$(Smnue.Name, 3)) = 1

            Select Case Microsoft.VisualBasic.Right$(Smnue.Name, 3)
                Case 505
                    ' Code 505 replaces the permission result instead of combining with it, so the
                    ' item follows Appl.AccSql alone even when the user's entry is not 1.
                    Smnue.Enabled = Appl.AccSql
                ' Codes 605, 606 and 610 are not listed here, so items with those codes keep only
                ' the permission result.
                Case 600, 601, 602, 603, 604, 607, 608, 609, 611, 612, 613, 614, 615, 616, 617, 618
                    Smnue.Enabled = Smnue.Enabled And Appl.Oikodom
                    If Microsoft.VisualBasic.Right$(Smnue.Name, 3) = 600 Then
                        ' Toolbar item 6 mirrors menu item 600 and item 7 mirrors 700. This
                        ' depends on the order of items in MainTools.
                        Me.MainTools.Items(6).Enabled = Smnue.Enabled
                    End If
                Case 700, 701, 702, 703, 704, 705
                    Smnue.Enabled = Smnue.Enabled And Appl.Kyliom
                    If Microsoft.VisualBasic.Right$(Smnue.Name, 3) = 700 Then
                        Me.MainTools.Items(7).Enabled = Smnue.Enabled
                    End If
                Case 750, 751, 752, 753
                    Smnue.Enabled = Smnue.Enabled And Appl.Quanetia
                Case 470, 471, 472
                    Smnue.Enabled = Smnue.Enabled And Appl.Roloi
            End Select


            ' A nonzero count is treated as True. With no sub-items the nested walk is skipped.
            If Smnue.DropDownItems.Count Then
                For J = 0 To Smnue.DropDownItems.Count - 1
                    Smnue1 = Smnue.DropDownItems.Item(J)
                    ' Second level, with the same permission lookup and group rules as the top
                    ' level.
                    Smnue1.Enabled = Param.MnuJobs(Suser, Microsoft.VisualBasic.Right$(Smnue1.Name, 3)) = 1
                    Select Case Microsoft.VisualBasic.Right$(Smnue1.Name, 3)
                        Case 505
                            Smnue1.Enabled = Appl.AccSql
                        Case 600, 601, 602, 603, 604, 607, 608, 609, 611, 612, 613, 614, 615, 616, 617, 618
                            Smnue1.Enabled = Smnue1.Enabled And Appl.Oikodom
                            If Microsoft.VisualBasic.Right$(Smnue1.Name, 3) = 600 Then
                                ' Every level writes the same toolbar entry, so entry 6 ends with
                                ' the state of the last code-600 item the walk visits; entry 7
                                ' behaves the same way for code 700.
                                Me.MainTools.Items(6).Enabled = Smnue1.Enabled
                            End If
                        Case 700, 701, 702, 703, 704, 705
                            Smnue1.Enabled = Smnue1.Enabled And Appl.Kyliom
                            If Microsoft.VisualBasic.Right$(Smnue1.Name, 3) = 700 Then
                                Me.MainTools.Items(7).Enabled = Smnue1.Enabled
                            End If
                        Case 750, 751, 752, 753
                            Smnue1.Enabled = Smnue1.Enabled And Appl.Quanetia
                        Case 470, 471, 472
                            Smnue1.Enabled = Smnue1.Enabled And Appl.Roloi
                    End Select

                    ' Third and last level handled.
                    If Smnue1.DropDownItems.Count Then
                        For K = 0 To Smnue1.DropDownItems.Count - 1
                            Smnue2 = Smnue1.DropDownItems.Item(K)
                            Smnue2.Enabled = Param.MnuJobs(Suser, Microsoft.VisualBasic.Right$(Smnue2.Name, 3)) = 1
                            Select Case Microsoft.VisualBasic.Right$(Smnue2.Name, 3)
                                Case 505
                                    Smnue2.Enabled = Appl.AccSql
                                Case 600, 601, 602, 603, 604, 607, 608, 609, 611, 612, 613, 614, 615, 616, 617, 618
                                    Smnue2.Enabled = Smnue2.Enabled And Appl.Oikodom
                                    If Microsoft.VisualBasic.Right$(Smnue2.Name, 3) = 600 Then
                                        Me.MainTools.Items(6).Enabled = Smnue2.Enabled
                                    End If
                                Case 700, 701, 702, 703, 704, 705
                                    Smnue2.Enabled = Smnue2.Enabled And Appl.Kyliom
                                    If Microsoft.VisualBasic.Right$(Smnue2.Name, 3) = 700 Then
                                        Me.MainTools.Items(7).Enabled = Smnue2.Enabled
                                    End If
                                Case 750, 751, 752, 753
                                    Smnue2.Enabled = Smnue2.Enabled And Appl.Quanetia
                                Case 470, 471, 472
                                    Smnue2.Enabled = Smnue2.Enabled And Appl.Roloi
                            End Select
                        Next
                    End If
                Next
            End If
        Next
    End Sub


    ''' <summary>
    ''' No permission lookup happens here. Each control's current Enabled state is only narrowed for
    ''' the flagged groups, so a control already disabled stays disabled, while the 505 control is
    ''' set straight from Appl.AccSql.
    ''' </summary>
    Private Sub LockJobs()
        For I = 0 To Me.Controls.Count - 1
            ' Index is resolved by late binding on CObj at run time, so the member lookup happens
            ' per control while the loop runs.
            Select Case CObj(Me.Controls(I)).Index
                Case 505
                    CObj(Me.Controls(I)).Enabled = CBool(Appl.AccSql)
                ' This group runs from 600 to 616 and leaves out 605, 606 and 610, which keep
                ' their current state.
                Case 600, 601, 602, 603, 604, 607, 608, 609, 611, 612, 613, 614, 615, 616
                    CObj(Me.Controls(I)).Enabled = CObj(Me.Controls(I)).Enabled And Appl.Oikodom
                    If CObj(Me.Controls(I)).Index = 600 Then
                        ' Toolbar element 1000 of MainToolsArray receives the code-600 state, just
                        ' as MainTools entry 6 does for menus.
                        Me.MainToolsArray(1000).Items(6).Enabled = CObj(Me.Controls(I)).Enabled
                    End If
                Case 700, 701, 702, 703, 704, 705
                    CObj(Me.Controls(I)).Enabled = CObj(Me.Controls(I)).Enabled And Appl.Kyliom
                    If CObj(Me.Controls(I)).Index = 700 Then
                        Me.MainToolsArray(1000).Items(7).Enabled = CObj(Me.Controls(I)).Enabled
                    End If
                Case 750, 751, 752, 753
                    CObj(Me.Controls(I)).Enabled = CObj(Me.Controls(I)).Enabled And Appl.Quanetia
                Case 470, 471, 472
                    CObj(Me.Controls(I)).Enabled = CObj(Me.Controls(I)).Enabled And Appl.Roloi
            End Select
        Next
    End Sub

#End Region

End Class
