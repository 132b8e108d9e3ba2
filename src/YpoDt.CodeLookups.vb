' Looks up codes typed into the form's text boxes and shows their descriptions. When a code box
' loses focus, its description label is filled from a table through the MisCon connection, and a
' code with no matching row blanks both the box and the label. PerCode, KalCode, DimCode and
' KoinCode form a chain, where each lookup filters on the text of the box before it. Leaving a box
' whose trimmed text differs from the matching non-empty KalCodes entry therefore blanks every box
' further down. OaedCode and SepeCode are lookups with no parent, and the hour and date boxes are
' tidied on leave.
Option Strict Off
Option Explicit On

#Region "Imports"
#End Region
Partial Public Class YpoDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each label shows the description found for the code box of the same prefix, and is emptied
    ''' whenever that box is empty or rejected.
    ''' </summary>
    Public WithEvents PerPerig As System.Windows.Forms.Label
    Public WithEvents KalPerig As System.Windows.Forms.Label
    Public WithEvents DimPerig As System.Windows.Forms.Label
    Public WithEvents KoinPerig As System.Windows.Forms.Label
    Public WithEvents OaedPerig As System.Windows.Forms.Label
    Public WithEvents SepePerig As System.Windows.Forms.Label

#Region "Private declarations"
#End Region

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; O'Neil becomes
    ''' O''Neil.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub PerCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PerCode.Leave
        ' Clearing happens only when KalCodes(0) is non-empty and differs from the trimmed text;
        ' with an empty KalCodes(0) the lower boxes keep their values.
        If Trim(Me.PerCode.Text) <> KalCodes(0) And KalCodes(0) <> "" Then
            Me.KalCode.Text = ""
            Me.KalPerig.Text = ""
            Me.DimCode.Text = ""
            Me.DimPerig.Text = ""
            Me.KoinCode.Text = ""
            Me.KoinPerig.Text = ""
        End If
        ' Runs after any clearing, on every leave, so an unknown code is blanked even when nothing
        ' else changed.
        LoadPerPer()
    End Sub

#Region "Load Per Per"
    Private Sub LoadPerPer()
        Dim RSet As New ADODB.Recordset
        ' A blank box clears the label without touching the database.
        If Trim(Me.PerCode.Text) = "" Then
            Me.PerPerig.Text = ""
            Exit Sub
        End If
        ' A keyset cursor is used so RecordCount returns the real row count; a forward-only cursor
        ' would report -1 and fail the test below.
        RSet.Open("Select PerPer From KalPer Where PerCode='" & SqlText(Me.PerCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            ' Only the first matching row is used if several exist.
            Me.PerPerig.Text = RSet.Fields(0).Value
        Else
            Me.PerCode.Text = ""
            Me.PerPerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    Private Sub KalCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KalCode.Leave
        ' Same rule as PerCode one level down; PerCode and KalCode themselves are left as they
        ' are.
        If Trim(Me.KalCode.Text) <> KalCodes(1) And KalCodes(1) <> "" Then
            Me.DimCode.Text = ""
            Me.DimPerig.Text = ""
            Me.KoinCode.Text = ""
            Me.KoinPerig.Text = ""
        End If
        LoadKalPerEnot()
    End Sub

#Region "Load Per Enot"
    Private Sub LoadKalPerEnot()
        Dim RSet As New ADODB.Recordset
        If Trim(Me.KalCode.Text) = "" Then
            Me.KalPerig.Text = ""
            Exit Sub
        End If
        ' KalSynd is matched against PerCode, so the same KalCode can resolve differently under
        ' different PerCode values. An empty PerCode still runs the query, filtering on an empty
        ' KalSynd.
        RSet.Open("Select KalPer From KalPerEnot Where KalSynd='" & SqlText(Me.PerCode.Text) & "' And KalCode='" & SqlText(Me.KalCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            Me.KalPerig.Text = RSet.Fields(0).Value
        Else
            Me.KalCode.Text = ""
            Me.KalPerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    Private Sub DimCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DimCode.Leave
        If Trim(Me.DimCode.Text) <> KalCodes(2) And KalCodes(2) <> "" Then
            Me.KoinCode.Text = ""
            Me.KoinPerig.Text = ""
        End If
        LoadKalDimos()
    End Sub

#Region "Load Dimos"
    Private Sub LoadKalDimos()
        Dim RSet As New ADODB.Recordset
        If Trim(Me.DimCode.Text) = "" Then
            Me.DimPerig.Text = ""
            Exit Sub
        End If
        ' DimSynd is matched against the current KalCode, so this lookup depends on KalCode having
        ' already been checked.
        RSet.Open("Select DimPer From KalDimos Where DimSynd='" & SqlText(Me.KalCode.Text) & "' And DimCode='" & SqlText(Me.DimCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            Me.DimPerig.Text = RSet.Fields(0).Value
        Else
            Me.DimCode.Text = ""
            Me.DimPerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    ''' <summary>
    ''' KoinCode is the last link of the chain, so there are no lower boxes to clear.
    ''' </summary>
    Private Sub KoinCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KoinCode.Leave
        LoadKalKoin()
    End Sub

