Imports Microsoft.VisualBasic.Compatibility.VB6

Public Class HelpShow
    ''' <summary>
    ''' Holds the third column of each video row, in the same order as the titles added to
    ''' VideoEpil, so a list index also indexes this array; it has room for 100 entries, 0 to 99.
    ''' </summary>
    Dim Callers(99) As String

    Private Sub HelpShow_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The key is handled as a character code: Escape closes the form, and the code is written
        ' back, with a code of 0 marking the key as handled.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = System.Windows.Forms.Keys.Escape Then
            Me.Close()
        End If

        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Any control click brings this form to the front, except controls whose name starts with
        ' "Find" and buttons; And does not short-circuit, so Name is always read through late
        ' binding.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Button = False Then
            Activate()
        End If

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub HelpShow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctr As Control
        Dim FrmControls As List(Of Control)
        FrmControls = New List(Of Control)

        ' Walks every control in tab order, nested ones included, so that each one gets the
        ' ForAll_Click handler.
        Ctr = Me.GetNextControl(Me, True)
        FrmControls.Add(Ctr)


        While Ctr IsNot Nothing
            Ctr = Me.GetNextControl(Ctr, True)
            If Ctr IsNot Nothing Then FrmControls.Add(Ctr)
        End While

        For Each Ctr1 As Control In FrmControls
            AddHandler Ctr1.Click, AddressOf ForAll_Click
        Next Ctr1
        
        Me.Top = TwipsToPixelsY(50)
        Me.Left = TwipsToPixelsX(100)

        Me.Text = Me.Text & " (" & HlpScrName & ")"

        FixColors(Me)

        ' Dir returns an empty string when the help file is missing, so a fixed notice is shown in
        ' place of the RTF content.
        If Dir(My.Application.Info.DirectoryPath & "\Help\" & HlpFlName) = "" Then
            Rhelp.Text = "Η βοηθεια δεν είναι ακόμη ετοιμη."
        Else
            Rhelp.LoadFile(My.Application.Info.DirectoryPath & "\Help\" & HlpFlName, RichTextBoxStreamType.RichText)
        End If

        ' InterVideo picks the view: when it is True, the video controls are shown and the text
        ' box is hidden; otherwise the reverse.
        WinMed.URL = ""
        Rhelp.Visible = InterVideo = False
        WinMed.Visible = InterVideo = True
        VideoLbl.Visible = InterVideo = True
        VideoEpil.Visible = InterVideo = True

        If InterVideo = True Then
            LoadVideo()
        End If
    End Sub

    Private Sub HelpShow_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resetting the flag makes the next opening show the text help unless InterVideo is set to
        ' True again first.
        InterVideo = False
    End Sub

    Private Sub HlpTool_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub LoadVideo()
        Dim Src As New ADODB.Connection
        Dim Adocmd As New ADODB.Recordset

        On Error GoTo err_

        ' A client-side cursor makes RecordCount hold the real row count, and a CommandTimeout of
        ' 0 removes the time limit.
        Src.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        Src.CommandTimeout = 0

        Src.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("VideoLibrary").ConnectionString

        Src.Open()

        Adocmd.Open("SELECT VideoTitle, Content, Caller FROM Videos where Program='Ergasia' ORDER BY VideoTitle ASC", Src, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' Checking the count first keeps MoveFirst from running on an empty result.
        If Adocmd.RecordCount > 0 Then
            Adocmd.MoveFirst()
            Dim Cnt As Integer = 0

            Do
                VideoEpil.Items.Add(Trim(Adocmd.Fields(0).Value))

                Callers(Cnt) = Trim(Adocmd.Fields(2).Value)
                Cnt = Cnt + 1
                ' After row 100 is stored at index 99, Cnt becomes 100 and loading stops, so
                ' Callers is never indexed past its end.
                If Cnt > 99 Then Exit Do
                Adocmd.MoveNext()

            Loop Until Adocmd.EOF = True
        End If

        WinMed.URL = "mms://203.0.113.10/ergasia-adv"

        GoTo out_

' An error shows its description and then falls through to the same cleanup as the success path.
err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
out_:
        ' Each object is closed only if it is still open, because the open can fail partway.
        If Adocmd.State <> ADODB.ObjectStateEnum.adStateClosed Then Adocmd.Close()
        If Src.State <> ADODB.ObjectStateEnum.adStateClosed Then Src.Close()
        Adocmd = Nothing
        Src = Nothing
        On Error GoTo 0
    End Sub

    Private Sub VideoEpil_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles VideoEpil.SelectedIndexChanged
        On Error GoTo err_

        If VideoEpil.SelectedIndex <> -1 Then
            ' Sends a request that carries the last five characters of the serial number, the
            ' version and the chosen title; then it plays the Callers entry at the same index.
            WebBr.Navigate(New System.Uri("http://203.0.113.10/sse/internet.asp?serial= " & Strings.Right(Appl.SerialNo, 5) & " - " & Appl.PrgVer & " - Ergasia - Video - " & GetItemString(VideoEpil.ComboBox, VideoEpil.SelectedIndex)))
            WinMed.URL = "mms://203.0.113.10/" & Callers(VideoEpil.SelectedIndex)
        End If

        GoTo out_

err_:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
out_:
        On Error GoTo 0
    End Sub
End Class
