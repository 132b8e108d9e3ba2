Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the name of the bank in Trap. Bank codes are stored in Codes under "09" plus the
    ''' code, and the name is cut out at the Codes(9) field positions; an unknown code clears the
    ''' box.
    ''' </summary>
    Private Sub LoadTrap()
        Dim Rst As New ADODB.Recordset
        If Trim(Trap.Text) = "" Then
            TrapLekt.Text = ""
            Exit Sub
        End If
        Rst.Open("Select Cline From Codes Where Ccode='09" & Replace(Trap.Text, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then
            TrapLekt.Text = Mid(Rst.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
        Else
            Trap.Text = ""
            TrapLekt.Text = ""
        End If
        Rst.Close()
        Rst = Nothing
    End Sub

    ''' <summary>
    ''' Opens the pick list with the company's employees who have pay records in the chosen year
    ''' and month. Lbscroll leaves one "0"/"1" flag per row in ScrStr, and WrtFile reads the flags
    ''' against the same query in the same Eepon,Ecode order.
    ''' </summary>
    Private Sub EpilBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpilBut.Click
        Dim X As Short
        Dim Y As Short
        Dim Rst As New ADODB.Recordset
        Dim Cmd As New ADODB.Command
        Dim KodPer As String = ""

        If Trim(Ccode.Text) <> "" Then
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select Eepon,Eonoma From Ergaz Where Ccode=? And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=? And Kmonth=?) Order By Eepon,Ecode"
            Cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Ccode.Text))
            Cmd.Parameters.Append(Cmd.CreateParameter("Ketos", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(Val(Etos.Text))))
            Cmd.Parameters.Append(Cmd.CreateParameter("Kmonth", ADODB.DataTypeEnum.adInteger, ADODB.ParameterDirectionEnum.adParamInput, , CInt(Val(Trim(Mon.Text)))))
            Rst.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rst.RecordCount > 0 Then
                Rst.MoveFirst()
                Do
                    KodPer &= Trim(Rst.Fields(0).Value) & " " & Trim(Rst.Fields(1).Value) & "|"
                    Rst.MoveNext()
                Loop Until Rst.EOF
            End If
            Rst.Close()
        End If
        If KodPer <> "" Then
            Lbscroll.MdiParent = Main
            Lbscroll.Show()
            X = (MainClWid - Lbscroll.Width) / 2
            Y = (MainClHei - Lbscroll.Height) / 2
            Lbscroll.InitScroll(X, Y, "Επιλογή Εργαζομένων", KodPer, True)
        End If
        ' F4 keeps Activated from treating the return as an F3 search.
        KeyPr = Keys.F4
        Rst = Nothing
    End Sub
End Class
