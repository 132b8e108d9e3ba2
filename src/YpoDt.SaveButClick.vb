' Saves the branch record shown on this form into table Ypo through MisCon, and chooses insert,
' update or delete from Ergasia(5). The form closes after the save unless one particular database
' error was caught. The Leave handlers tidy input as focus moves: a Yika code is looked up in Ika
' to fill YikaPer, Ylog is zero-padded, and the YesNo lists switch KeysEnable off and back on.
' Every text value placed in the SQL strings goes through SqlStr first. LoadHelp sets the help
' names and opens either an editing or a viewing help form under Main.
Partial Public Class YpoDt
    Inherits System.Windows.Forms.Form

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        Dim LocDt As String
        Dim s As String
        Dim CallBack As Boolean

        ' If the handler is reached while the button is disabled, it returns without saving.
        If SaveBut.Enabled = False Then Exit Sub

        LocDt = ""
        ' Modes other than 3 need Ycode, Ccode, a YesNo(0) choice and Ypar before saving. Mode 3
        ' deletes by Ycode and Ccode only, so it skips this check.
        If Ergasia(5) <> 3 Then
            If (Trim(Ycode.Text) = "") Or (Trim(Ccode.Text) = "") Or (YesNo(0).SelectedIndex = -1) Or (Trim(Ypar.Text) = "") Then
                ErrMess(11)
                Exit Sub
            End If
        End If

        CallBack = False
        ' Packs Ykad0 and Ykad1 into two space-padded 4-character fields. For example, "12" and
        ' "345" become "12  345 ".
        s = Ykad0.Text & New String(" ", 4 - Len(Ykad0.Text)) & Ykad1.Text & New String(" ", 4 - Len(Ykad1.Text))

        ' From here on, any runtime error jumps to L0. That includes a Thour or Ihour text that
        ' CDbl cannot convert.
        On Error GoTo L0

        Select Case Ergasia(5)
            ' Modes 1 and 4 both insert. An empty optional text is stored as a single space. Hours
            ' are stored in tenths, so 7.5 becomes 75. Dates typed as dd?mm?yyyy lose the
            ' characters at positions 3 and 6 and are stored as ddmmyyyy.
            Case 1, 4
                MisCon.Execute("Insert Into Ypo (Ccode,Ycode,Yaddr,Ycity,Ytk,Ythl,Yika,Ymain,Ypar,Ylog,Tepon,Todos,Tthlef,Tafm,Tmemo,Iepon,Iodos,Ithlef,Iafm,Imemo,YkadEfor,Yenerg,Tkepek,Ikepek,OaedCode,SepeCode,PerCode,KalCode,DimCode,KoinCode,Thour,Ihour,YprotPin,YdatPin,Ykad,Tlhxh,Ilhxh,YweekAp) Values ('" & SqlStr(Ccode.Text) & "','" & SqlStr(Ycode.Text) & "','" & SqlStr(IIf(Yaddr.Text <> "", Yaddr.Text, " ")) & "','" & SqlStr(IIf(Ycity.Text <> "", Ycity.Text, " ")) & "','" & SqlStr(IIf(Ytk.Text <> "", Ytk.Text, " ")) & "','" & SqlStr(IIf(Ythl.Text <> "", Ythl.Text, " ")) & "','" & SqlStr(IIf(Yika.Text <> "", Yika.Text, " ")) & "'," & CStr(YesNo(0).SelectedIndex) & ",'" & SqlStr(Ypar.Text) & "','" & SqlStr(IIf(Ylog.Text <> "", Ylog.Text, " ")) & "','" & SqlStr(IIf(TeponOno.Text <> "", TeponOno.Text, " ")) & "','" & SqlStr(IIf(Taddress.Text <> "", Taddress.Text, " ")) & "','" & SqlStr(IIf(Tthlef.Text <> "", Tthlef.Text, " ")) & "','" & SqlStr(IIf(Tafm.Text <> "", Tafm.Text, " ")) & "','" & SqlStr(IIf(Tmemo.Text <> "", Tmemo.Text, " ")) & "','" & SqlStr(IIf(IeponOno.Text <> "", IeponOno.Text, " ")) & "','" & SqlStr(IIf(Iaddress.Text <> "", Iaddress.Text, " ")) & "','" & SqlStr(IIf(Ithlef.Text <> "", Ithlef.Text, " ")) & "','" & SqlStr(IIf(Iafm.Text <> "", Iafm.Text, " ")) & "','" & SqlStr(IIf(Imemo.Text <> "", Imemo.Text, " ")) & "','" & SqlStr(Trim(YkadEfor.Text)) & "'," & CStr(YesNo(1).SelectedIndex) & ",'" & SqlStr(Trim(Tkepek.Text)) & "','" & SqlStr(Trim(Ikepek.Text)) & "','" & SqlStr(OaedCode.Text) & "','" & SqlStr(SepeCode.Text) & "','" & SqlStr(PerCode.Text) & "','" & SqlStr(KalCode.Text) & "','" & SqlStr(DimCode.Text) & "','" & SqlStr(KoinCode.Text) & "'," & CStr(CLng(CDbl(Thour.Text) * 10)) & "," & CStr(CLng(CDbl(Ihour.Text) * 10)) & ",'" & SqlStr(Trim(YprotPin.Text)) & "','" & SqlStr(Mid(YdatPin.Text, 1, 2) & Mid(YdatPin.Text, 4, 2) & Mid(YdatPin.Text, 7, 4)) & "','" & SqlStr(s) & "','" & SqlStr(Mid(Tlhxh.Text, 1, 2) & Mid(Tlhxh.Text, 4, 2) & Mid(Tlhxh.Text, 7, 4)) & "','" & SqlStr(Mid(Ilhxh.Text, 1, 2) & Mid(Ilhxh.Text, 4, 2) & Mid(Ilhxh.Text, 7, 4)) & "'," & CStr(YweekAp.SelectedIndex) & ")")
            Case 2
                ' Updates the row found by Ycode and Ccode. These two key columns are matched but
                ' never changed.
                MisCon.Execute("Update Ypo Set Yaddr='" & SqlStr(IIf(Yaddr.Text <> "", Yaddr.Text, " ")) & "',Ycity='" & SqlStr(IIf(Ycity.Text <> "", Ycity.Text, " ")) & "',Ytk='" & SqlStr(IIf(Ytk.Text <> "", Ytk.Text, " ")) & "',Ythl='" & SqlStr(IIf(Ythl.Text <> "", Ythl.Text, " ")) & "',Ymain='" & CStr(YesNo(0).SelectedIndex) & "',Ypar='" & SqlStr(Ypar.Text) & "',Yika='" & SqlStr(IIf(Yika.Text <> "", Yika.Text, " ")) & "',Ylog='" & SqlStr(IIf(Ylog.Text <> "", Ylog.Text, " ")) & "',Tepon='" & SqlStr(IIf(TeponOno.Text <> "", TeponOno.Text, " ")) & "',Todos='" & SqlStr(IIf(Taddress.Text <> "", Taddress.Text, " ")) & "',Tthlef='" & SqlStr(IIf(Tthlef.Text <> "", Tthlef.Text, " ")) & "',Tafm='" & SqlStr(IIf(Tafm.Text <> "", Tafm.Text, " ")) & "',Tmemo='" & SqlStr(IIf(Tmemo.Text <> "", Tmemo.Text, " ")) & "',Iepon='" & SqlStr(IIf(IeponOno.Text <> "", IeponOno.Text, " ")) & "',Iodos='" & SqlStr(IIf(Iaddress.Text <> "", Iaddress.Text, " ")) & "',Ithlef='" & SqlStr(IIf(Ithlef.Text <> "", Ithlef.Text, " ")) & "',Iafm='" & SqlStr(IIf(Iafm.Text <> "", Iafm.Text, " ")) & "',Imemo='" & SqlStr(IIf(Imemo.Text <> "", Imemo.Text, " ")) & "',OaedCode='" & SqlStr(OaedCode.Text) & "',SepeCode='" & SqlStr(SepeCode.Text) & "',PerCode='" & SqlStr(PerCode.Text) & "',KalCode='" & SqlStr(KalCode.Text) & "',DimCode='" & SqlStr(DimCode.Text) & "',KoinCode='" & SqlStr(KoinCode.Text) & "',YprotPin='" & SqlStr(YprotPin.Text) & "',YdatPin='" & SqlStr(Mid(YdatPin.Text, 1, 2) & Mid(YdatPin.Text, 4, 2) & Mid(YdatPin.Text, 7, 4)) & "',YkadEfor='" & SqlStr(Trim(YkadEfor.Text)) & "',Ykad='" & SqlStr(s) & "',Yenerg=" & CStr(YesNo(1).SelectedIndex) & ",Tkepek='" & SqlStr(Trim(Tkepek.Text)) & "',Ikepek='" & SqlStr(Trim(Ikepek.Text)) & "',Thour=" & CStr(CLng(CDbl(Thour.Text) * 10)) & ",Ihour=" & CStr(CLng(CDbl(Ihour.Text) * 10)) & ",Tlhxh='" & SqlStr(Mid(Tlhxh.Text, 1, 2) & Mid(Tlhxh.Text, 4, 2) & Mid(Tlhxh.Text, 7, 4)) & "',Ilhxh='" & SqlStr(Mid(Ilhxh.Text, 1, 2) & Mid(Ilhxh.Text, 4, 2) & Mid(Ilhxh.Text, 7, 4)) & "',YweekAp=" & CStr(YweekAp.SelectedIndex) & " Where Ycode='" & SqlStr(Ycode.Text) & "' And Ccode='" & SqlStr(Ccode.Text) & "'")
            Case 3
                MisCon.Execute("Delete From Ypo Where Ycode='" & SqlStr(Ycode.Text) & "' And Ccode='" & SqlStr(Ccode.Text) & "'")
        End Select

        On Error GoTo 0

        ' CallBack is True only when L0 handled error -2147217900, and then the form stays open.
        ' After any other error the message is shown and the form still closes.
        If CallBack = False Then Me.Close()
        Exit Sub

