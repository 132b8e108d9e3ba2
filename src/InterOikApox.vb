' Loads one employee's departure record from the database by a code pair taken from Gcode(11) and
' passes it to SendData, showing the work in two hosted web browsers stacked in the same area. The
' buttons set Zord and call FixOrder, and printing acts on the first browser only when Zord is 0.
' If no record is found the form closes itself when activated. On close, a browser that is not on
' a login page has its logout link clicked before the recordsets are released.
Imports System.Delegate
Imports System.Windows.Forms
Imports AxSHDocVw
Imports SHDocVw
Imports MSHTML
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.PowerPacks
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InterOikApox
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents Tmr As System.Windows.Forms.Timer
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
    Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
    '------------------------------------------------------------------------------------------------------------------------------------------
    '     Κλάσεις                    
    '------------------------------------------------------------------------------------------------------------------------------------------
    Dim Rslt As ADODB.Recordset = New ADODB.RecordsetClass
    Dim Erslt As ADODB.Recordset = New ADODB.RecordsetClass
    ''' <summary>
    ''' Set True only when the logout click runs, so any later FormClosing call returns at once and
    ''' skips the logout and the cleanup.
    ''' </summary>
    Dim DispOk As Boolean
    Dim UniqeCon As String
    Dim Zord As Byte                                                                                ' Ορ΄σμα εμφάνισης
    Dim FrstTm As Byte
    Dim YekaCod As Byte
    ''' <summary>
    ''' Filled in Load so that index 0 is WebBr0 and index 1 is WebBr1. FormClosing and PrtBut_Click
    ''' read WebBr(0), which relies on Load having run first.
    ''' </summary>
    Dim WebBr() As AxWebBrowser

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterOikApox))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NextBut = New System.Windows.Forms.Button()
        Me.PrevBut = New System.Windows.Forms.Button()
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.Tmr = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.WebBr0 = New AxSHDocVw.AxWebBrowser()
        Me.WebBr1 = New AxSHDocVw.AxWebBrowser()
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(175, 344)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(90, 22)
        Me.NextBut.TabIndex = 3
        Me.NextBut.Text = "Εκτ.Αναγ."
        Me.ToolTip1.SetToolTip(Me.NextBut, "Εκτύπωση αναγγελίας αποχώρησης")
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(87, 344)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 2
        Me.PrevBut.Text = "Αναγ.Απ."
        Me.ToolTip1.SetToolTip(Me.PrevBut, "Αναγγελία Οικοιοθελούς Αποχώρησης")
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(0, 344)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 0
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'Tmr
        '
        Me.Tmr.Interval = 1
        '
        'WebBr0
        '
        Me.WebBr0.Enabled = True
        Me.WebBr0.Location = New System.Drawing.Point(0, 1)
        Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr0.Size = New System.Drawing.Size(521, 337)
        Me.WebBr0.TabIndex = 673
        '
        'WebBr1
        '
        Me.WebBr1.Enabled = True
        Me.WebBr1.Location = New System.Drawing.Point(3, 4)
        Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr1.Size = New System.Drawing.Size(521, 337)
        Me.WebBr1.TabIndex = 674
        '
        'InterOikApox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(521, 367)
        Me.Controls.Add(Me.WebBr1)
        Me.Controls.Add(Me.WebBr0)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.PrtBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 30)
        Me.MaximizeBox = False
        Me.Name = "InterOikApox"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ηλεκτρονική Αποστολή Αναγγελίας Οικειοθελούς Αποχώρησης"
        CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------------
    '     Διαδικασίες         
    '------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub InterOikApox_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If DispOk Then Exit Sub
        ' The logout is attempted only when a record was loaded.
        If Rslt.RecordCount Then
            ' Logout runs only when the first browser's address matches neither login-page form.
            ' Each form has a fixed prefix and one of two fixed endings, with a session segment
            ' between them.
            If Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 13) = "))/login.aspx") And Not (VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") Then
                DispOk = True
                ' Document can be Nothing if no page was loaded, and the logout element may be
                ' absent; each case just skips the click.
                Dim Hdoc As MSHTML.HTMLDocument = WebBr(0).Document
                Dim Alink As MSHTML.HTMLAnchorElement = Nothing
                If Hdoc IsNot Nothing Then Alink = Hdoc.getElementById("ctl00_ctl00_ContentHolder_Logout")
                If Alink IsNot Nothing Then Alink.click()
                Lbmodule.Delay(3)
            End If
        End If
        ' Closing a recordset that is not open raises an error.
        If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
        Rslt = Nothing
        Erslt = Nothing
        ' Disposes the form here, after the recordset references are cleared.
        MyBase.Dispose()
    End Sub
    Private Sub InterOikApox_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Activated fires on every activation. With an empty result, ErrMess(99) has already been
        ' shown from Load, and the form closes on its first activation.
        If Rslt.RecordCount > 0 Then Exit Sub
        Call Exodos()
    End Sub
    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        Zord = 0
        Call FixOrder()
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        Zord = 1
        Call FixOrder()
    End Sub
    Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
        ' Only Zord 0 prints. With Zord 1, nothing happens.
        Select Case Zord
            Case 0
                WebBr(0).Document.Body.insertAdjacentHTML("BeforeEnd", "")
                ' Prints the first browser's page without showing the print dialog.
                WebBr(0).ExecWB(OLECMDID.OLECMDID_PRINT, OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER, 0, 0)
            Case 1
        End Select
    End Sub
    Private Sub InterOikApox_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        '
        Select Case KeyCode
            ' KeyPreview is True, so the form sees keys before its controls. Escape is also
            ' intercepted by ProcessCmdKey.
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Me.Close()
        End Select
    End Sub
    Private Sub Exodos()
        ' BeginInvoke queues Close until the current event handler returns, so the form is not
        ' closed from inside Activated or key processing.
        Call BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Other keys return False without calling the base implementation.
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Call Exodos()
        End If
    End Function
    Private Sub InterOikApox_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        FrstTm = 0
        YekaCod = 0
        DispOk = False
        WebBr = New AxWebBrowser() {WebBr0, WebBr1}
        ' Width becomes four fifths of Main's width, converted through twips. For example, at 15
        ' twips per pixel, Main at 1000 px gives 15000 twips, then 12000 twips, then 800 px.
        Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5)
        ' Four fifths of Main's height, plus room for the button row and 40 twips. For example,
        ' Main at 600 px with 22 px buttons gives 7200 + 330 + 40 = 7570 twips, about 505 px.
        Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(PrtBut.Height) + 40)
        Top = VB6.TwipsToPixelsY(150)
        Left = VB6.TwipsToPixelsX(350)
        Zord = 0
        ' FixOrder is called with Zord 0 before the query runs.
        Call FixOrder()
        UniqeCon = ""
        ' For the given company and employee, each field taken from ErgDates comes from that
        ' pair's row with the latest Dpros. Gcode(11) characters 1–10 give Ccode and characters
        ' 11–20 give Ecode, trimmed and with quotes doubled. For example, "0001" padded to 10,
        ' followed by "0042", selects Ccode '0001' and Ecode '0042'. A static, read-only cursor
        ' lets RecordCount give a usable count.
        Rslt.Open("Select ErgRest.*,(Select Top 1 ApolTyp From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As ApolTyp,(Select Top 1 EpidDat From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As EpiDat,(Select Top 1 SymvDat From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Symv,Company.Lmemo,Ergaz.EaaAlod,Ergaz.EdtAlod,Ergaz.Eorism,Company.Yafm,(Select Top 1 Dapol From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Apox,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=ErgRest.Ccode And ErgDates.Ecode=ErgRest.Ecode Order By Dpros Desc) As Pros,Ergaz.Eplhres,Ergaz.Efull,Ergaz.EkadEid,Ergaz.EypalOrom,Ergaz.Ethl1,Ergaz.Etk,Ergaz.Eodos,Ergaz.Earithm,Ergaz.EaaAnhl,Ergaz.Eamk,Ergaz.EariMhtr,Ergaz.Etekna,Ergaz.Eoikokat,Ergaz.Eepon,Ergaz.Eonoma+Ergaz.Eonoma1,Ergaz.EeponPat,Ergaz.EonomPat,Ergaz.EeponMht,Ergaz.EonomMht,Ergaz.EtoposGen,Ergaz.EhmgenDt,Ergaz.Egenos,Ergaz.Etaft,Ergaz.Eafm,Ypo.Ypar,Ypo.YkadEfor,Company.CkadEfor,Company.CergOrg,Company.CikaCode,Company.CikaPass From ((ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode) Inner Join Company On ErgRest.Ccode=Company.Ccode) Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode Where ErgRest.Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And ErgRest.Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdUnspecified)
        If Rslt.RecordCount > 0 Then SendData() Else Call ErrMess(99)
    End Sub
    Private Sub InterOikApox_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' A minimized form has a zero-sized client area, so the layout step is skipped.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebBr0.Top = 0
        WebBr0.Left = 0
        WebBr0.Width = Me.ClientRectangle.Width
        ' The browser ends 40 twips above the bottom minus the button height, while the buttons
        ' start at 20 twips, leaving a 20-twip gap. For example, a 367 px client area is 5505
        ' twips, so the browser height is 5505 − 330 − 40 = 5135 twips, about 342 px.
        WebBr0.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' WebBr1 gets the same rectangle as WebBr0, so the two occupy the same area.
        WebBr1.Top = 0
        WebBr1.Left = 0
        WebBr1.Width = Me.ClientRectangle.Width
        WebBr1.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 40)
        ' All three buttons share one Top, computed from PrtBut's height, so they stay on one row
        ' 20 twips above the bottom edge.
        PrtBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        PrevBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
        NextBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY((Me.ClientRectangle.Height)) - VB6.PixelsToTwipsY(PrtBut.Height) - 20)
    End Sub


End Class