#Region "Load Koin"
    Private Sub LoadKalKoin()
        Dim RSet As New ADODB.Recordset
        If Trim(Me.KoinCode.Text) = "" Then
            Me.KoinPerig.Text = ""
            Exit Sub
        End If
        ' KoinSynd is matched against DimCode, the box above it in the chain.
        RSet.Open("Select KoinPer From KalKoin Where KoinSynd='" & SqlText(Me.DimCode.Text) & "' And KoinCode='" & SqlText(Me.KoinCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            Me.KoinPerig.Text = RSet.Fields(0).Value
        Else
            Me.KoinCode.Text = ""
            Me.KoinPerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    Private Sub OaedCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OaedCode.Leave
        LoadYpOaed()
    End Sub

#Region "Load YpOaed"
    ''' <summary>
    ''' Unlike the chain, this lookup uses only its own code.
    ''' </summary>
    Private Sub LoadYpOaed()
        Dim RSet As New ADODB.Recordset
        If Trim(Me.OaedCode.Text) = "" Then
            Me.OaedPerig.Text = ""
            Exit Sub
        End If
        RSet.Open("Select OaedPer From YpOaed Where OaedCode='" & SqlText(Me.OaedCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            Me.OaedPerig.Text = RSet.Fields(0).Value
        Else
            Me.OaedCode.Text = ""
            Me.OaedPerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    Private Sub SepeCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SepeCode.Leave
        LoadYpSepe()
    End Sub

#Region "Load YpSepe"
    Private Sub LoadYpSepe()
        Dim RSet As New ADODB.Recordset
        If Trim(Me.SepeCode.Text) = "" Then
            Me.SepePerig.Text = ""
            Exit Sub
        End If
        RSet.Open("Select SepePer From YpSepe Where SepeCode='" & SqlText(Me.SepeCode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RSet.RecordCount > 0 Then
            Me.SepePerig.Text = RSet.Fields(0).Value
        Else
            Me.SepeCode.Text = ""
            Me.SepePerig.Text = ""
        End If
        RSet.Close()
        RSet = Nothing
    End Sub

#End Region

    Private Sub Thour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Thour.Enter
        ' Selecting from 0 across MaxLength highlights the whole entry, so typing replaces it.
        Thour.SelectionStart = 0
        Thour.SelectionLength = Thour.MaxLength
    End Sub

    Private Sub Thour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Thour.Leave
        FixNumTxt(Me.Thour, 1, False)
        ' After FixNumTxt, any value above 3277 is reset to "0,0"; 4000 becomes "0,0", while 3277
        ' itself is kept.
        If CDbl(Me.Thour.Text) > 3277 Then
            Me.Thour.Text = "0,0"
        End If
    End Sub

    Private Sub Ihour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihour.Enter
        Ihour.SelectionStart = 0
        Ihour.SelectionLength = Ihour.MaxLength
    End Sub

    Private Sub Ihour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ihour.Leave
        FixNumTxt(Me.Ihour, 1, False)
        If CDbl(Me.Ihour.Text) > 3277 Then
            Me.Ihour.Text = "0,0"
        End If
    End Sub

    Private Sub YdatPin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YdatPin.Enter
        YdatPin.SelectionStart = 0
        YdatPin.SelectionLength = YdatPin.MaxLength
    End Sub

    Private Sub YdatPin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YdatPin.Leave
        Dim sdate As String
        sdate = Trim(YdatPin.Text)
        ' Blank or whitespace-only input stays blank. Non-empty text is blanked only when FixDate
        ' returns False, otherwise sdate is written back.
        If sdate <> "" And FixDate(sdate) = False Then
            sdate = ""
        End If
        YdatPin.Text = sdate
    End Sub

End Class