L0:
        ' This one error code gets ErrMess(7) and keeps the form open. Every other error shows its
        ' number and text in a critical message box.
        If Err.Number = -2147217900 Then
            ErrMess(7)
            CallBack = True
        Else
            MsgBox(CStr(Err.Number) & " " & ErrorToString(), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
        End If
        ' Execution continues at the statement after the one that failed. For a failed Execute,
        ' that path goes past End Select to the close check.
        Resume Next
    End Sub

    ''' <summary>
    ''' Clears YikaPer without querying when the code is blank. A code not found in Ika is wiped
    ''' together with YikaPer, so an unknown code is never left showing. The keyset cursor makes
    ''' RecordCount report the real number of matching rows.
    ''' </summary>
    Private Sub LoadIka()
        Dim Rs As New ADODB.Recordset

        If Trim(Yika.Text) = "" Then YikaPer.Text = "" : Exit Sub

        Rs.Open("Select Iper From Ika Where Icode='" & SqlStr(Yika.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        If Rs.RecordCount > 0 Then
            YikaPer.Text = Rs.Fields(0).Value
        Else
            Yika.Text = ""
            YikaPer.Text = ""
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    Private Sub YesNo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.DropDown
        ' Keyboard shortcuts are off while the list is dropped down. YesNo_Leave turns them back
        ' on.
        KeysEnable = False
    End Sub

    Private Sub YesNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YesNo.Leave
        Dim Index As Short = YesNo.GetIndex(eventSender)
        KeysEnable = True
        ' Only the second list is checked here. Choosing its first item (index 0) shows
        ' ErrMess(93), but the choice is still kept.
        If Index = 1 Then
            If YesNo(1).SelectedIndex = 0 Then
                ErrMess(93)
            End If
        End If
    End Sub

    Private Sub Yika_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yika.Leave
        LoadIka()
    End Sub
    Private Sub Ylog_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ylog.Leave
        ' Adds leading zeros up to two characters, so "7" becomes "07" and an empty box becomes
        ' "00".
        Ylog.Text = New String("0", 2 - Len(Ylog.Text)) & Ylog.Text
    End Sub

    Private Sub LoadHelp()
        HlpFlName = "YpoDt"
        HlpScrName = "Διαχείριση Υποκαταστημάτων"
        ' MasterCode decides whether the help text opens for editing (HelpEdit) or for viewing
        ' only (HelpShow).
        If MasterCode = True Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
        Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value stays inside its SQL string literal. For example,
    ''' "a'b" becomes "a''b".
    ''' </summary>
    Private Function SqlStr(ByVal Value As Object) As String
        Return Replace(CStr(Value), "'", "''")
    End Function
End Class
