' Shows an employee's hiring record in two stacked web browser controls and lets the user print or
' close it. Load sizes the form and sets Zord to 0 before calling FixOrder. It then reads the
' employee's row into Rslt and, if there is one, hands over to SendData. If no row is found,
' Activated closes the form. On closing, unless the first browser is on a login page, a logout
' link is clicked before the recordset is released.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InterAnagPros
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Components are disposed only on an explicit Dispose (Disposing = True), not when called
		' from the finalizer.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents PrevBut As System.Windows.Forms.Button
	Public WithEvents NextBut As System.Windows.Forms.Button
	Public WithEvents Tmr As System.Windows.Forms.Timer
	Public WithEvents PrtBut As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterAnagPros))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.PrevBut = New System.Windows.Forms.Button
		Me.NextBut = New System.Windows.Forms.Button
		Me.PrtBut = New System.Windows.Forms.Button
		Me.Tmr = New System.Windows.Forms.Timer(components)
		Me.WebBr0 = New AxSHDocVw.AxWebBrowser
		Me.WebBr1 = New AxSHDocVw.AxWebBrowser
		CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrevBut.Location = New System.Drawing.Point(88, 357)
		Me.PrevBut.Name = "PrevBut"
		Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrevBut.Size = New System.Drawing.Size(82, 22)
		Me.PrevBut.TabIndex = 3
		Me.PrevBut.Text = "Αναγ.Πρ."
		Me.ToolTip1.SetToolTip(Me.PrevBut, "Εκτύπωση αναγγελίας")
		Me.PrevBut.UseVisualStyleBackColor = False
		Me.NextBut.BackColor = System.Drawing.SystemColors.Control
		Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NextBut.Location = New System.Drawing.Point(176, 357)
		Me.NextBut.Name = "NextBut"
		Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NextBut.Size = New System.Drawing.Size(98, 22)
		Me.NextBut.TabIndex = 2
		Me.NextBut.Text = "Εκτ.Αναγ."
		Me.ToolTip1.SetToolTip(Me.NextBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
		Me.NextBut.UseVisualStyleBackColor = False
		Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtBut.Location = New System.Drawing.Point(0, 357)
		Me.PrtBut.Name = "PrtBut"
		Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtBut.Size = New System.Drawing.Size(82, 22)
		Me.PrtBut.TabIndex = 0
		Me.PrtBut.Text = "Εκτύπωση"
		Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
		Me.PrtBut.UseVisualStyleBackColor = False
		Me.Tmr.Interval = 1
		Me.WebBr0.Enabled = True
		Me.WebBr0.Location = New System.Drawing.Point(3, 4)
		Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
		Me.WebBr0.Size = New System.Drawing.Size(530, 334)
		Me.WebBr0.TabIndex = 671
		Me.WebBr1.Enabled = True
		Me.WebBr1.Location = New System.Drawing.Point(3, 4)
		Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.WebBr1.Size = New System.Drawing.Size(530, 334)
		Me.WebBr1.TabIndex = 673
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(539, 383)
		Me.Controls.Add(Me.WebBr1)
		Me.Controls.Add(Me.WebBr0)
		Me.Controls.Add(Me.PrevBut)
		Me.Controls.Add(Me.NextBut)
		Me.Controls.Add(Me.PrtBut)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(8, 30)
		Me.MaximizeBox = False
		Me.Name = "InterAnagPros"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ηλεκτρονική Αποστολή Αναγγελίας Πρόσληψης Πλήρους ή εκ Περιτροπής Απασχόλησης"
		CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
	Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
#End Region 
	Dim Rslt As New ADODB.Recordset
	Dim Erslt As New ADODB.Recordset
    ''' <summary>
    ''' Reset to an empty string on Load; not otherwise read in this class.
    ''' </summary>
    Dim UniqeCon As String
    ''' <summary>
    ''' Set to 0 by Load and PrevBut, and to 1 by NextBut; printing only happens while it is 0.
    ''' </summary>
    Dim Zord As Byte
    ''' <summary>
    ''' In VB.NET both variables are Byte; both are reset to 0 on Load.
    ''' </summary>
    Dim FrstTm, YekaCod As Byte
    ''' <summary>
    ''' Set just before the logout click so a second pass through FormClosing returns at once.
    ''' </summary>
    Dim DispOk As Boolean
    Dim WebBr() As AxSHDocVw.AxWebBrowser
    ''' <summary>
    ''' Holds the browser document whose body has already been doubled, so repeated prints of the
    ''' same page don't copy it again.
    ''' </summary>
    Dim PrtDoc As Object

    Private Sub InterAnagPros_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk Then Exit Sub
        If Rslt.RecordCount <> 0 Then
            ' The session token sits between the fixed prefix and the login-page suffix, so only
            ' both ends are compared; And binds tighter than Or, giving (prefix And suffix1) Or
            ' (prefix And suffix2). On a login page the empty branch skips logout.
            If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx" Or Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            Else
                DispOk = True
                Dim doc = CType(WebBr(0).Document, mshtml.HTMLDocument)
                Dim Lbt As mshtml.HTMLAnchorElement = CType(doc.getElementById("ctl00_ctl00_ContentHolder_Logout"), mshtml.HTMLAnchorElement)
                If Lbt IsNot Nothing Then Lbt.click()
                ' Waits via Delay after the logout click and before the recordset is closed.
                Delay(3)
            End If
        End If
        ' Closes only if the query in Load actually opened the recordset.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Erslt = Nothing

        MyBase.Dispose()
    End Sub

    Private Sub InterAnagPros_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires on every activation, so an empty result closes the form as soon as it is
        ' shown.
        If Rslt.RecordCount <= 0 Then
            Call Exodos()
        End If
    End Sub

    Private Sub Exodos()
        ' BeginInvoke defers Close until the current event handler has returned, so the form is
        ' not closed from inside Activated or ProcessCmdKey.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        FixOrder()
    End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub

    Private Sub InterAnagPros_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        FrstTm = 0 : YekaCod = 0
        DispOk = False
        ' FormClosing and PrtBut_Click index this array, so it must be filled before either can
        ' run.
        WebBr = {WebBr0, WebBr1}
        ' The form is 4/5 of Main's size. Its height also gets the button height plus 40 twips,
        ' which leaves room for the button row under the browsers.
        Me.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Main.Width) * 4 / 5)
        Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Main.Height) * 4 / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)

        UniqeCon = ""
        Zord = 0
        Call FixOrder()
        Rslt.Open("Select ErgRest.*,YweekAp,OdialIncl,Ergaz.Ekyliom,Ypo.YprotPin,Ypo.YdatPin,Orario.Ocode," _
        & "Orario.OdialOres,Orario.Oparat,Ergaz.EapolTyp,Company.Lmemo,Ergaz.E45,Ergaz.EcalcType,Ergaz.Eorism," _
            & "(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode" _
            & " Order By Dpros Desc) As Apox,Ergaz.EamoibTekm,Ergaz.Efull,Ergaz.Eplhres,Ergaz.Phmeres,Ergaz.Eweek,Ergaz.EypalOrom," _
            & "Ergaz.EaaAlod,Ergaz.EdtAlod,Company.Lepon,Company.Lodos,Company.Lafm,Company.Yafm,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode" _
            & " Order By Dpros Desc) As Pros,Orario.Odial,Orario.Oores,Ergaz.EkadEid,Ergaz.EkladProyp,Ergaz.EgenProyp,Ergaz.Ethl1,Ergaz.Etk," _
            & "Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat," _
            & "Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm," _
            & "Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass" _
            & " From (((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) " _
            & "Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) " _
            & "Inner Join Orario On Ergaz.Eorario=Orario.Ocode Where ErgRest.Ccode='" _
            & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And ErgRest.Ecode='" _
            & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic,
            ADODB.LockTypeEnum.adLockReadOnly)
        ' With no row, SendData is skipped and the Activated handler then closes the form.
        If Rslt.RecordCount <= 0 Then
            Call ErrMess(99, "GetInter", "InterAnagPros.Load", 0)
            Exit Sub
        End If


        Call SendData()
    End Sub

    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        If Zord = 0 Then
            ' A copy of the body is appended to itself once per page, so the printout holds the page twice.
            If PrtDoc IsNot WebBr(0).Document Then
                ' The page is doubled only when the loaded document differs from PrtDoc, and a new
                ' navigation produces a new document.
                WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", WebBr(0).Document.body.Innerhtml)
                PrtDoc = WebBr(0).Document
            End If
            ' PROMPTUSER shows the print dialog instead of printing straight away.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub

    Private Sub InterAnagPros_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyPreview lets the form see Escape before the focused control does.
        If KeyCode = System.Windows.Forms.Keys.Escape Then eventArgs.Handled = True : Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            ' Returning True marks Escape as handled; for other keys the function returns False.
            ProcessCmdKey = True : Exodos()
        End If
    End Function

    Private Sub InterAnagPros_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' A minimized form has a zero-size client area, and the heights below would come out
        ' negative.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' Both browsers fill the same area. At 15 twips per pixel, a 383 px client (5745 twips)
        ' minus a 22 px button (330 twips) minus 40 gives 5375 twips, about 358 px.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' The buttons sit 20 twips above the bottom edge, inside the 40-twip gap left under the
        ' browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

End Class
