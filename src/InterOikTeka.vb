''' <summary>
''' Shows the extract file's name so it can be copied, reads that file to display its header totals
''' and a count of its records, then opens the InterApdIka dialog. SendData runs from Load and
''' shares the Buffer and Sums fields. Closing the form by any route deletes the file.
''' </summary>
Public Class InterOikTeka

    Dim Buffer As String
    Dim Sums(3) As Long
    Dim I, FldCnt As Int16

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Close()
    End Sub

    Private Sub InterOikTeka_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each close path, including Escape and the Exit button, removes the file at FlExtName.
        Kill(FlExtName)
    End Sub

    Private Sub FileName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FileName.Enter
        FileName.SelectionStart = 0
        FileName.SelectionLength = Len(FileName.Text)
    End Sub

    Private Sub InterOikTeka_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub InterOikTeka_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CountCtrls(Me, FldCnt)

        FileName.Text = FlExtName

        ToolTip1.SetToolTip(FileName, "Πατήστε CTRL-C για αντιγραφή του αρχείου καί CTRL-V για επικόλληση στην σελίδας του ΙΚΑ στο πεδίο Αρχείο προς αποστολή")

        Me.Top = (MainClHei - Me.Height) / 2
        Me.Left = (MainClWid - Me.Width) / 2

        ' This runs during Load, so the InterApdIka dialog opens before this form is first shown.
        SendData()

    End Sub

    Sub SendData()
        On Error GoTo ErrSub
        Dim ReadFailed As Boolean = False

        OikApd = True

        UserName.Text = OikIcode
        PassWord.Text = OikIpass

        FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)

        Buffer = Space(614)
        ' The first line is the header. Mid is 1-based, so the totals come from 8 characters at
        ' 548, 12 at 536 and 12 at 556.
        Buffer = LineInput(1)
        Sums(0) = Val(Mid(Buffer, 548, 8))
        Sums(1) = Val(Mid(Buffer, 536, 12))
        Sums(2) = Val(Mid(Buffer, 556, 12))
        Sums(3) = 0
        ' Only lines whose first character is "2" are counted. ReadFailed, set by the error
        ' handler, ends the loop.
        While Not ReadFailed AndAlso Not EOF(1)
            Buffer = LineInput(1)
            If Strings.Left(Buffer, 1) = "2" Then
                Sums(3) = Sums(3) + 1
            End If
        End While
        FileClose(1)

        Ssum(0).Text = Sums(0)
        ' Amounts are held as hundredths, so 123456 is shown as 1,234.56.
        Ssum(1).Text = Format(Sums(1) / 100, "###,###0.00")
        Ssum(2).Text = Format(Sums(2) / 100, "###,###0.00")
        Ssum(3).Text = Sums(3)
        InterApdIka.ShowDialog()
        GoTo EndSub

' Any error sets ReadFailed and resumes at the statement after the failing one, so the code that
' follows still runs.
ErrSub:
        ReadFailed = True
        Resume Next
EndSub:
        On Error GoTo 0
    End Sub
End Class
