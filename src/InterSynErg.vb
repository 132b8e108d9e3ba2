' Logs into the e-services site with the company's credentials and fills its Synergasia forms from
' employee rows read through MisCon, one browser event at a time. On Load, the form builds and
' opens the employee query and starts navigation. Each later DocumentComplete advances the shared
' counters YekaCod (login, then home page) and FrstTm (form steps) by one step. Wfash picks the
' path: at 0 the user presses SendBut so SendOneA enters hours for the next row; otherwise each
' employee-grid row is clicked in turn and SendOneB fills pay amounts. WebBr(1) takes pop-up
' windows and PDFs, and closing the form logs out first.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class InterSynErg
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Employee rows for company Wcode, opened read-only and static in Load. SendOneA walks it
    ''' forward with MoveNext, while SendOneB rewinds and searches it by Afm.
    ''' </summary>
    Private Rslt As New ADODB.Recordset
    ''' <summary>
    ''' Per-employee period rows, opened and closed again within each SendOneA call.
    ''' </summary>
    Private Drslt As New ADODB.Recordset
    ''' <summary>
    ''' Session token cut from the login URL, used to build the Synergasia page address inside the
    ''' same session.
    ''' </summary>
    Private UniqeCon As String
    ''' <summary>
    ''' Step counter for the Synergasia page, from 0 up to 8. Each DocumentComplete on that page
    ''' runs the step for the current value and then, in most cases, increments it.
    ''' </summary>
    Private FrstTm As Byte
    ''' <summary>
    ''' 0 shows WebBr(0) (site), 1 shows WebBr(1) (pop-ups/PDF); FixOrder applies it and PrtBut only
    ''' prints at 0.
    ''' </summary>
    Private Zord As Byte
    ''' <summary>
    ''' Login progress: 0 before the login form is submitted, 1 after, 2 after the Synergasia page
    ''' has been requested.
    ''' </summary>
    Private YekaCod As Byte
    ''' <summary>
    ''' 1-based index into the rows of the employee grid. It is read and advanced in FrstTm step 7
    ''' when Wfash is not 0.
    ''' </summary>
    Private Row As Integer
    ''' <summary>
    ''' First 9 characters of the grid row's text as read in step 7; SendOneB matches it against the
    ''' first 9 characters of field 0.
    ''' </summary>
    Private Afm As String
    ''' <summary>
    ''' Set before the logout click in FormClosing; once true, every later FormClosing jumps
    ''' straight to Payend.
    ''' </summary>
    Private DispOk As Boolean
    ''' <summary>
    ''' Array view of the two designer browsers so code can index them; filled in Load before
    ''' anything navigates.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser
    '
    Private Sub InterSynErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Load reports an empty query with ErrMess but leaves the form open, so the first
        ' activation closes it instead.
        If Rslt.RecordCount <= 0 Then
            Exodos()
        End If
    End Sub
    '
    Private Sub InterSynErg_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A close that happens during or after the logout must not click logout again or close
        ' Rslt a second time.
        If DispOk Then GoTo Payend
        If Not Rslt.RecordCount = 0 Then
            ' Logout is attempted only when WebBr(0) is on neither form of the login page, that
            ' is, inside a session. Both checks match the 29-character site prefix with a fixed
            ' suffix.
            If Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                Dim UsDoc As MSHTML.HTMLDocument = WebBr(0).Document
                Dim LogoBut As MSHTML.HTMLAnchorElement
                If Not UsDoc Is Nothing Then LogoBut = UsDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                ' The Delay after the click gives the logout request time before Rslt is closed
                ' and the form disposed.
                If Not LogoBut Is Nothing Then LogoBut.click()
                Lbmodule.Delay(3)
            End If
        End If
        '
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        MyBase.Dispose()
Payend:
    End Sub
    '
    Private Sub Exodos()
        ' BeginInvoke defers Close until the current handler (Activated or a key press) has
        ' returned, instead of closing the form from inside it.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    '
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Escape is reported as handled and the close is deferred through Exodos.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
    '
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    '
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
    '
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing applies only to the site page; while the PDF browser is in front the button is
        ' disabled by FixOrder.
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub
    '
    Private Sub SendBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SendBut.Click
        ' Manual sending exists only for Wfash 0; Load hides the button otherwise.
        If Wfash = 0 Then
            SendOneA()
        End If
    End Sub
    '
    Private Sub InterSynErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        If KeyCode = Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub
    '
    Private Sub InterSynErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        '
        ReDim WebBr(1)
        WebBr(0) = WebBr0
        WebBr(1) = WebBr1
        '
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        '
        UniqeCon = ""
        Row = 1
        Afm = ""
        '
        SendBut.Visible = (Wfash = 0)
        Zord = 0
        ' FixOrder runs before anything has loaded so the site browser is on top from the start.
        FixOrder()
        '
        Dim Insstr As String = "Select Eafm,Eorario,Ypo.Ypar,E45,CikaCode,CikaPass,Company.Lmemo,Company.Yafm,(Select DpHours From ErgEnerg Where ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Left(Dapenerg,6)='" & Year(Sdate) & StrDup(2 - VB.Len(Trim(CStr(Wmon))), "0") & Trim(CStr(Wmon)) & "' And Dtype=1),Ecode,Eepon,Eonoma,Eamk,EtrapYpo,EypalOrom,EtrapLog From (Ergaz Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(Trim(Wcode), "'", "''") & "'"
        '
        If Not Trim(EntRst) = "" Then
            Dim i As Integer = 1
            Insstr = Insstr & " And ("
            Do
                Insstr = Insstr & "Ergaz.Ecode='" & Replace(Trim(Mid(EntRst, i, 10)), "'", "''") & "' Or "
                i = i + 10
            Loop While i < Len(EntRst)
            ' Drops the trailing "' Or " (5 characters) left by the last pass, then restores the
            ' closing quote and paren.
            Insstr = VB.Left(Insstr, Len(Insstr) - 5) & "')"
        Else
            ' Without an explicit list, only employees with a Dtype 1 ErgEnerg row whose Dapenerg
            ' or Denerg starts with the selected year-month are taken.
            Insstr = Insstr & " And Exists (Select Ecode From ErgEnerg Where ((Left(Dapenerg,6)='" & Year(Sdate) & StrDup(2 - VB.Len(Trim(CStr(Wmon))), "0") & Trim(CStr(Wmon)) & "') Or (Left(Denerg,6)='" & Year(Sdate) & StrDup(2 - VB.Len(Trim(CStr(Wmon))), "0") & Trim(CStr(Wmon)) & "')) And ErgEnerg.Ccode=Ergaz.Ccode And ErgEnerg.Ecode=Ergaz.Ecode And Dtype=1)"
        End If
        '
        Rslt.Open(Insstr, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not Rslt.RecordCount <= 0 Then
            ' The current row starts at the first employee; SendOneA and the login step read from
            ' it.
            Rslt.MoveFirst()
            SendData()
        Else
            ' Closing is left to the Activated handler, which sees RecordCount 0.
            ErrMess(18, "", "", 0)
        End If
    End Sub
    '
    Private Sub InterSynErg_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Skipped while minimized, when the client area is empty and the heights would go
        ' negative.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        '
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        '
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        '
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub
    '
    Private Sub SendData()
        On Error GoTo ErrLab1
        ' Only starts navigation; logging in and every later step happen in WebBr_DocumentComplete
        ' as pages finish loading.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        Exit Sub
ErrLab1:
        ' A navigation failure is shown and the form closes, since no later step can run without
        ' the site.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
    End Sub
    '
    Private Sub FixOrder()
        ' z-order alone decides which of the two overlapping browsers is seen; printing is allowed
        ' only for the site page.
        Select Case Zord
            Case 0
                WebBr(0).BringToFront()
                WebBr(1).SendToBack()
                PrtBut.Enabled = True
            Case 1
                WebBr(0).SendToBack()
                WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub
    '
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        ' Fires for every document and frame in either browser; the checks below go by
        ' WebBr(0).LocationURL, not by this URL, except for the final login check.
        Dim URL As String = eventArgs.uRL.ToString
        Dim Itmrslt As New ADODB.Recordset
        Dim TmpHt As MSHTML.HTMLDocument
        '
        If URL = "javascript:false" Then
            Exit Sub
        End If
        ' From here an error in any step is passed over by Resume Next, and execution goes on with
        ' the following statement.
        On Error GoTo ErrLab1
        ' The PDF print page loads into the pop-up browser and must not advance the site steps.
        If InStr(1, URL, "Support/SynergasiaPrintPDF") Then GoTo ExitSub
        '
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod = YekaCod + 1
            ' The 24 characters after the 29-character prefix are the session token; the
            ' Synergasia check later looks for its suffix at position 54 (29 + 24 + 1).
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            TmpHt = WebBr(0).Document
            TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(4).Value)
            TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(5).Value)
            ' The second character of the company's Lmemo field decides whether the extra login
            ' checkbox is ticked.
            If Val(Mid(Rslt.Fields(6).Value, 2, 1)) = 1 Then
                Dim TmpInpt As MSHTML.HTMLInputElement
                TmpInpt = TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                TmpInpt.click()
            End If
            '
            Dim TmpInp As MSHTML.HTMLInputElement
            TmpInp = TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            TmpInp.click()
        End If
        '
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod = YekaCod + 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/Synergasia.aspx")
        End If
        '
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Mid(WebBr(0).LocationURL, 54, 26) = "))/Support/Synergasia.aspx" Then
            Select Case FrstTm
                Case 0 To 2
                    If FrstTm = 0 Then
                        ' Step 0 selects Ypo.Ypar when Wfash is 0, else "0"; step 1 writes 93 or
                        ' 98 into the list, depending on Wfash.
                        WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$SynergasiaView$PararthmaSelection$PararthmaListEdit").Value = IIf(Wfash = 0, Val(Trim(Rslt.Fields(2).Value)), "0")
                    End If
                    If FrstTm = 1 Then
                        If Wfash = 0 Then
                            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$SynergasiaView$SKYpobolesList").Value = 93
                        Else
                            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$SynergasiaView$SKYpobolesList").Value = 98
                        End If
                    End If
                    FrstTm = FrstTm + 1
                Case 3, 4
                    ' Step 3 sets the month only for Wfash 0 and only for Wmon 6 to 12; any other
                    ' month leaves the list as it is.
                    If FrstTm = 3 Then
                        If Wfash = 0 Then
                            Select Case Val(Wmon)
                                Case 6 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "June"
                                Case 7 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "July"
                                Case 8 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "August"
                                Case 9 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "September"
                                Case 10 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "October"
                                Case 11 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "November"
                                Case 12 : WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasia$StoixeiaSynergasiaView$MonthList").Value = "December"
                            End Select
                            ' DoEvents lets the browser handle the change before the tab click
                            ' below.
                            System.Windows.Forms.Application.DoEvents()
                        End If
                        TmpHt = WebBr(0).Document
                        Dim LogoBut As MSHTML.HTMLAnchorElement
                        ' The tab element is expected to exist; if it is missing, the error jumps
                        ' to Resume Next.
                        LogoBut = TmpHt.getElementById("StoixeiaSynergasiaEkproswpouTabId")
                        LogoBut.click()
                        System.Windows.Forms.Application.DoEvents()
                        ' The representative's Yafm is entered and checked only when the company
                        ' has one.
                        If Not Trim(Rslt.Fields(7).Value) = "" Then
                            TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasiaEkproswpou$StoixeiaSynergasiaEkproswpouView$CheckAfmProswpoyEdit").item(0).Value = Trim(Rslt.Fields(7).Value)
                            TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasiaEkproswpou$StoixeiaSynergasiaEkproswpouView$CheckAfmProswpoyEdit").item(0).Focus()
                            TmpHt.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$StoixeiaSynergasiaEkproswpou$StoixeiaSynergasiaEkproswpouView$CheckAfmProswpoyButton").item(0).Click()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If
                    FrstTm = FrstTm + 1
                Case 5, 6
                    If FrstTm = 5 Then
                        ' With Wfash 1 the employees tab is opened and the add-from-phase-A button
                        ' clicked only on the first pass (Row 1); with Wfash 0 the tab is opened
                        ' each time.
                        If Wfash = 0 Or (Wfash = 1 And Row = 1) Then
                            '
                            TmpHt = WebBr(0).Document
                            Dim LogoBut As MSHTML.HTMLAnchorElement
                            LogoBut = TmpHt.getElementById("ErgazomenoiTabId")
                            LogoBut.click()
                            If Wfash = 1 And Row = 1 Then
                                WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$SynergasiaTab$_ctl2$ErgazomenoiSynergasiaTab$AddFromPhaseAButton").Click()
                            End If
                            System.Windows.Forms.Application.DoEvents()
                        End If
                        If Wfash = 0 Then
                            ' For Wfash 0 this opens an empty employee entry for SendOneA to fill.
                            TmpHt.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_AddButton").click()
                            System.Windows.Forms.Application.DoEvents()
                        End If
                    End If
                    FrstTm = FrstTm + 1
                Case 7
                    ' FrstTm is set to 8 before any click, so the completion caused by the click
                    ' runs step 8 and not this step again.
                    FrstTm = 8
                    If Wfash = 0 Then
                        SendOneA()
                    Else
                        ' Exit Do makes the body run once per call; Row keeps its value between
                        ' calls, so each pass handles a single grid row.
                        Do
                            Afm = ""
                            ' Row text begins with a one-character lead for rows up to 9, so the
                            ' 9-character Afm starts at position 2. For rows 10 to 99 it starts at
                            ' 3 unless the first character is a space.
                            If Row <= 9 Then
                                Afm = Mid(WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows(Row).innertext, 2, 9)
                            End If
                            If Row >= 10 And Row <= 99 Then
                                If Not Mid(WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows(Row).innertext, 1, 1) = " " Then
                                    Afm = Mid(WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows(Row).innertext, 3, 9)
                                Else
                                    Afm = Mid(WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows(Row).innertext, 2, 9)
                                End If
                            End If
                            ' Only a row that yields a full 9-character Afm is clicked; the click
                            ' reloads the page and leads to step 8. Any other row just advances
                            ' Row.
                            If Len(Afm) = 9 Then
                                WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows(Row).Cells(1).All(0).Click()
                            End If
                            Row = Row + 1
                            Exit Do
                        Loop Until Row > WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_" & "SynergasiaTab__ctl2_ErgazomenoiSynergasiaTab_ErgazomenosSynergasiaGridControl_Grid_Grid").Rows.Length - 1
                    End If
                ' With Wfash 1, FrstTm goes back to 6, so the next completions pass through step 6
                ' and then step 7, which reads the next row. SendOneB fills the row just opened.
                Case 8
                    If Wfash = 1 Then
                        FrstTm = 6
                        SendOneB()
                    End If

            End Select
        End If
        '
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If
ExitSub:
        Exit Sub
