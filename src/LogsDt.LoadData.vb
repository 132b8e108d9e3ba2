Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the current row of AdoRslt (Logs.* and Logs1.Lexodo). Each column holds the
    ''' fixed-width slots that SaveBut_Click packs: 4-character codes, 2-character cost accounts
    ''' and 16-character accounts, slot N starting at N times the width. The descriptions are
    ''' then looked up as the Leave handlers do.
    ''' </summary>
    Private Sub LoadData()
        Dim I As Short

        For I = 0 To 39
            LtamCod(I).Text = Trim(Mid(AdoRslt.Fields(1).Value, I * 4 + 1, 4))
            If I <= 19 Then
                LcostCod(I).Text = Trim(Mid(AdoRslt.Fields(4).Value, I * 4 + 1, 4))
                LcostLog(I).Text = Trim(Mid(AdoRslt.Fields(5).Value, I * 2 + 1, 2))
            End If
            If I <= 9 Then
                ' LtamLogs1..4 hold the accounts of rows 0-9, 10-19, 20-29 and 30-39.
                LtamLog(I).Text = Trim(Mid(AdoRslt.Fields(2).Value, I * 16 + 1, 16))
                LtamLog(I + 10).Text = Trim(Mid(AdoRslt.Fields(3).Value, I * 16 + 1, 16))
                LtamLog(I + 20).Text = Trim(Mid(AdoRslt.Fields(15).Value, I * 16 + 1, 16))
                LtamLog(I + 30).Text = Trim(Mid(AdoRslt.Fields(16).Value, I * 16 + 1, 16))
                LepagCod(I).Text = Trim(Mid(AdoRslt.Fields(6).Value, I * 4 + 1, 4))
                LepagLog1(I).Text = Trim(Mid(AdoRslt.Fields(7).Value, I * 16 + 1, 16))
                LtritLog(I).Text = Trim(Mid(AdoRslt.Fields(10).Value, I * 16 + 1, 16))
            End If
            If I <= 8 Then
                LepagLog2(I).Text = Trim(Mid(AdoRslt.Fields(8).Value, I * 16 + 1, 16))
            End If
            If I <= 10 Then
                LempLog(I).Text = Trim(Mid(AdoRslt.Fields(9).Value, I * 16 + 1, 16))
                LhmLogs1(I).Text = Trim(Mid(AdoRslt.Fields(11).Value, I * 16 + 1, 16))
                LhmLogs2(I).Text = Trim(Mid(AdoRslt.Fields(12).Value, I * 16 + 1, 16))
                LypaLogs1(I).Text = Trim(Mid(AdoRslt.Fields(13).Value, I * 16 + 1, 16))
                LypaLogs2(I).Text = Trim(Mid(AdoRslt.Fields(14).Value, I * 16 + 1, 16))
            End If
            ' Lexodo comes from the left-joined Logs1 and is Null when the company has no Logs1 row.
            If I <= 4 Then
                Lexodo(I).Text = Trim(Mid(AdoRslt.Fields(17).Value & "", I * 16 + 1, 16))
            End If
        Next I

        ' The lookups run after every field is filled, since an unknown code clears its account too.
        For I = 0 To 39
            LoadTam(I)
            If I <= 19 Then LoadCost(I)
            If I <= 9 Then LoadEpag(I)
        Next I

        ' SaveBut_Click inserts the Logs1 row when none was read, and updates it otherwise.
        FldNull = IsDBNull(AdoRslt.Fields(17).Value)
    End Sub
End Class
