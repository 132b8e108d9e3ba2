' A window with two web browser controls placed on top of each other, used to send an employment
' contract termination electronically to a web service. On load it reads one employee's data with
' a single query into the shared recordset Rslt, then passes control to SendData; if no row is
' found it reports error 99. Activated closes the form whenever Rslt is empty. The buttons set
' Zord and call FixOrder, and PrtBut prints the first browser. On closing, unless DispOk is set,
' it clicks the page's logout link and then releases Rslt, so Load must run first because it fills
' the WebBr array.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Norneto.Lbmodule

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class InterKatag
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' Designer constructor; the controls exist only after InitializeComponent returns, so Load is
	''' the earliest point where they can be used.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Owned components, the tooltip and the timer, are released only on an explicit dispose,
		' not during finalization.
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
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterKatag))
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
		Me.PrevBut.Location = New System.Drawing.Point(86, 357)
		Me.PrevBut.Name = "PrevBut"
		Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrevBut.Size = New System.Drawing.Size(79, 22)
		Me.PrevBut.TabIndex = 3
		Me.PrevBut.Text = "Κατ/λια"
		Me.ToolTip1.SetToolTip(Me.PrevBut, "Καταγγελία Σύμβασης")
		Me.PrevBut.UseVisualStyleBackColor = False
		Me.NextBut.BackColor = System.Drawing.SystemColors.Control
		Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NextBut.Location = New System.Drawing.Point(165, 357)
		Me.NextBut.Name = "NextBut"
		Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NextBut.Size = New System.Drawing.Size(82, 22)
		Me.NextBut.TabIndex = 2
		Me.NextBut.Text = "Εκτ.Κατ."
		Me.ToolTip1.SetToolTip(Me.NextBut, "Εκτύπωση καταγγελίας σύμβασης")
		Me.NextBut.UseVisualStyleBackColor = False
		Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtBut.Location = New System.Drawing.Point(3, 357)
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
		Me.WebBr0.Size = New System.Drawing.Size(520, 337)
		Me.WebBr0.TabIndex = 673
		Me.WebBr1.Enabled = True
		Me.WebBr1.Location = New System.Drawing.Point(3, 4)
		Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
		Me.WebBr1.Size = New System.Drawing.Size(528, 337)
		Me.WebBr1.TabIndex = 674
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(533, 379)
		Me.Controls.Add(WebBr1)
		Me.Controls.Add(WebBr0)
		Me.Controls.Add(PrevBut)
		Me.Controls.Add(NextBut)
		Me.Controls.Add(PrtBut)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(8, 30)
		Me.MaximizeBox = False
		Me.Name = "InterKatag"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ηλεκτρονική Αποστολή Καταγγελίας Σύμβασης"
		CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
	''' <summary>
	''' Both browsers share the same location and are stretched to the same size in Resize, so only
	''' the one in front is visible.
	''' </summary>
	Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
	Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
#End Region 
    ''' <summary>
    ''' Static read-only cursor opened in Load, so RecordCount is a real count; Activated and
    ''' FormClosing rely on that count.
    ''' </summary>
    Dim Rslt As New ADODB.Recordset
    Dim UniqeCon As String  'Μοναδικός αριθμός (6 ψηφία) για την αποφυγή σφάλματος "Δύο ίδιες εισαγωγές"
    Dim DispOk As Boolean 'True όταν τελείωσε η εισαγωγή χωρίς λάθος (για να μην μπει βραχυκύκλωμα στο form_unload)
    Dim Zord As Byte '0-μπροστά 1-πίσω
    ''' <summary>
    ''' FrstTm and YekaCod are reset to 0 on every Load.
    ''' </summary>
    Dim FrstTm As Byte
    Dim YekaCod As Byte
    ''' <summary>
    ''' Indexable view of WebBr0 and WebBr1, filled in Load; WebBr(0) is WebBr0.
    ''' </summary>
    Private WebBr() As AxSHDocVw.AxWebBrowser
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    'Αν όλα πήγαν καλά αφήνουμε την σελίδα ανοιχτή για να εμφανιστεί.
    'Αν το πρόγραμμα βγει μέσω του κουμπιού εξόδου η μέσω τερματισμού των Windows
    'χρειάζεται να γίνει έξοδος από το σύστημα του EOS
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub InterKatag_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When DispOk is True the web session and the recordset are left as they are.
        If DispOk = True Then 'Έγινε αποδοχή η επιτυχής αποστολή
            Exit Sub
        End If
        If Rslt.RecordCount <> 0 Then
            ' Logout is attempted only when the first browser is not on the login page. Both URL
            ' forms are tested: the session-prefixed login page (first 29 and last 13 characters)
            ' and the same page with the 27-character ReturnUrl suffix. For example, a login URL
            ' with any session id in the parentheses matches the first pair and is skipped.
            If Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" _
            And Strings.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") _
            And Not (Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" _
            And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                ' Set before clicking, so a second closing event returns at once instead of
                ' logging out again.
                DispOk = True
                Dim htmlDoc As MSHTML.HTMLDocument = WebBr(0).Document
                ' Clicks the logout anchor with this id when the current page holds it.
                Dim htmlAnchor As MSHTML.HTMLAnchorElement = htmlDoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Not htmlAnchor Is Nothing Then
                    htmlAnchor.click()
                    ' Gives the logout request time to run before the form is disposed.
                    Lbmodule.Delay(3)
                End If
            End If
        End If
        ' Close is called only on an open recordset.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        MyBase.Dispose()
    End Sub
    Private Sub Exodos()
        ' Posting Close with BeginInvoke lets the current key or Activated handler finish before
        ' the form starts closing.
        Me.BeginInvoke( _
        New System.Windows.Forms.MethodInvoker( _
            AddressOf Me.Close))
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim pb_Ret_Value As Boolean
        Select Case keyData

            ' Returning True consumes Escape so it goes no further. Any other key returns False
            ' and continues through normal key handling.
            Case System.Windows.Forms.Keys.Escape
                pb_Ret_Value = True
                Exodos()
        End Select
        Return pb_Ret_Value
    End Function
    Private Sub InterKatag_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' An empty recordset means Load found no employee, so the form closes as soon as it is
        ' shown.
        If Rslt.RecordCount <= 0 Then Exodos()
    End Sub
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        ' 0 selects the termination view and 1 selects the printed termination view; FixOrder
        ' applies the choice.
        Zord = 0
        FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        FixOrder()
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Printing acts only on WebBr(0) and only while Zord is 0. Otherwise the button does
        ' nothing.
        If Zord = 0 Then
            WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
            ' Opens the print dialog so the user picks the printer.
            WebBr(0).ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINT, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_PROMPTUSER, 0, 0)
        End If
    End Sub
    Private Sub InterKatag_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Closes directly rather than through Exodos.
        Dim KeyAscii As Short = eventArgs.KeyCode
        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Me.Close()
        End Select
    End Sub

    Private Sub InterKatag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Sentence As String
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        WebBr = New AxSHDocVw.AxWebBrowser() {WebBr0, WebBr1}
        ' Form size is four fifths of Main's size; for example, a Main width of 1000 px gives 800
        ' px. The height adds the button row plus 40 twips.
        Me.Width = VB6.TwipsToPixelsX(((VB6.PixelsToTwipsX(Main.Width) * 4) / 5))
        Me.Height = VB6.TwipsToPixelsY(((VB6.PixelsToTwipsY(Main.Height) * 4) / 5) + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(350)
        'Οποιαδήποτε ID Εργαζομένου ξέρουμε από την Εισαγωγή

        UniqeCon = "" 'Δες σχόλια στον ορισμό
        Zord = 0
        FixOrder()

        ' Each subquery takes the value from the ErgDates row with the latest Dpros for the same
        ' Ccode and Ecode, so every field describes the most recent employment period.
        Sentence = "Select ErgRest.*,(Select Top 1 ApolAit From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As ApolAit,"
        Sentence = Sentence + "(Select Top 1 KatabApoz From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As DtApoz,"
        Sentence = Sentence + "(Select Top 1 OmadApol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Omad,"
        Sentence = Sentence + "Company.Lmemo,(Select Top 1 Dproyp From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Proyp,"
        Sentence = Sentence + "Ergaz.EaaAlod,Ergaz.EdtAlod,Ergaz.Eorism,Company.Yafm,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox,"
        Sentence = Sentence + "(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,"
        Sentence = Sentence + "Ergaz.Eplhres,Ergaz.Efull,Ergaz.EkadEid,Ergaz.EypalOrom,Ergaz.Ethl1,Ergaz.Etk,"
        Sentence = Sentence + "Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,"
        Sentence = Sentence + "Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,"
        Sentence = Sentence + "Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm,"
        Sentence = Sentence + "Ypo.Ypar,Ypo.YkadEfor,"
        Sentence = Sentence + "Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass"
        Sentence = Sentence + " From ((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode"
        ' Gcode(11) holds two 10-character fields: characters 1 to 10 are the company code and 11
        ' to 20 the employee code. Each is trimmed, and single quotes are doubled so they stay
        ' inside the SQL literal.
        Sentence = Sentence + " Where ErgRest.Ccode='" + Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") _
        + "' And ErgRest.Ecode='" + Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") + "'"
        Rslt.Open(Sentence, _
        MisCon, _
        ADODB.CursorTypeEnum.adOpenStatic, _
        ADODB.LockTypeEnum.adLockReadOnly, -1)
        If Rslt.RecordCount > 0 Then
            SendData()
        Else
            Lbmodule.ErrMess(99, "", "", 0)
        End If
    End Sub
    Private Sub InterKatag_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' A minimized client area has zero height, which would give the browsers negative heights.
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If

        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = ClientRectangle.Width
        ' At 15 twips per pixel, a 379 px client with a 22 px button gives 5685 − 330 − 40 = 5315
        ' twips, about 354 px.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)

        ' Buttons sit 20 twips above the bottom edge, halfway into the 40-twip gap left below the
        ' browsers.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(ClientRectangle.Height) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub

End Class
