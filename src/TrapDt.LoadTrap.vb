Partial Public Class TrapDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the bank file layout held in AdoRslt (Trap.* followed by Trap1's five lines). Trap
    ''' holds lines 1 and 2 of each of the five record types (fields 4 to 13) and Trap1 line 3 (the
    ''' last five fields). Each line packs five 48-character fields, the way SaveBut_Click writes
    ''' them: code (2), start (4), length (2) and fixed text (40).
    ''' </summary>
    Private Sub LoadTrap()
        Dim Lin As String
        Dim K As Short

        Tfile.Text = Trim(AdoRslt.Fields(1).Value)
        TaaNo.Text = CStr(AdoRslt.Fields(2).Value)
        Tkryp.Text = Trim(AdoRslt.Fields(17).Value & "")
        ' The combo mapping is the one SaveBut_Click stores: Tdec, Ttab, Twin and Tadd.
        Tleit(3).SelectedIndex = AdoRslt.Fields(3).Value
        Tleit(2).SelectedIndex = AdoRslt.Fields(14).Value
        Tleit(1).SelectedIndex = AdoRslt.Fields(15).Value
        Tleit(0).SelectedIndex = AdoRslt.Fields(16).Value

        For I = 0 To 14
            ' Rows 0-4 are on line 1, rows 5-9 on line 2 and rows 10-14 on line 3 of their type.
            K = (I Mod 5) * 48
            For J As Short = 0 To 4
                If I <= 4 Then
                    Lin = AdoRslt.Fields(J * 2 + 4).Value & ""
                ElseIf I <= 9 Then
                    Lin = AdoRslt.Fields(J * 2 + 5).Value & ""
                Else
                    Lin = AdoRslt.Fields(AdoRslt.Fields.Count - 5 + J).Value & ""
                End If
                Select Case J
                    Case 0
                        Tcod1(I).Text = CStr(Val(Mid(Lin, K + 1, 2))) : Tst1(I).Text = CStr(Val(Mid(Lin, K + 3, 4))) : Tlen1(I).Text = CStr(Val(Mid(Lin, K + 7, 2)))
                        Tkeim1(I).Text = RTrim(Mid(Lin, K + 9, 40)) : Tper1(I).Text = GetVarLekt(CShort(Val(Tcod1(I).Text)))
                    Case 1
                        Tcod2(I).Text = CStr(Val(Mid(Lin, K + 1, 2))) : Tst2(I).Text = CStr(Val(Mid(Lin, K + 3, 4))) : Tlen2(I).Text = CStr(Val(Mid(Lin, K + 7, 2)))
                        Tkeim2(I).Text = RTrim(Mid(Lin, K + 9, 40)) : Tper2(I).Text = GetVarLekt(CShort(Val(Tcod2(I).Text)))
                    Case 2
                        Tcod3(I).Text = CStr(Val(Mid(Lin, K + 1, 2))) : Tst3(I).Text = CStr(Val(Mid(Lin, K + 3, 4))) : Tlen3(I).Text = CStr(Val(Mid(Lin, K + 7, 2)))
                        Tkeim3(I).Text = RTrim(Mid(Lin, K + 9, 40)) : Tper3(I).Text = GetVarLekt(CShort(Val(Tcod3(I).Text)))
                    Case 3
                        Tcod4(I).Text = CStr(Val(Mid(Lin, K + 1, 2))) : Tst4(I).Text = CStr(Val(Mid(Lin, K + 3, 4))) : Tlen4(I).Text = CStr(Val(Mid(Lin, K + 7, 2)))
                        Tkeim4(I).Text = RTrim(Mid(Lin, K + 9, 40)) : Tper4(I).Text = GetVarLekt(CShort(Val(Tcod4(I).Text)))
                    Case 4
                        Tcod5(I).Text = CStr(Val(Mid(Lin, K + 1, 2))) : Tst5(I).Text = CStr(Val(Mid(Lin, K + 3, 4))) : Tlen5(I).Text = CStr(Val(Mid(Lin, K + 7, 2)))
                        Tkeim5(I).Text = RTrim(Mid(Lin, K + 9, 40)) : Tper5(I).Text = GetVarLekt(CShort(Val(Tcod5(I).Text)))
                End Select
            Next J
        Next I
    End Sub
End Class