ErrLab1:
        ' Any failed step (missing element, null document) is skipped and the handler continues
        ' with the next statement.
        Resume Next
    End Sub
    '
    Private Sub SendOneA()
        Dim klid As Byte
        Dim leksi As Single
        Dim glog(1) As Date
        On Error GoTo ErrLabSend
        '
        If Rslt.EOF Then
            SendBut.Enabled = False
            Exit Sub
        End If
        '
        If Trim(WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$AfmErgazomenosEdit").Value) = "" Then
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$AfmErgazomenosEdit").Focus()
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$AfmErgazomenosEdit").Value = Trim(VB.Left(Rslt.Fields(0).Value, 9))
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$AMKAEdit").Value = Rslt.Fields(12).Value
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$EponymoEdit").Value = Rslt.Fields(10).Value
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$OnomaEdit").Value = Rslt.Fields(11).Value
        End If
        '
        CntDH(Rslt.Fields(1).Value, klid, leksi, Rslt.Fields(3).Value) 'ekv.wres
        '
        WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_WeekHoursEdit").focus()
        WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_WeekHoursEdit").Value = CStr(leksi)
        WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$WeekHoursEdit").Value = CStr(leksi)
        WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_WeekHoursEdit_p").Value = CStr(leksi)
        System.Windows.Forms.Application.DoEvents()
        WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ReducedHoursEdit").focus()
        ' Reduced hours are leksi scaled by (10000 - field 8) / 10000 and truncated: leksi 40 with
        ' field 8 at 2500 gives Int(30) = 30.
        WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ReducedHoursEdit").Value = CStr(Int(leksi * ((10000 - Rslt.Fields(8).Value) / 10000)))
        WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$ReducedHoursEdit").Value = CStr(Int(leksi * ((10000 - Rslt.Fields(8).Value) / 10000)))
        WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ReducedHoursEdit_p").Value = CStr(Int(leksi * ((10000 - Rslt.Fields(8).Value) / 10000)))
        System.Windows.Forms.Application.DoEvents()
        '
        Drslt.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Trim(Wcode), "'", "''") & "' And Ecode='" & Replace(Rslt.Fields(9).Value & "", "'", "''") & "' And Left(Denerg,6)>='" & Year(Sdate) & IIf(Val(Wmon) <= 9, "0" & CStr(Val(Wmon)), CStr(Val(Wmon))) & "' And Dtype=1 Order By Denerg", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Not Drslt.RecordCount <= 0 Then
            Drslt.MoveFirst()
            Do
                ' Stored dates are read as yyyymmdd and rebuilt as day/month/year text before
                ' CDate.
                glog(0) = CDate(Mid(Drslt.Fields(0).Value, 7, 2) & "/" & Mid(Drslt.Fields(0).Value, 5, 2) & "/" & Mid(Drslt.Fields(0).Value, 1, 4))
                glog(1) = CDate(Mid(Drslt.Fields(1).Value, 7, 2) & "/" & Mid(Drslt.Fields(1).Value, 5, 2) & "/" & Mid(Drslt.Fields(1).Value, 1, 4))
                ' The year and month are compared, so a period is used when the selected month lies
                ' between its start month and its end month.
                If Year(Sdate) * 100 + Val(Wmon) >= Year(glog(0)) * 100 + Month(glog(0)) And Year(Sdate) * 100 + Val(Wmon) <= Year(glog(1)) * 100 + Month(glog(1)) Then
                    WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_FromDateEdit").focus()
                    WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_FromDateEdit").Value = Format(glog(0), "dd/MM/yyyy")
                    WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$FromDateEdit").Value = Format(glog(0), "dd/MM/yyyy")
                    ' The _p input gets year-month-day with no zero padding followed by four zero
                    ' parts, e.g. the 2nd of March gives year-3-2-0-0-0-0.
                    WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_FromDateEdit_p").Value = CStr(Year(glog(0))) & "-" & CStr(Month(glog(0))) & "-" & CStr(VB.Day(glog(0))) & "-0-0-0-0"
                    System.Windows.Forms.Application.DoEvents()
                    WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ToDateEdit").focus()
                    WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ToDateEdit").Value = Format(glog(1), "dd/MM/yyyy")
                    WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$ToDateEdit").Value = Format(glog(1), "dd/MM/yyyy")
                    WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ToDateEdit_p").Value = CStr(Year(glog(1))) & "-" & CStr(Month(glog(1))) & "-" & CStr(VB.Day(glog(1))) & "-0-0-0-0"
                    Exit Do
                End If
                Drslt.MoveNext()
            Loop While Not Drslt.EOF
        End If
        Drslt.Close()
        ' The current row moves on only after the entry is filled, so the next SendBut press fills
        ' the next employee.
        Rslt.MoveNext()
        '
        If Rslt.EOF Then SendBut.Enabled = False
        On Error GoTo 0
