' Builds an XML file of per-employee amounts for one company, then drives the embedded browser
' through a remote site's login. Load runs a joined query into Rslt. CreateXml walks the rows once
' and writes one group element per run of rows through WrtDpOne. Load then rewinds the rows, and
' SendData opens the site. DocumentComplete steps through a counter-guarded sequence: it fills and
' submits the login from the first row, opens the XML page, and closes the form when the site
' returns to its plain login page. Closing the form logs out first when the browser is already
' past the login page.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class InterDPEidSkop
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Holds the query result. CreateXml reads it to the end, and DocumentComplete reads the login
	''' fields from whatever row is current.
	''' </summary>
	Private Rslt As New ADODB.Recordset
	Private Drslt As New ADODB.Recordset
	Private DispOk As String
	Private UniqeCon As String
	''' <summary>
	''' Counts handled site pages. It is 0 before login, 1 after submitting the login and 2 after
	''' moving on from Default.aspx, so repeated loads of those pages are ignored.
	''' </summary>
	Private YekaCod As Byte
	Private Sub InterSynErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' When the query returned no rows, Load has already shown the message, so the form shuts
		' itself on its first activation.
		If Rslt.RecordCount <= 0 Then Call Exodos()
	End Sub
	Private Sub InterDPEidSkop_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim htmlDoc As MSHTML.HTMLDocument
		Dim htmlAnc As MSHTML.HTMLAnchorElement
		' Lets the second pass through this handler exit early. That second pass starts when the
		' logout leads back to login.aspx and DocumentComplete calls Close.
		If DispOk Then Exit Sub
		If Rslt.RecordCount Then
			' Matches either form of the login page; any other page means a session is open and
			' must be logged out.
			If VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr.LocationURL, 13) = "))/login.aspx" Or VB.Left(WebBr.LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(WebBr.LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
			Else
				DispOk = True
				htmlDoc = WebBr.Document
				If Not htmlDoc Is Nothing Then htmlAnc = htmlDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
				If Not htmlAnc Is Nothing Then htmlAnc.click()
				' Gives the logout click time to reach the site before the recordset is released
				' and the form disposed.
				Call Delay(3)
			End If
		End If
		If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
		Rslt = Nothing
		Me.Dispose()
	End Sub
	Private Sub Exodos()
		' Defers Close until the current event or key handler has returned, so the form is not
		' closed from inside its own handler.
		Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
	End Sub
	Protected Overrides Function ProcessCmdKey(ByRef Msg As System.Windows.Forms.Message, ByVal KeyData As System.Windows.Forms.Keys) As Boolean
		If KeyData = System.Windows.Forms.Keys.Escape Then
			' Only Escape is consumed here; every other key falls through with a False result.
			ProcessCmdKey = True
			Call Exodos()
		End If
	End Function
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		WebBr.Document.Body.insertAdjacentHTML("BeforeEnd", "")
		WebBr.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
	End Sub
	Private Sub InterDPEidSkop_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		If KeyCode = System.Windows.Forms.Keys.Escape Then
			eventArgs.Handled = True
			Me.Close()
		End If
	End Sub
	Private Sub InterDPEidSkop_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Mysel As String
        YekaCod = 0
        DispOk = False
		' Sizes the form to four fifths of Main, for example 800 pixels wide when Main is 1000;
		' the height also makes room for the print button.
		Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(350)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
		UniqeCon = ""
		' Each company-table value is doubled for quoting before being placed in the query. Year,
		' month and the Kapod value are fixed, and the rows are ordered by Kypo.
		Mysel = "Select Eafm,Ypo.Ypar,CikaCode,CikaPass,Company.Lmemo,Company.Yafm,Ergaz.Ecode,Eepon,Eonoma,Eamk,Cmemo,ClogTrap,Ypo.SepeCode,Ypo.OaedCode" & " From ((Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode) Inner Join Kins On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) Inner Join Ypo On Kins.Ccode=Ypo.Ccode And Kins.Kypo=Ypo.Ycode" & " Where Ergaz.Ccode='" & Replace(VB.Trim(Scomp), "'", "''") & "'" & " And Kins.Ketos=2020" & " And Kins.Kmonth=" & 4 & " And Kins.Kapod=" & 10 & " Order By Kypo"
		Rslt.Open(Mysel, MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			' CreateXml consumes the recordset up to EOF, so it is rewound again before SendData.
			' DocumentComplete needs the first row's credentials.
			Rslt.MoveFirst()
			CreateXml()
			Rslt.MoveFirst()
			SendData()
		Else
			Call ErrMess(18, "", "", 0)
		End If
    End Sub
	Private Sub InterDPEidSkop_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		WebBr.Top = 0
		WebBr.Left = 0
		WebBr.Width = Me.ClientRectangle.Width
		WebBr.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
		PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
	End Sub
	Private Sub SendData()
		On Error GoTo ErrorHandler
		WebBr.Navigate("https://eservices.yeka.gr")
		WebBr.Silent = True
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		Me.Close()
	End Sub
	Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
		Dim URL As String = eventArgs.URL.ToString()
		On Error GoTo ErrorHandler
        If URL = "javascript:false" Then Exit Sub

        ' The site puts its session id in the path after "(S("; the 24 characters from position 30
        ' are kept in UniqeCon for building later URLs.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(URL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            UniqeCon = Microsoft.VisualBasic.Mid(WebBr.LocationURL, 30, 24)
            WebBr.Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").Value = VB.Trim(Rslt(2).Value)
            WebBr.Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").Value = VB.Trim(Rslt(3).Value)
            ' The extra login box is ticked only when the second character of field 4 reads as 1,
            ' for example "X1...".
            If Val(Mid(Rslt(4).Value, 2, 1)) = 1 Then
                WebBr.Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").Click()
            End If
            WebBr.Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").Click()
        End If
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(URL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            ' Goes to the XML page directly by reusing the session id captured at login.
            WebBr.Navigate("https://eservices.yeka.gr/(S(" + UniqeCon + "))/Anaggelies/AnaggeliesXML.aspx")
        End If
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(URL, 32) = "))/Anaggelies/AnaggeliesXML.aspx" Then
            WebBr.Document.Forms(0).All("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesXMLControl$SKYpobolesList").Value = 95
        End If
        ' Reaching the plain login page means the session ended, which also happens after the
        ' logout in FormClosing, so the form is closed.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And Microsoft.VisualBasic.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If
        Exit Sub
ErrorHandler: 
        ' Any failing step, such as a missing form field, is skipped and handling carries on with
        ' the next statement.
        Resume Next
	End Sub

    Private Sub CreateXml()

        Dim I, N As Double
        Dim L As Byte

        On Error GoTo ErrorHandler

        ' FlExtName is set even when GetFile returns False, in which case no file is written.
        FlExtName = "C:\" & VB.Trim(Scomp) & ".xml"

        If GetFile(VB.Trim(Scomp), "") = False Then
        Else
            FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
            PrintLine(1, Chr(239) & Chr(187) & Chr(191) & "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "utf-8" & Chr(34) & "?>")
            PrintLine(1, "<DwroPasxasDP2020 xmlns:xs=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) & " xmlns=" & Chr(34) & "http://www.yeka.gr/DP2020" & Chr(34) & ">")

            ' WrtDpOne advances Rslt itself, so this loop ends once the last group has been
            ' written; it relies on channel 1 being open here.
            Do
                Call WrtDpOne()
            Loop Until Rslt.EOF

            PrintLine(1, "</DwroPasxasDP2020>")
            FileClose(1)

        End If

        Exit Sub

ErrorHandler:
        ' Closes channel 1 on any error so the next run can reopen the file.
        FileClose(1)
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
    End Sub

    Private Sub WrtDpOne()

        Dim Rekod As Kinrec
        Dim I As Double
        Dim L, K As Byte
        Dim ErgNo As Integer
        Dim SKayntama As String


        Rekod.Initialize()

        ' Field 1 identifies the group; rows are added to this element until that value changes or
        ' the rows run out.
        SKayntama = Rslt.Fields(1).Value

        PrintLine(1, "<DwroPasxaDP2020 xmlns=" & Chr(34) & Chr(34) & ">")
        PrintLine(1, "<f_aa_pararthmatos>" & VB.Trim(Rslt(1).Value) & "</f_aa_pararthmatos>")
        PrintLine(1, "<f_rel_protocol></f_rel_protocol>")
        PrintLine(1, "<f_rel_date></f_rel_date>")
        PrintLine(1, "<f_ypiresia_sepe>" & VB.Trim(Rslt(12).Value) & "</f_ypiresia_sepe>")
        PrintLine(1, "<f_ypiresia_oaed>" & VB.Trim(Rslt(13).Value) & "</f_ypiresia_oaed>")
        PrintLine(1, "<f_comments></f_comments>")
        PrintLine(1, "<f_bank>" & VB.Trim(VB.Left(Rslt(10).Value, 3)) & "</f_bank>")
        PrintLine(1, "<f_bank_number>" & VB.Trim(Rslt(11).Value) & "</f_bank_number>")
        PrintLine(1, "<f_afm_proswpoy>" & VB.Left(Rslt(5).Value, 9) & "</f_afm_proswpoy>")
        ErgNo = 0
        PrintLine(1, "<Ergazomenoi>")
        Do
            PrintLine(1, "<ErgazomenoiDP2020>")
            ErgNo += 1
            Rekod.Ccode = Scomp
            Rekod.Ecode = Rslt(6).Value
            Rekod.Ketos = 2020
            Rekod.Kmonth = 4
            Rekod.Kapod = 10
            LoadKinKin(Rekod, False, False, True, True, False, False, False, False)
            CalcKinSums(Rekod)

            For K = 0 To 11
                ' Sapod sums both columns of all twelve KergodAx rows, minus both Kmee entries,
                ' after LoadKinKin and CalcKinSums have filled Rekod.
                Rekod.Sapod = Rekod.Sapod + Rekod.KergodAx(K, 0) + Rekod.KergodAx(K, 1)
            Next K

            Rekod.Sapod = Rekod.Sapod - Rekod.Kmee(0) - Rekod.Kmee(1)
            PrintLine(1, "<f_aa>" & ErgNo & "</f_aa>")
            PrintLine(1, "<f_afm>" & VB.Left(Rslt(0).Value, 9) & "</f_afm>")
            PrintLine(1, "<f_amka>" & Rslt(9).Value & "</f_amka>")
            PrintLine(1, "<f_eponymo>" & ConvStrUtf(VB.Trim(Rslt(7).Value)) & "</f_eponymo>")
            PrintLine(1, "<f_onoma>" & ConvStrUtf(VB.Trim(Rslt(8).Value)) & "</f_onoma>")
            ' Reorders an eight-character date held as year, month and day, so "20200315" is
            ' written as 15/03/2020.
            PrintLine(1, "<f_proslipsidate>" & Mid(Rekod.Iproslipsi(0), 7, 2) & "/" & Mid(Rekod.Iproslipsi(0), 5, 2) & "/" & Mid(Rekod.Iproslipsi(0), 1, 4) & "</f_proslipsidate>")
            ' Sapod is held in hundredths, so 123456 is written as 1,234.56 under a comma-grouping
            ' culture.
            PrintLine(1, "<f_apodoxes>" & VB.Format(Rekod.Sapod / 100, "##,##0.00") & "</f_apodoxes>")
            PrintLine(1, "<f_comments></f_comments>")

            PrintLine(1, "</ErgazomenoiDP2020>")
            ' The move happens inside this method, so the caller's loop depends on it to progress.
            Rslt.MoveNext()
            If Rslt.EOF Then Exit Do

            If SKayntama <> Rslt.Fields(1).Value Then Exit Do

        Loop


        PrintLine(1, "</Ergazomenoi>")

        PrintLine(1, "</DwroPasxaDP2020>")

    End Sub
End Class
