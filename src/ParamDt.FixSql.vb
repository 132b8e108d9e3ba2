' Builds the SQL text that saves the Params row for one year from the form's fields; SaveBut_Click
' runs whatever FixSql leaves in its argument. Lbprog.Ergasia(12) chooses between insert, update
' and delete. Money and rate fields are stored as whole hundredths, and the five Exodo texts are
' packed into one fixed-width column. Update mode runs one statement itself and hands the second
' back to the caller. The Yper and Port handlers select all text on entry and reformat it through
' FixNumTxt with 0 digits on leaving.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class ParamDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sql is ByRef, and the caller reads the finished statement from it. A mode outside 1-4 leaves
    ''' Sql as the caller passed it.
    ''' </summary>
    Private Sub FixSql(ByRef Sql As String)
        Dim Exd$
        ' Each Exodo text is padded with spaces to 20 characters, so Exd is 100 characters long;
        ' "ABC" becomes "ABC" and 17 spaces. The padding count is 20 minus the length, so each
        ' text must fit in 20 characters.
        Exd = Exodo(0).Text & New String(" "c, 20 - VB.Len(Exodo(0).Text)) & Exodo(1).Text & New String(" "c, 20 - VB.Len(Exodo(1).Text)) & Exodo(2).Text & New String(" "c, 20 - VB.Len(Exodo(2).Text)) & Exodo(3).Text & New String(" "c, 20 - VB.Len(Exodo(3).Text)) & Exodo(4).Text & New String(" "c, 20 - VB.Len(Exodo(4).Text))
        ' Modes 1 (insert) and 4 (copy) both insert a new row for the year typed in Etos. Mode 2
        ' updates the row for that year, and mode 3 deletes it.
        Select Case Lbprog.Ergasia(12)
            Case 1, 4 ' Insert 1-Prv 4-Lib
                ' Each value must stay in the same position as its column in the list. Scaled
                ' fields go through CDbl, times 100, then CLng, so 12.5 is stored as 1250. The
                ' year, month and Yper fields are inserted as trimmed text without scaling.
                Sql = "Insert Into Params (Etos,Klimaka1,Klimaka2,Klimaka3,Klimaka4,Klimaka5,Klimaka6,Klimaka7,Klimaka8,Klimaka9,Klimaka10,KlimSyn1,KlimSyn2,KlimSyn3,KlimSyn4,KlimSyn5,KlimSyn6,KlimSyn7,KlimSyn8,KlimSyn9,KlimSyn10,PosFor,PosEkp,HmAxia,HmPos,EEE1,EEE2,EEE3,EEE4,EEE5,EEE6,EEE7,EEE8,EEE9,EEE10,EEE11,EEE12,RedEis,RedMisth,RedEtos,XarPos1,XarPos2,XarPos3,Tekna1,Tekna2,Tekna3,Tekna4,LockEtos,LockMon,ApalFor,ApalFor1,ApalFor2,ApalFor3,ApalPos,ApalPos1,ApalPos2,ApalPos3,EEEmon,Klashmon,Yper0,Yper1,Yper2,Yper3,Klash01,Klash02,Klash03,Klash04,Klash05,Klash06,Klash07,Klash08,Klash09,Klash10,Klash11,Klash12,Klash13,Klash14,Klash15,Klash16,Klash17,Klash18,Klash19,Klash20,Klash21,Klash22,Klash23,Klash24,Klash25,Klash26,Klash27,Klash28,Klash29,Klash30,Klash31,Klash32,Klash33,Klash34,Klash35,Klash36,Klash37,Klash38,Klash39,Klash40,Klash41,Klash42,Klash43,Klash44,Klash45,Klash46,Klash47,Klash48,Klash49,Klash50,Klash51,Klash52,Klash53,Klash54,Klash55,Klash56,Klash57,Klash58,Klash59,Klash60,ExodLekt,Smtp,Uemail,Usr,Pws,Port,Asfal) Values (" & VB.Trim(Etos.Text) & "," & CLng(CDbl(Klimaka(0).Text) * 100) & "," & CLng(CDbl(Klimaka(1).Text) * 100) & "," & CLng(CDbl(Klimaka(2).Text) * 100) & "," & CLng(CDbl(Klimaka(3).Text) * 100) & "," & CLng(CDbl(Klimaka(4).Text) * 100) & "," & CLng(CDbl(Klimaka(5).Text) * 100) & "," & CLng(CDbl(Klimaka(6).Text) * 100) & "," & CLng(CDbl(Klimaka(7).Text) * 100) & "," & CLng(CDbl(Klimaka(8).Text) * 100) & "," & CLng(CDbl(Klimaka(9).Text) * 100) & "," & CLng(CDbl(KlimSyn(0).Text) * 100) & "," & CLng(CDbl(KlimSyn(1).Text) * 100) & "," & CLng(CDbl(KlimSyn(2).Text) * 100) & "," & CLng(CDbl(KlimSyn(3).Text) * 100) & "," & CLng(CDbl(KlimSyn(4).Text) * 100) & "," & CLng(CDbl(KlimSyn(5).Text) * 100) & "," & CLng(CDbl(KlimSyn(6).Text) * 100) & "," & CLng(CDbl(KlimSyn(7).Text) * 100) & "," & CLng(CDbl(KlimSyn(8).Text) * 100) & "," & CLng(CDbl(KlimSyn(9).Text) * 100) & "," & CLng(CDbl(PosFor.Text) * 100) & "," & CLng(CDbl(PosEkp.Text) * 100) & "," & CLng(CDbl(HmAxia.Text) * 100) & "," & CLng(CDbl(HmPos.Text) * 100) & "," & CLng(CDbl(Eee(0).Text) * 100) & "," & CLng(CDbl(Eee(1).Text) * 100) & "," & CLng(CDbl(Eee(2).Text) * 100) & "," & CLng(CDbl(Eee(3).Text) * 100) & "," & CLng(CDbl(Eee(4).Text) * 100) & "," & CLng(CDbl(Eee(5).Text) * 100) & "," & CLng(CDbl(Eee(6).Text) * 100) & "," & CLng(CDbl(Eee(7).Text) * 100) & "," & CLng(CDbl(Eee(8).Text) * 100) & "," & CLng(CDbl(Eee(9).Text) * 100) & "," & CLng(CDbl(Eee(10).Text) * 100) & "," & CLng(CDbl(Eee(11).Text) * 100) & "," & CLng(CDbl(RedEis.Text) * 100) & "," & CLng(CDbl(RedMisth.Text) * 100) & "," & VB.Trim(RedEtos.Text) & "," & CLng(CDbl(XarPos(0).Text) * 100) & "," & CLng(CDbl(XarPos(1).Text) * 100) & "," & CLng(CDbl(XarPos(2).Text) * 100) & "," & CLng(CDbl(Tekna(0).Text) * 100) & "," & CLng(CDbl(Tekna(1).Text) * 100) & "," & CLng(CDbl(Tekna(2).Text) * 100) & "," & CLng(CDbl(Tekna(3).Text) * 100) & "," & VB.Trim(LockEtos.Text) & "," & VB.Trim(LockMon.Text) & "," & CLng(CDbl(ApalFor(0).Text) * 100) & "," & CLng(CDbl(ApalFor(1).Text) * 100) & "," & CLng(CDbl(ApalFor(2).Text) * 100) & "," & CLng(CDbl(ApalFor(3).Text) * 100) & "," & CLng(CDbl(ApalPos(0).Text) * 100) & "," & CLng(CDbl(ApalPos(1).Text) * 100) & "," & CLng(CDbl(ApalPos(2).Text) * 100) & "," & CLng(CDbl(ApalPos(3).Text) * 100) & "," & VB.Trim(EEEmon.Text) & "," & VB.Trim(Klashmon.Text) & "," & VB.Trim(Yper(0).Text) & "," & VB.Trim(Yper(1).Text) & "," & VB.Trim(Yper(2).Text) & "," & VB.Trim(Yper(3).Text)
                ' Klash(0) to Klash(59) fill columns Klash01 to Klash60 in order, right after
                ' Yper3 as in the column list.
                For I = 0 To 59
                    Sql = Sql & "," & CLng(CDbl(Klash(I).Text) * 100)
                Next
                ' Text columns are wrapped in single quotes with each quote doubled, so O'Neil
                ' becomes 'O''Neil'. Port is numeric and goes in unquoted.
                Sql = Sql & ",'" & VB.Replace(Exd, "'", "''") & "','" & VB.Replace(Smtp.Text, "'", "''") & "','" & VB.Replace(Uemail.Text, "'", "''") & "','" & VB.Replace(Usr.Text, "'", "''") & "','" & VB.Replace(Pws.Text, "'", "''") & "'," & VB.Trim(Port.Text) & ",'" & VB.Replace(Asfal.Text, "'", "''") & "')"
            Case 2 ' Updadte
                ' Sets the numeric columns of the existing row. Etos itself is not changed, and it
                ' only serves in the Where clause.
                Sql = "Update Params Set Klimaka1=" & CLng(CDbl(Klimaka(0).Text) * 100) & ",Klimaka2=" & CLng(CDbl(Klimaka(1).Text) * 100) & ",Klimaka3=" & CLng(CDbl(Klimaka(2).Text) * 100) & ",Klimaka4=" & CLng(CDbl(Klimaka(3).Text) * 100) & ",Klimaka5=" & CLng(CDbl(Klimaka(4).Text) * 100) & ",Klimaka6=" & CLng(CDbl(Klimaka(5).Text) * 100) & ",Klimaka7=" & CLng(CDbl(Klimaka(6).Text) * 100) & ",Klimaka8=" & CLng(CDbl(Klimaka(7).Text) * 100) & ",Klimaka9=" & CLng(CDbl(Klimaka(8).Text) * 100) & ",Klimaka10=" & CLng(CDbl(Klimaka(9).Text) * 100) & ",KlimSyn1=" & CLng(CDbl(KlimSyn(0).Text) * 100) & ",KlimSyn2=" & CLng(CDbl(KlimSyn(1).Text) * 100) & ",KlimSyn3=" & CLng(CDbl(KlimSyn(2).Text) * 100) & ",KlimSyn4=" & CLng(CDbl(KlimSyn(3).Text) * 100) & ",KlimSyn5=" & CLng(CDbl(KlimSyn(4).Text) * 100) & ",KlimSyn6=" & CLng(CDbl(KlimSyn(5).Text) * 100) & ",KlimSyn7=" & CLng(CDbl(KlimSyn(6).Text) * 100) & ",KlimSyn8=" & CLng(CDbl(KlimSyn(7).Text) * 100) & ",KlimSyn9=" & CLng(CDbl(KlimSyn(8).Text) * 100) & ",KlimSyn10=" & CLng(CDbl(KlimSyn(9).Text) * 100) & ",PosFor=" & CLng(CDbl(PosFor.Text) * 100) & ",PosEkp=" & CLng(CDbl(PosEkp.Text) * 100) & ",HmAxia=" & CLng(CDbl(HmAxia.Text) * 100) & ",HmPos=" & CLng(CDbl(HmPos.Text) * 100) & ",EEE1=" & CLng(CDbl(Eee(0).Text) * 100) & ",EEE2=" & CLng(CDbl(Eee(1).Text) * 100) & ",EEE3=" & CLng(CDbl(Eee(2).Text) * 100) & ",EEE4=" & CLng(CDbl(Eee(3).Text) * 100) & ",EEE5=" & CLng(CDbl(Eee(4).Text) * 100) & ",EEE6=" & CLng(CDbl(Eee(5).Text) * 100) & ",RedEis=" & CLng(CDbl(RedEis.Text) * 100) & ",RedMisth=" & CLng(CDbl(RedMisth.Text) * 100) & ",RedEtos=" & VB.Trim(RedEtos.Text) & ",XarPos1=" & CLng(CDbl(XarPos(0).Text) * 100) & ",XarPos2=" & CLng(CDbl(XarPos(1).Text) * 100) & ",XarPos3=" & CLng(CDbl(XarPos(2).Text) * 100) & ",Tekna1=" & CLng(CDbl(Tekna(0).Text) * 100) & ",Tekna2=" & CLng(CDbl(Tekna(1).Text) * 100) & ",Tekna3=" & CLng(CDbl(Tekna(2).Text) * 100) & ",Tekna4=" & CLng(CDbl(Tekna(3).Text) * 100) & ",LockEtos=" & VB.Trim(LockEtos.Text) & ",LockMon=" & VB.Trim(LockMon.Text) & ",ApalFor=" & CLng(CDbl(ApalFor(0).Text) * 100) & ",ApalFor1=" & CLng(CDbl(ApalFor(1).Text) * 100) & ",ApalFor2=" & CLng(CDbl(ApalFor(2).Text) * 100) & ",ApalFor3=" & CLng(CDbl(ApalFor(3).Text) * 100) & ",ApalPos=" & CLng(CDbl(ApalPos(0).Text) * 100) & ",ApalPos1=" & CLng(CDbl(ApalPos(1).Text) * 100) & ",ApalPos2=" & CLng(CDbl(ApalPos(2).Text) * 100) & ",ApalPos3=" & CLng(CDbl(ApalPos(3).Text) * 100) & ",EEEmon=" & VB.Trim(EEEmon.Text) & ",Klashmon=" & VB.Trim(Klashmon.Text) & ",Yper0=" & VB.Trim(Yper(0).Text) & ",Yper1=" & VB.Trim(Yper(1).Text) & ",Yper2=" & VB.Trim(Yper(2).Text) & ",Yper3=" & VB.Trim(Yper(3).Text) & ",EEE7=" & CLng(CDbl(Eee(6).Text) * 100) & ",EEE8=" & CLng(CDbl(Eee(7).Text) * 100) & ",EEE9=" & CLng(CDbl(Eee(8).Text) * 100) & ",EEE10=" & CLng(CDbl(Eee(9).Text) * 100) & ",EEE11=" & CLng(CDbl(Eee(10).Text) * 100) & ",EEE12=" & CLng(CDbl(Eee(11).Text) * 100)
                For I = 1 To 60
                    ' The column suffix always has two digits, with the control index one lower: I
                    ' = 7 gives Klash07 from Klash(6), and I = 12 gives Klash12 from Klash(11).
                    Sql = Sql & ",Klash" & IIf(I <= 9, "0" & I, CStr(I)) & "=" & CLng(CDbl(Klash(I - 1).Text) * 100)
                Next
                Sql = Sql & " Where Etos=" & Etos.Text
                ' The numeric update runs here. The text-column update built next is left in Sql
                ' for the caller to execute, so update mode takes two statements.
                MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)
                ' Writes the packed Exodo string, the mail settings and Port with the same quote
                ' doubling as the insert.
                Sql = "Update Params Set ExodLekt='" & VB.Replace(Exd, "'", "''") & "',Smtp='" & VB.Replace(Smtp.Text, "'", "''") & "',Uemail='" & VB.Replace(Uemail.Text, "'", "''") & "',Usr='" & VB.Replace(Usr.Text, "'", "''") & "',Pws='" & VB.Replace(Pws.Text, "'", "''") & "',Port=" & VB.Trim(Port.Text) & ",Asfal='" & VB.Replace(Asfal.Text, "'", "''") & "' Where Etos=" & Etos.Text
            Case 3 ' Delete
                ' Removes the row for the year in Etos.
                Sql = "Delete From Params Where Etos=" & Etos.Text
        End Select
    End Sub

    ''' <summary>
    ''' Selecting the whole text means typing replaces the old value.
    ''' </summary>
    Private Sub Yper_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yper.Enter
        Dim Index As Short = Yper.GetIndex(eventSender)
        Yper(Index).SelectionStart = 0
        Yper(Index).SelectionLength = Yper(Index).MaxLength
    End Sub

    ''' <summary>
    ''' Reformats the field with 0 digits.
    ''' </summary>
    Private Sub Yper_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yper.Leave
        Dim Index As Short = Yper.GetIndex(eventSender)
        FixNumTxt(Yper(Index), 0, False)
    End Sub

    ''' <summary>
    ''' Same select-all on entry as the other fields.
    ''' </summary>
    Private Sub Port_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Port.Enter
        Port.SelectionStart = 0
        Port.SelectionLength = Port.MaxLength
    End Sub

    ''' <summary>
    ''' Port is reformatted with 0 digits, so it goes into the SQL unquoted.
    ''' </summary>
    Private Sub Port_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Port.Leave
        FixNumTxt(Port, 0, False)
    End Sub
End Class