Payend:
        Exit Sub
        '
ErrLabSend:
        ' Any error skips to the next statement, so Drslt.Close and MoveNext still run.
        Resume Next
    End Sub
    '
    Private Sub SendOneB()
        ' Amounts are summed over two pay records of the month (Kapod 0 and Kapod 6). The Integer
        ' totals round the Single results on each assignment.
        Dim apod As Lbprog.Kinrec
        Dim PrnApod As Integer
        Dim ZZApod As Integer
        Dim Parakrthseis As Integer
        Dim Pararejoden As Integer
        Dim FoundFrm As Boolean
        On Error GoTo eglabel
        PrnApod = 0
        Parakrthseis = 0
        Pararejoden = 0
        ZZApod = 0
        FoundFrm = False
        '
        apod.Initialize()
        ' The employee is looked up by the Afm read from the grid. If no row matches, Rslt ends at
        ' EOF and no field is filled.
        Rslt.MoveFirst()
        Do
            If VB.Left(Rslt.Fields(0).Value, 9) = Afm Then
                Exit Do
            End If
            Rslt.MoveNext()
        Loop While Not Rslt.EOF
        '
        If Not Rslt.EOF Then
            apod.Ccode = Trim(Wcode)
            apod.Ecode = Trim(Rslt.Fields(9).Value)
            apod.Ketos = Year(Sdate)
            apod.Kmonth = Val(Wmon)
            apod.Kapod = 0
            Lbprog.LoadKinKin(apod, False, False, True, True, False, False, False, False)
            Lbprog.CalcKinSums(apod)
            '
            Dim dlrg00_ As Single
            ' Days are Khmeres plus the KdtAsth parts times 100, over 1000: Khmeres 20000 with no
            ' KdtAsth gives 20.
            dlrg00_ = (apod.Khmeres + ((apod.KdtAsth(0) + apod.KdtAsth(1) + apod.KdtAsth(2) + apod.KdtAsth(3) + apod.KdtAsth(4) + apod.KdtAsth(5)) * 100)) / 1000
            If dlrg00_ <> 0 Then
                FoundFrm = True
                ' With fewer than 25 days Sapod is scaled up to 25 days: 20 days adds Sapod * 25 /
                ' 20.
                If dlrg00_ < 25 Then
                    Pararejoden = Pararejoden + apod.Sapod * 25 / dlrg00_
                Else
                    Pararejoden = Pararejoden + apod.Sapod
                End If
            End If
            '
            ZZApod = (apod.Sapod - apod.Skrat + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll) * (10000 - apod.KposMon) / 10000
            PrnApod = PrnApod + apod.Splhr + apod.Kdaneio + apod.Kprokat(0) + apod.Kprokat(1) + apod.Kprokat(2) + apod.Kprokat(3) + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll - ZZApod
            Parakrthseis = Parakrthseis + apod.Sapod - apod.Skrat + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll - ZZApod
            '
            apod.Ccode = Trim(Wcode)
            apod.Ecode = Trim(Rslt.Fields(9).Value)
            apod.Ketos = Year(Sdate)
            apod.Kmonth = Val(Wmon)
            apod.Kapod = 6
            Lbprog.LoadKinKin(apod, False, False, True, True, False, False, False, False)
            Lbprog.CalcKinSums(apod)
            ' The second record's days count only when the first record had none (FoundFrm false);
            ' its amounts are added to the totals either way.
            If apod.Khmeres <> 0 And Not FoundFrm Then
                If apod.Khmeres / 1000 < 25 Then
                    Pararejoden = Pararejoden + apod.Sapod * 25 / (apod.Khmeres / 1000)
                Else
                    Pararejoden = Pararejoden + apod.Sapod
                End If
            End If
            '
            ZZApod = (apod.Sapod - apod.Skrat + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll) * (10000 - apod.KposMon) / 10000
            PrnApod = PrnApod + apod.Splhr + apod.Kdaneio + apod.Kprokat(0) + apod.Kprokat(1) + apod.Kprokat(2) + apod.Kprokat(3) + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll - ZZApod
            Parakrthseis = Parakrthseis + apod.Sapod - apod.Skrat + apod.KergazXart + apod.KergazOga + apod.Kfmy(0) + apod.Kfmy(1) + apod.KeisfAll - ZZApod
            '
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ApodoxesEdit").focus()
            ' Totals are stored in hundredths: Pararejoden 123456 becomes 1234.56, shown with the
            ' locale's decimal separator.
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ApodoxesEdit").Value = Format(Pararejoden / 100, "######0.00")
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$ApodoxesEdit").Value = WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ApodoxesEdit").Value
            Dim leksi As String = Format(Pararejoden / 100, "######0.00")
            ' The _p input needs a dot, so a comma three places from the end is swapped: "1234,56"
            ' becomes "1234.56".
            If Mid(leksi, Len(leksi) - 2, 1) = "," Then Mid(leksi, Len(leksi) - 2, 1) = "."
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_ApodoxesEdit_p").Value = leksi
            System.Windows.Forms.Application.DoEvents()
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_KatharesApodoxesEdit").focus()
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_KatharesApodoxesEdit").Value = Format(Parakrthseis / 100, "######0.00")
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$KatharesApodoxesEdit").Value = WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_KatharesApodoxesEdit").Value
            leksi = Format(Parakrthseis / 100, "######0.00")
            If Mid(leksi, Len(leksi) - 2, 1) = "," Then Mid(leksi, Len(leksi) - 2, 1) = "."
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_KatharesApodoxesEdit_p").Value = leksi
            System.Windows.Forms.Application.DoEvents()
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_PosoApoErgodotiEdit").focus()
            WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_PosoApoErgodotiEdit").Value = Format(PrnApod / 100, "######0.00")
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$PosoApoErgodotiEdit").Value = WebBr(0).Document.Forms(0).All("igtxtctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_PosoApoErgodotiEdit").Value
            leksi = Format(PrnApod / 100, "######0.00")
            If Mid(leksi, Len(leksi) - 2, 1) = "," Then Mid(leksi, Len(leksi) - 2, 1) = "."
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_PosoApoErgodotiEdit_p").Value = leksi
            System.Windows.Forms.Application.DoEvents()
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$XarakthrismosList").focus()
            ' Field 14 picks the list value: 1 gives "Ypallhlos", anything else "Ergatis".
            If Rslt.Fields(14).Value = 1 Then
                WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$XarakthrismosList").Value = "Ypallhlos"
            Else
                WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$XarakthrismosList").Value = "Ergatis"
            End If
            System.Windows.Forms.Application.DoEvents()
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$BankNumberEdit").focus()
            WebBr(0).Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SynergasiaControl$ErgazomenoiSynergasiaTab$ErgazomenosSynergasia$ErgazomenosSynergasiaView$BankNumberEdit").Value = Rslt.Fields(15).Value
            System.Windows.Forms.Application.DoEvents()
            ' Field 15 fills the bank number and field 13 both bank-selection inputs; the
            ' mouseover then triggers the list's own handler.
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_BankSelection_ParameterHidden").Value = Trim(Rslt.Fields(13).Value)
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_BankSelection_ParameterList").Value = Trim(Rslt.Fields(13).Value)
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_BankSelection_ParameterList").focus()
            WebBr(0).Document.Forms(0).All("ctl00_ctl00_ContentHolder_ContentHolder_SynergasiaControl_ErgazomenoiSynergasiaTab_ErgazomenosSynergasia_ErgazomenosSynergasiaView_BankSelection_ParameterList").onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If
        Exit Sub

eglabel:
        ' Any failing step is skipped, so the remaining fields are still attempted.
        Resume Next
    End Sub
    '
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
        Dim URL As String = eventArgs.uRL.ToString
        '
        If InStr(1, URL, "PrintPDF") <> 0 Or InStr(1, URL, "pdf") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub
    '
    Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo Eglabel
        ' WebBr(1) is reset and given time before its Application object is handed back, so the
        ' site's pop-up opens inside it rather than in a separate window.
        WebBr(1).Navigate("about:blank")
        Lbmodule.Delay(5)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
Eglabel:
        Resume Next
    End Sub
    '
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When the pop-up closes, the site browser comes back to the front and WebBr(1) is cleared
        ' for the next pop-up.
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub
    '

End Class
