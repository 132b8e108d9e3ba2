' Adds a month-1 TamIst row for the current Icode of Rslt0 and the given Etos when none exists
' yet.
#Region "Imports"
Imports ADODB
Imports System.Windows.Forms
Imports VB = Microsoft.VisualBasic
Imports EO.WebBrowser.DOM
#End Region

Partial Module ConvMis
    Private Sub Fixone(ByRef Rslt0 As Recordset, ByRef Pos() As Integer, ByRef Etos As Short)
        Dim Rslt As New Recordset
        ' Quotes are doubled to fit inside the SQL literal.
        Dim Icode As String = Replace(Convert.ToString(Rslt0.Fields(0).Value), "'", "''")
        Rslt.Open("Select * From TamIst Where Icode='" & Icode & "' And Ietos=" & Etos & " And Imonth=1", MisCon, CursorTypeEnum.adOpenKeyset, _
                  LockTypeEnum.adLockReadOnly)

        ' Keyset cursor gives a true RecordCount.
        If Rslt.RecordCount <= 0 Then
            MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Icode & "'," & Etos & ",1,0,0,0,0,586080,586080," & Pos(0) & "," & Pos(1) & ",0,0,0,0,586080,586080," & Pos(0) & "," & Pos(1) & ")")
        End If
        ' Only the lookup is closed; Rslt0 stays open for the caller.
        Rslt.Close()
    End Sub

End Module
