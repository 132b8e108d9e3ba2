' Shows a bottom-docked news strip whose list is filled from a database query for the current date
' and refreshed on a timer. Load lays out the controls, applies theme colours and, when
' Appl.InterEnable is 1, starts NewsTmr with a short first interval. Each fetch goes through
' GetNews, which rebuilds NewsLst and the parallel RecNos array together so that a list index maps
' to a record number. Double-click or Return uses that mapping to open a NewsKeim child. The OnOff
' flag and the timer are toggled together by IntImg_Click, and GetNews calls it to pause updates
' after a failed fetch.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class News
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' True while timed updates are running; IntImg_Click flips it and GetNews reads it on error.
    ''' </summary>
    Dim OnOff As Boolean
    ''' <summary>
    ''' Counts one-minute ticks between fetches; it is reset at 60, so a Byte never overflows.
    ''' </summary>
    Private Cnt As Byte
    ''' <summary>
    ''' Record numbers for each list row, by list index; holds at most 200 entries, matching the cap
    ''' in GetNews.
    ''' </summary>
    Dim RecNos(199) As Integer
    Private Sub News_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Return acts as a double-click, but only when a row is selected.
        If KeyCode = System.Windows.Forms.Keys.Return And Not NewsLst.SelectedIndex = -1 Then
            NewsLst_DoubleClick(NewsLst, New System.EventArgs())
        End If

    End Sub

    ''' <summary>
    ''' Attached to every control in Load, so clicking almost anywhere brings this form to the
    ''' front. Controls whose names begin with "Find" and all buttons are skipped.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Ctl As System.Windows.Forms.Control
        Ctl = CType(sender, System.Windows.Forms.Control)
        If Strings.Left((sender.Name), 4) = "Find" Then Exit Sub
        If TypeOf sender Is System.Windows.Forms.Button Then Exit Sub
        Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub News_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim cbList As New List(Of Control)

        ' Walks the tab order from the form itself and collects each control so that ForAll_Click
        ' can be attached to it.
        Dim Ctl As Control = Me.GetNextControl(Me, True)
        cbList.Add(Ctl)

        While Not Ctl Is Nothing
            Ctl = Me.GetNextControl(Ctl, True)
            If Not Ctl Is Nothing Then
                cbList.Add(Ctl)
            End If
        End While

        For Each Ctl In cbList

            AddHandler Ctl.Click, AddressOf Me.ForAll_Click
        Next


        FixColors(Me)

        Me.Dock = Windows.Forms.DockStyle.Bottom
        ' 2400 twips is 160 pixels at 96 DPI.
        Me.Height = VB6.TwipsToPixelsY(2400)
        Me.Width = MainClWid - 8
        Me.Top = MainClHei - Me.Height - 4
        NewsLst.Width = 700

        ' Both images are right-aligned, and the list is narrowed to end 50 pixels before them.
        IntImg.Left = Me.Width - IntImg.Width
        RefImg.Left = IntImg.Left
        NewsLst.Width = RefImg.Left - 50

        MaxButton.Left = Me.Width - MaxButton.Width - 5
        MinButton.Left = MaxButton.Left - MinButton.Width - 5

        MinButton.Top = NewsLst.Top
        MaxButton.Top = NewsLst.Top

        IntImg.Top = Me.ClientRectangle.Height - (IntImg.Height * 2) - 15
        IntImg.Top = RefImg.Top + RefImg.Height + 5
        ' With updates enabled, the first tick comes after 30 seconds; NewsTmr_Tick uses that
        ' interval to fetch immediately and then switches to one-minute ticks.
        If Appl.InterEnable = 1 Then
            IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntRun.png")
            NewsTmr.Interval = 30000
            NewsTmr.Enabled = True
        Else
            IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntStop.png")
        End If
        ToolTip1.SetToolTip(IntImg, "Παύση Ενημέρωσης")
        IntImg.Enabled = Appl.InterEnable = 1
        RefImg.Enabled = Appl.InterEnable = 1

        OnOff = True
        Cnt = 0
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None


        NewsLst.ForeColor = Color.White


        ' Themes above 11 take the toolbar HTML colour, and lower ones take palette entry 7. Theme
        ' 0 then overrides either choice with a fixed dark colour.
        If ThemeNumber > 11 Then
            Me.BackColor = ColorTranslator.FromHtml(ToolbarColor)
        Else
            Me.BackColor = ColorTranslator.FromOle(Param.Colors(7))
        End If

        If ThemeNumber = 0 Then
            Me.BackColor = ColorTranslator.FromHtml("#161925")
        End If
        NewsLst.BackColor = Me.BackColor
        NewsLst.Font = New System.Drawing.Font("Courier New", 11, Me.Font.Style)

    End Sub
    Private Sub News_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

    End Sub
    Private Sub News_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Me.Dock = Windows.Forms.DockStyle.Bottom
        ' Leaves 40 twips below the list. For example, a client height of 100 pixels at 96 DPI is
        ' 1500 twips, which gives a list of 1460 twips, about 97 pixels. At 40 twips or less, the
        ' list keeps its height.
        If VB6.PixelsToTwipsY(Me.ClientRectangle.Height) > 40 Then NewsLst.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - 40)

    End Sub

    Private Sub News_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim MnuItem As ToolStripMenuItem


        ' Resets a fixed menu position (item 10, sub-item 3) to its "Enable News" state, since
        ' closing turns the news off.
        MnuItem = Main.MainMnu.Items(10)
        Dim NewsMnu As ToolStripMenuItem


        NewsMnu = MnuItem.DropDownItems(3)
        NewsMnu.Text = "Enable News"
        NewsMnu.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/viewphoto.png")

        NewsTmr.Enabled = False

    End Sub

    Private Sub IntImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IntImg.Click

        ' The old image is disposed before it is replaced, so its file handle is released.
        If Not IntImg.Image Is Nothing Then IntImg.Image.Dispose()
        If OnOff Then
            IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntStop.png")
            ToolTip1.SetToolTip(IntImg, "Εναρξη Ενημέρωσης")
            NewsTmr.Enabled = False
            OnOff = False
        Else
            IntImg.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/IntRun.png")
            ToolTip1.SetToolTip(IntImg, "Παύση Ενημέρωσης")
            ' Resuming goes straight to one-minute ticks without fetching at once. Cnt is not
            ' reset, so counting continues from where it stopped.
            NewsTmr.Interval = 60000
            NewsTmr.Enabled = True
            OnOff = True
        End If

    End Sub

    Private Sub NewsLst_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewsLst.DoubleClick
        If NewsLst.SelectedIndex = -1 Then Exit Sub
        Dim NewsFrm As New NewsKeim
        ' Stores the record number for the selected row in Recno.Text before showing the new
        ' window.
        Recno.Text = (RecNos(NewsLst.SelectedIndex))
        NewsFrm.MdiParent = Main
        NewsFrm.Show()


    End Sub

    Private Sub NewsTmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NewsTmr.Tick

        ' The 30-second interval only happens on the first tick after Load. That tick fetches and
        ' switches to 60 seconds. After that, a fetch happens every 60th tick, about once an hour.
        If NewsTmr.Interval = 30000 Then
            GetNews()
            NewsTmr.Interval = 60000
        Else
            Cnt = Cnt + 1
            If Cnt = 60 Then
                GetNews()
                Cnt = 0
            End If


        End If

    End Sub
    Private Sub GetNews()
        ' This local Cnt hides the tick-counter field, so a fetch never disturbs the timer count.
        Dim Cnt As Integer
        Dim Cnx As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        Dim Cmd As New ADODB.Command
        On Error GoTo 1
        ' The list and RecNos are cleared together to keep their indexes aligned.
        NewsLst.Items.Clear()
        Dim Opened As Boolean = True
        For Cnt = 0 To 199
            RecNos(Cnt) = 0
        Next

        Cnx.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        Cnx.ConnectionTimeout = 15
        Cnx.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("Fabrikam_Sa").ConnectionString
        Cnx.Open()

        Cmd.ActiveConnection = Cnx
        ' Both placeholders receive Sdate in dd/MM/yyyy form, which SQL Server style 103 parses.
        ' The query returns active items whose date range covers that day, ordered by priority and
        ' then by newest start.
        Cmd.CommandText = "Select Record,Title,DateStart,Serial,Priority From Anews Where Ergasia=1 And DateStart<=Convert(Datetime,?,103) And DateEnd >=Convert(Datetime,?,103) Order By Priority Desc, DateStart Desc"
        Cmd.Parameters.Append(Cmd.CreateParameter("DateFrom", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(Sdate, "dd/MM/yyyy")))
        Cmd.Parameters.Append(Cmd.CreateParameter("DateTo", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 10, Format(Sdate, "dd/MM/yyyy")))
        Rs.Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Cnt = 0
            Do While Not Rs.EOF


                ' Keeps rows with a blank Serial or one equal to the last five characters of
                ' Appl.SerialNo. Rows for that serial with priority 8 or 7 also change Appl and
                ' call LoadAppl.
                If Trim(Rs("Serial").Value) = "" Or (Rs("Serial").Value) = Strings.Right(Appl.SerialNo, 5) Then
                    If (Rs("Serial").Value) = Strings.Right(Appl.SerialNo, 5) Then
                        If Rs("Priority").Value = 8 Then
                            Dim Dob As Single
                            Dob = CSng("7.94")
                            Dob = Dob + 1
                            Appl.PrgVer = Format((Dob / 100), "#0.00")
                            ' Format can produce a comma as the decimal separator under some
                            ' cultures, and this swaps it for a period.
                            If InStr(1, Appl.PrgVer, ",") Then Mid$(Appl.PrgVer, InStr(1, Appl.PrgVer, ","), 1) = "."
                            If LoadAppl(False, False) Then
                            End If
                        End If
                        If Rs("Priority").Value = 7 Then
                            Appl.RunCod = True
                            If LoadAppl(False, False) Then
                            End If
                        End If
                    End If
                    ' Only the first priority-6 row opens NewsKeim automatically; the Opened flag
                    ' blocks any later ones.
                    If Rs("Priority").Value = 6 And Opened Then
                        Opened = False
                        Recno.Text = (Rs("Record").Value)
                        NewsKeim.MdiParent = Main
                        NewsKeim.Show()

                    End If

                    ' Priority 7 and 8 rows are not listed. Listed rows stop at 200 so that RecNos
                    ' is never overrun.
                    If Rs("Priority").Value <= 6 Then
                        If Cnt > 199 Then Exit Do Else RecNos(Cnt) = (Rs("Record").Value)
                        NewsLst.Items.Add(Rs("Title").Value & " " & Rs("DateStart").Value)

                        Cnt = Cnt + 1
                    End If

                End If
                Rs.MoveNext()
            Loop


        End If

        Rs.Close()
        Cnx.Close()
        GoTo 2

1:
        If Rs.State <> ADODB.ObjectStateEnum.adStateClosed Then Rs.Close()
        If Cnx.State <> ADODB.ObjectStateEnum.adStateClosed Then Cnx.Close()
        ' After any failure, the open objects are closed and, if updates were running, they are
        ' paused through the same toggle the user clicks.
        If OnOff Then IntImg_Click(IntImg, New System.EventArgs())
2:
        On Error GoTo 0
        Rs = Nothing
        Cnx = Nothing
    End Sub

    Private Sub RefImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RefImg.Click

        GetNews()

    End Sub

    Private Sub MinButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MinButton.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub MaxButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MaxButton.Click
        ' This button closes the form, which runs FormClosing and stops the timer.
        Me.Close()
    End Sub
End Class
