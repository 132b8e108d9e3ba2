' Automates a web form for one employee: the form reads that employee's record, logs an embedded
' browser into a web service and fills a support-program page from the record and from a pay
' calculation. Load runs the query and starts navigation. Each finished page load then enters
' WebBr_DocumentComplete, which acts as a step machine driven by the YekaCod and FrstTm counters
' and the browser's current URL. Popups and PDF pages go to a second browser, and Zord with
' FixOrder decides which of the two overlapping browsers is shown. On closing, the form clicks the
' site's logout link once, guarded by DispOk, and releases the query.
Option Strict Off
Option Explicit On
Imports System.Math
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
''' <summary>
''' Both browsers occupy the same rectangle, so only z-order decides which one the user sees and
''' whether printing is allowed.
''' </summary>
Public Class IntAitEnt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the single joined row for the selected employee. Later code reads it by column
	''' position: 0 Ecode, 1 Eafm, 2 Eamk, 4 Eonoma, 5 EonomPat, 6 EonomMht, 7 EhmGenDt, 8 Cmemo, 9
	''' ClogTrap, 10 Yafm, 11 Ypar, 12 CikaCode, 13 CikaPass, 14 Lmemo, 15 ThMhnAnerg, 16 ThFlags,
	''' 17 Ecalctype, 18 EypalOrom, 19 Eplhres, 20 Eweek, 21 Phmeres, 22 EamoibTekm, 23 Efull, 24
	''' EapolTyp, 25 Eorario, 26 E45.
	''' </summary>
	Private Rslt As Recordset = New Recordset
    Private Erslt As Recordset = New Recordset
    ''' <summary>
    ''' Working record for the pay calculation that is filled in the AmkaEdit step of the page
    ''' sequence.
    ''' </summary>
    Dim CalcKin As Kinrec
    ''' <summary>
    ''' The 24 characters that follow the 29-character URL prefix. They are reused to build the
    ''' support-program URL in the same session.
    ''' </summary>
    Private UniqeCon As String
    ''' <summary>
    ''' Counts page loads of the support-program page. Values 0 to 2 each set a few fields and wait
    ''' for the next load, 3 fills the rest, and 4 means done.
    ''' </summary>
    Dim FrstTm As Byte
    ''' <summary>
    ''' 0 shows WebBr(0), the site, with printing enabled. 1 shows WebBr(1), the popup or PDF view,
    ''' with printing disabled.
    ''' </summary>
    Dim Zord As Byte
    ''' <summary>
    ''' Login step counter: 0 before login, 1 after the credentials are submitted, 2 after the jump
    ''' to the support-program page. It stops each step from repeating when its page reloads.
    ''' </summary>
    Dim YekaCod As Byte
    Dim WebBr() As AxSHDocVw.AxWebBrowser
    ''' <summary>
    ''' Set once the logout has been attempted, so a later FormClosing returns at once.
    ''' </summary>
    Dim DispOk As Boolean

    ''' <summary>
    ''' Runs on every activation; the form closes itself only when Load found no employee row.
    ''' </summary>
    Private Sub IntAitEnt_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        If Rslt.RecordCount > 0 Then Exit Sub
        ' Closing is queued through BeginInvoke rather than done inside the Activated event
        ' itself.
        Exodos()
    End Sub
    Private Sub IntAitEnt_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim DocElSoft4 As MSHTML.HTMLDocument
        ' Once DispOk is set the handler returns before any logout or cleanup, so those run on the
        ' first closing pass only.
        If DispOk Then
            Exit Sub
        End If
        If Rslt.RecordCount <> 0 Then
            If ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") _
                              Or (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f")) = 0 Then
                ' DispOk is set before the logout click, so the navigation and closing this may
                ' trigger do not repeat the logout.
                DispOk = True
                DocElSoft4 = WebBr(0).Document
                Dim MyLink As MSHTML.HTMLAnchorElement = DocElSoft4.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If MyLink IsNot Nothing Then MyLink.click()
                ' Delay(3) gives the logout request time to go out before the form and its browser
                ' are disposed.
                Delay(3)
            End If
        End If
        ' State 1 is adStateOpen; closing a recordset that never opened would raise an error.
        If Rslt.State() = 1 Then
            Rslt.Close()
        End If
        Rslt = Nothing
        MyBase.Dispose()
    End Sub
    Private Sub Exodos()
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    ''' <summary>
    ''' Escape returns True, so the key is consumed, and the form is closed through the queued
    ''' Exodos. Any other key returns False without going through the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then 'ESC Key
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing applies only to the site view. The Enabled state set in FixOrder keeps the
        ' button off while the PDF view is shown.
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            ' PROMPTUSER opens the print dialog instead of printing straight away.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub
    Private Sub IntAitEnt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyAscii As Short = CShort(eventArgs.KeyCode)
        Select Case KeyAscii
            Case Keys.Escape 'ESC Key
                ' Handled is a Boolean, so the 1 is converted to True.
                eventArgs.Handled = 1
                Me.Close()
        End Select
    End Sub
    Private Sub IntAitEnt_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim WebBr10 As String, s(2) As String
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        ' WebBr(0) is the site browser and WebBr(1) takes popups and PDFs; the other handlers use
        ' the array instead of the control names.
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        ' The form is sized to 4/5 of the Main form. For example, at 15 twips per pixel a 1000 px
        ' wide Main gives 15000 twips × 4/5 = 12000 twips, which is 800 px.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        ' Height adds the button row plus 40 twips of margin. For a 750 px Main and a 23 px
        ' button: 11250×4/5 + 345 + 40 = 9385 twips, about 626 px.
        Me.Height = VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Main.Height) * 4 / 5) + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        UniqeCon = ""
        Zord = 0
        ' Shows the site browser first and enables printing before any page loads.
        FixOrder()
        ' Gcode(11) holds Ccode in characters 1–10 and Ecode in 11–20. Each is trimmed and has its
        ' quotes doubled before going into the SQL. A static cursor is used so RecordCount is
        ' reliable for the checks in Activated and FormClosing.
        Rslt.Open("Select Ergaz.Ecode,Eafm,Eamk,Eepon,Eonoma,EonomPat,EonomMht,EhmGenDt,Cmemo,ClogTrap,Yafm,Ypar,CikaCode,CikaPass,Lmemo,ThMhnAnerg,ThFlags,Ecalctype,EypalOrom,Eplhres,Eweek,Phmeres,EamoibTekm,Efull,EapolTyp,Eorario,E45 From ((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join ErgRest On Ergaz.Ccode=ErgRest.Ccode And Ergaz.Ecode=ErgRest.Ecode  Where Ergaz.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ergaz.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rslt.RecordCount > 0 Then
            Rslt.MoveFirst()
            ' Rslt(0) is Ergaz.Ecode; the year comes from Sdate.
            LoadDtComp(Rslt(0).Value, Year(Sdate))
            SendData()
        Else
            ' With no row, RecordCount stays 0 and the Activated handler then closes the form.
            ErrMess(99, "", "", 0)
        End If
    End Sub
    Private Sub IntAitEnt_Resize(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Resize
        ' Minimised, sizing would give zero or negative heights.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Each browser fills the client area except a bottom strip of the button height plus 40
        ' twips. Both get identical bounds, so they overlap completely.
        WebBr0.Top = 0 : WebBr0.Left = 0 : WebBr0.Width = ClientRectangle.Width : WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0 : WebBr1.Left = 0 : WebBr1.Width = ClientRectangle.Width : WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' The three buttons sit 20 twips above the bottom edge, inside the strip left free by the
        ' browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub
    Private Sub SendData()
        On Error GoTo errhand
        ' Only the start page is requested here; every later step is driven from DocumentComplete.
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        Exit Sub
errhand:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' A failed navigation closes the form, because nothing else could advance the sequence.
        Me.Close()
        On Error GoTo 0
    End Sub
    Private Sub FixOrder()
        ' Only z-order changes here; both browsers keep their content.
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
    ''' <summary>
    ''' Fires for every frame and document in both browsers. The steps are chosen by
    ''' WebBr(0).LocationURL plus the YekaCod and FrstTm counters, not by which browser raised the
    ''' event. With Resume Next, a missing element or field error skips that statement and the
    ''' sequence carries on.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr1.DocumentComplete, WebBr0.DocumentComplete
        Dim DocElSoft As MSHTML.HTMLDocument
        Dim Src As String
        Dim forik As Integer, xron As Integer
        Dim pzero As Byte, pdoro As Single
        Dim ergasim As Recordset = New Recordset
        Src = eventArgs.uRL.ToString()
        If Src = "javascript:false" Then
            Exit Sub
        End If
        On Error GoTo errhand
        ' Loads of the PDF print pages must not run any step of the form-filling sequence.
        If InStr(1, Src, "AnaggeliesPrintPDF") <> 0 Then Exit Sub
        ' The login form shows up at the URL carrying ReturnUrl. YekaCod limits it to one attempt,
        ' so a failed login that reloads this page does not resubmit.
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            ' Characters 30–53 are the 24 characters right after the 29-character prefix.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            DocElSoft = WebBr(0).Document
            DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt(12).Value)
            DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt(13).Value)
            ' The UsePararthmaBox checkbox is clicked only when the second character of Lmemo is
            ' the digit 1.
            If Val(Mid(Rslt(14).Value, 2, 1)) = 1 Then DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0).click()
            Dim MyLink As MSHTML.HTMLInputElement = DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            MyLink.click()
        End If
        ' After login the default page loads. The code moves straight on to the support-program
        ' page using the saved UniqeCon, once only.
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Support/SupportEmploymentProgram.aspx")
        End If
        If (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 40) = "))/Support/SupportEmploymentProgram.aspx") And FrstTm < 7 Then
            ' Loads 0, 1 and 2 each set some fields and return to wait for the next load of the
            ' same page. Load 0 sets the PararthmaListEdit list from Ypar. Load 1 sets the two
            ' lists and the first 9 characters of Eafm. Load 2 only advances the count.
            If FrstTm <= 2 Then
                DocElSoft = WebBr(0).Document
                If FrstTm = 0 Then DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt(11).Value))
                If FrstTm = 1 Then
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$ProgrammaOAEDSelectionList").item(0).Value = 81
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$SKYpobolesList").item(0).value = 106
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$AfmErgazom").item(0).value = Trim(Strings.Left(Rslt(1).Value, 9))
                End If
                FrstTm += 1
                Exit Sub
            ElseIf FrstTm = 3 Then
                    DocElSoft = WebBr(0).Document
                    FrstTm += 1
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$AmkaEdit").item(0).value = Trim(Rslt(2).Value)
                    ' Each value is followed by focus and DoEvents, which lets the page's scripts
                    ' react before the next field is set.
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$AmkaEdit").item(0).focus()
                    Application.DoEvents()
                ' The EponimoBox field goes through FindWebFld with Rslt and 24.
                FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$EponimoBox", 24)
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaBox").item(0).value = Trim(Rslt(4).Value)
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaBox").item(0).focus()
                Application.DoEvents()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaPateraBox").item(0).value = Trim(Rslt(5).Value)
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaPateraBox").item(0).focus()
                Application.DoEvents()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaMiterasBox").item(0).value = Trim(Rslt(6).Value)
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$OnomaMiterasBox").item(0).focus()
                Application.DoEvents()
                ' EhmGenDt is taken as day, month, year in characters 1–2, 3–4 and 5–8 and
                ' rewritten with slashes. For example, 15031980 becomes 15/03/1980.
                DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_DateBirthEdit").item(0).value = Mid(Rslt(7).Value, 1, 2) & "/" & Mid(Rslt(7).Value, 3, 2) & "/" & Mid(Rslt(7).Value, 5, 4)
                DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_DateBirthEdit").item(0).focus()
                Application.DoEvents()
                ' The full Ergaz row is needed because LoadKinErg and GetApodoxes read it by
                ' column position, such as 1, 58 and 103.
                ergasim.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount > 0 Then
                    ' The pay calculation and the two amount fields are skipped when column 103
                    ' equals 3.
                    If ergasim(103).Value <> 3 Then
                        CalcKin.Initialize()
                        CalcKin.Ccode = ergasim("Ccode").Value
                        CalcKin.Ecode = ergasim(1).Value
                        CalcKin.Ketos = Year(Sdate)
                        CalcKin.Kmonth = Month(Sdate)
                        CalcKin.Kapod = 0
                        LoadKinErg(CalcKin, ergasim, True, False, True, False, False)
                        ' Iproslipsi(0) and Iapoxorisi(0) are read as YYYYMMDD. When either falls
                        ' in the month of Sdate, the start is clamped to day 01 and the end to
                        ' that month's last day from GetMaxMonthDay.
                        If Val(Mid(CalcKin.Iproslipsi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) = CalcKin.Kmonth Then
                            Mid(CalcKin.Iproslipsi(0), 7, 2) = "01"
                        End If
                        If Val(Mid(CalcKin.Iapoxorisi(0), 1, 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) = CalcKin.Kmonth Then
                            Mid(CalcKin.Iapoxorisi(0), 7, 2) = GetMaxMonthDay(CalcKin.Ketos, CalcKin.Kmonth)
                        End If
                        InitMisth(CalcKin, ergasim, True, True, False)
                        CalcMis(CalcKin, 1, False, False, False)
                        CalcKinSums(CalcKin)
                        ' pzero and pdoro are assigned only by this call. Later, pzero = 6 blocks
                        ' the Case 0 scaling and pdoro multiplies the amounts.
                        CntDH(Rslt(25).Value, pzero, pdoro, Rslt(26).Value)
                        forik = 0 : xron = 0
                        ' forik is reset first because GetApodoxes receives it as an argument and
                        ' the code below reads it afterwards.
                        GetApodoxes(ergasim, Year(Sdate), 0, Month(Sdate), 0, ergasim(58).Value, "", "", 0, 0, 0, "", "", forik)
                        ergasim.Close()
                        ' The rows are ordered by year and month, so stepping back from the last
                        ' row finds the most recent one at or before the month of Sdate.
                        ergasim.Open("Select * From ErgIst Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' And Ietos<=" & Year(Sdate) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                        If ergasim.RecordCount > 0 Then
                            ergasim.MoveLast()
                            Do
                                ' And binds tighter than Or here, so the test reads (same year and
                                ' month reached) or (earlier year).
                                If Year(Sdate) = ergasim(2).Value And Month(Sdate) >= ergasim(3).Value Or Year(Sdate) > ergasim(2).Value Then
                                    ' The branch depends on EypalOrom. Only values 0 and 1 assign
                                    ' xron, and if no row qualifies xron stays 0.
                                    Select Case Rslt(18).Value
                                        Case 0
                                            If Rslt(17).Value = 0 And Rslt(22).Value = 0 And Not pzero = 6 And (Rslt(19).Value = 0 Or (Rslt(19).Value = 1 And Rslt(23).Value = 0 And Rslt(20).Value <= 2)) Then
                                                ' Scales by 100/120 and keeps two decimals. For
                                                ' example, forik 150000 gives 1250.00 × 100 =
                                                ' 125000.
                                                forik = Round(forik / 120, 2) * 100
                                            End If
                                            ' Column 5 is divided by 1000. For example, 125000 /
                                            ' (25000/1000) = 5000.
                                            xron = RoundNum(forik / (ergasim(5).Value / 1000), 0)
                                        Case 1
                                            If Rslt(20).Value <> 0 And Rslt(21).Value < 2500 Then
                                                ' Scales to a 5-part basis using Eweek. For Eweek 4
                                                ' and column 5 = 25000: 100000 × 5/4 = 125000, and
                                                ' 125000/25 = 5000.
                                                xron = RoundNum(((forik * (5 / Rslt(20).Value)) / (ergasim(5).Value / 1000)), 0) 'Allagh etwn me baash pleires symfwna me thn hom. apascholhsh
                                            Else
                                                If Rslt(23).Value = 1 And Rslt(19).Value = 1 Then
                                                    ' pdoro is rounded to one decimal before being
                                                    ' multiplied by 4.166.
                                                    xron = RoundNum(forik / ((RoundNum(pdoro * 10, 0) / 10) * 4.166), 0)
                                                Else
                                                    xron = RoundNum((forik / (ergasim(5).Value / 1000)), 0)
                                                End If
                                            End If
                                    End Select
                                    Exit Do
                                End If
                                ergasim.MovePrevious()
                            Loop Until ergasim.BOF
                        End If
                        ' Turns xron back into an amount using pdoro and a factor of 4.333 or
                        ' 4.166. For example, pdoro 8 and xron 5000 with Case 0 give 8 × 5000 ×
                        ' 4.333 = 173320. Under Case 1, when Efull and Eplhres are both 1, forik
                        ' keeps the value computed above.
                        Select Case Rslt(18).Value
                            Case 0
                                forik = RoundNum(pdoro * xron * 4.333, 0)
                            Case 1
                                If Rslt(23).Value <> 1 Or Rslt(19).Value <> 1 Then forik = RoundNum(pdoro * xron * 4.166, 0)
                            Case 2
                                If Rslt(24).Value = 0 Then
                                    forik = RoundNum(pdoro * xron * 4.166, 0)
                                Else
                                    forik = RoundNum(pdoro * xron * 4.333, 0)
                                End If
                        End Select
                        DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit1").item(0).focus()
                        ' Amounts are kept in hundredths and shown with two decimals in the
                        ' current culture. For example, 173320 becomes 1,733.20. The same text
                        ' goes to the igtxt, the $-named and the _p element of the control.
                        DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit1").item(0).value = Format((forik / 100), "#,##0.00")
                        DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$SdcWebNumericEdit1").item(0).value = Format((forik / 100), "#,##0.00")
                        DocElSoft.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit1_p").item(0).value = Format((forik / 100), "#,##0.00")
                        DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit2").item(0).focus()
                        ' The second amount is Sapod minus Skrat plus both Kfmy entries and
                        ' KeisfAll, divided by 100 like the first.
                        DocElSoft.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit2").item(0).value = Format((CalcKin.Sapod - CalcKin.Skrat + CalcKin.Kfmy(0) + CalcKin.Kfmy(1) + CalcKin.KeisfAll) / 100, "#,##0.00")
                        DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$SdcWebNumericEdit2").item(0).value = Format((CalcKin.Sapod - CalcKin.Skrat + CalcKin.Kfmy(0) + CalcKin.Kfmy(1) + CalcKin.KeisfAll) / 100, "#,##0.00")
                        DocElSoft.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_SupportEmploymentProgramControl_SupportEmploymentProgramView_SdcWebNumericEdit2_p").item(0).value = Format((CalcKin.Sapod - CalcKin.Skrat + CalcKin.Kfmy(0) + CalcKin.Kfmy(1) + CalcKin.KeisfAll) / 100, "#,##0.00")
                    End If
                End If
                ergasim.Close()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$DropDownList1").item(0).focus()
                ' DropDownList1 is set to "True" only when ThMhnAnerg is at least 12 and the sixth
                ' character of ThFlags is "1". For example, ThMhnAnerg 14 with ThFlags "000001"
                ' gives "True".
                If Rslt(15).Value >= 12 And (Mid(Rslt(16).Value, 6, 1) = "1") Then
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$DropDownList1").item(0).value = "True"
                Else
                    DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$DropDownList1").item(0).value = "False"
                End If
                ' The first three characters of Cmemo go into both the hidden parameter and the
                ' visible list. The focus and onmouseover calls then run the list's own page
                ' handlers.
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterHidden").item(0).value = Trim(Strings.Left(Rslt(8).Value, 3))
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterList").item(0).value = Trim(Strings.Left(Rslt(8).Value, 3))
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterList").item(0).focus()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$BankSelectionSelection$ParameterList").item(0).onmouseover()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$IBANBox").item(0).focus()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$IBANBox").item(0).value = Trim(Rslt(9).Value)
                Application.DoEvents()
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$CheckAfmProswpoyEdit").item(0).value = Strings.Left(Rslt(10).Value, 9)
                Application.DoEvents()
                ' Clicking the check button is the last automated action. The user then reviews
                ' and submits the page.
                DocElSoft.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SupportEmploymentProgramControl$SupportEmploymentProgramView$CheckAfmProswpoyButton").item(0).click()
            End If
        End If
        ' Src here is the URL of the finished load, not the browser location. A plain login page
        ' without ReturnUrl, such as the one reached after logout, closes the form.
        If (Strings.Left(Src, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(Src, 13) = "))/login.aspx") Then
            Me.Close()
        End If
        Exit Sub
errhand:
        ' Resume Next continues after the failing statement, so one failed step does not stop the
        ' remaining fields from being filled.
        Resume Next
        On Error GoTo 0
    End Sub
    Private Sub WebBr_BeforeNavigate2(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_BeforeNavigate2Event) Handles WebBr1.BeforeNavigate2, WebBr0.BeforeNavigate2
        Dim Src As String
        Src = eventArgs.uRL.ToString()
        ' Navigation to a PDF print URL in either browser switches the view to WebBr(1) and
        ' disables printing.
        If InStr(1, Src, "PrintPDF") <> 0 Or InStr(1, Src, "SygkentrwtikhPararthmatosPrintAnaggeliesPDF") <> 0 Then
            Zord = 1
            FixOrder()
        End If
    End Sub
     ''' <summary>
     ''' Requests from the site to open a new window are redirected into WebBr(1). It is first given
     ''' a blank page, then after Delay(5) its Application object is returned in ppDisp, so the
     ''' popup renders inside the form.
     ''' </summary>
     Private Sub Webbr_NewWindow2(ByVal ppDisp As Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_NewWindow2Event) Handles WebBr0.NewWindow2
        On Error GoTo errhand
        WebBr(1).Navigate("about:blank")
        Delay(5)
        eventArgs.ppDisp = WebBr(1).Application
        On Error GoTo 0
        Exit Sub
errhand:
        ' If WebBr(1) is not ready and handing it over fails, the error is skipped and the window
        ' request goes ahead without it.
        Resume Next
    End Sub
    Private Sub WebBr_WindowClosing(ByVal eventSender As System.Object, ByVal eventargs As AxSHDocVw.DWebBrowserEvents2_WindowClosingEvent) Handles WebBr0.WindowClosing, WebBr1.WindowClosing
        ' When a script in WebBr0 or in the popup in WebBr1 closes its window, the site view comes
        ' back to the front and WebBr1 is cleared.
        Zord = 0
        FixOrder()
        WebBr(1).Navigate("about:blank")
    End Sub
End Class
