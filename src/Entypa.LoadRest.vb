' Adds to the form a step that reads one row of figures from the Argies table and adds them into
' the shared Sums array. The row is chosen by a code cut from Lrec at RecCnt and by Letos(0).
' DimNo picks which numbered set of columns is read.
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "Form Variables"
    'ToSave
    'Form Database variables
    'Form variables to Remember
#End Region

#Region "Support Functions"
    ''' <summary>
    ''' DimNo is appended to every column name, so DimNo 2 reads PelAm2 through PypEisfAll2. The
    ''' select order fixes the field indexes used below.
    ''' </summary>
    Private Sub LoadRest(ByVal DimNo As Byte)
        ' The code is the ten characters of Lrec from RecCnt, trimmed, with quotes doubled so they
        ' stay inside the SQL literal.
        RstRslt3.Open("Select PelAm" & DimNo & ",PelFo" & DimNo & ",PelXa" & DimNo & ",PelOg" & DimNo _
                    & ",PtrAm" & DimNo & ",PtrFo" & DimNo & ",PtrXa" & DimNo & ",PtrOg" & DimNo _
                    & ",PemAm" & DimNo & ",PemFo" & DimNo & ",PemXa" & DimNo & ",PemOg" & DimNo _
                    & ",PypAm" & DimNo & ",PypFo" & DimNo & ",PypXa" & DimNo & ",PypOg" & DimNo _
                    & ",PypOgF" & DimNo & ",PypEisfAll" & DimNo _
                    & " From Argies Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Cetos=" & CStr(Letos(0)) _
                    , MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' If no row matches, Sums is unchanged; otherwise only the current row is read.
        If RstRslt3.RecordCount > 0 Then
            ' Values add to what Sums already holds, so repeated calls accumulate.
            Sums(1, 0) += RstRslt3.Fields(12).Value  'Penalties
            Sums(1, 1) += RstRslt3.Fields(13).Value
            Sums(1, 2) += RstRslt3.Fields(14).Value
            Sums(1, 3) += RstRslt3.Fields(15).Value
            Sums(1, 7) += RstRslt3.Fields(17).Value 'Lumps

            Sums(2, 0) += RstRslt3.Fields(0).Value  'Laws
            Sums(2, 1) += RstRslt3.Fields(1).Value
            Sums(2, 2) += RstRslt3.Fields(2).Value
            Sums(2, 3) += RstRslt3.Fields(3).Value

            Sums(0, 0) += RstRslt3.Fields(8).Value   'Ones
            Sums(0, 1) += RstRslt3.Fields(9).Value
            Sums(0, 2) += RstRslt3.Fields(10).Value
            Sums(0, 3) += RstRslt3.Fields(11).Value

            Sums(3, 0) += RstRslt3.Fields(4).Value   'Receipts
            Sums(3, 1) += RstRslt3.Fields(5).Value
            Sums(3, 2) += RstRslt3.Fields(6).Value
            Sums(3, 3) += RstRslt3.Fields(7).Value
        End If
        ' Closing lets the next call reopen RstRslt3.
        RstRslt3.Close()
    End Sub
#End Region


End Class
