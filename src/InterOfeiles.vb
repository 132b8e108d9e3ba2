' Looks up a company by code, then drives an embedded web browser to sign in to a remote service
' with that company's stored credentials. Leaving the code box, or pressing Return, Up or Down,
' runs Ccode_Leave. It fills the name box and the IkaCode/IkaPass fields from the Company table.
' F10 or the first toolbar button calls SendData, which clears LgnSnt and loads a page.
' WebView_LoadCompleted then fills and submits the login form once per send. KeyPr links KeyDown
' to Activated, so the F3 search result is picked up when the form regains focus.
Option Strict Off
Option Explicit On

Imports ADODB
Imports EO.WebBrowser
Imports EO.WebBrowser.DOM
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6



Partial Public Class InterOfeiles
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reused for every lookup. FormClosing sets it to Nothing, and Ccode_Leave reads that as the
    ''' signal to skip queries fired while the form closes.
    ''' </summary>
    Private RstRslt As Recordset = New Recordset
    ''' <summary>
    ''' Cleared at the start of each lookup, so an unknown or blank code leaves both empty.
    ''' </summary>
    Dim IkaCode, IkaPass As String

    ''' <summary>
    ''' Last key code seen by KeyDown. Return, Up and Down store 0, and any later key overwrites a
    ''' stored F3.
    ''' </summary>
    Dim KeyPr As Short

    Dim CapsLock As Boolean
    ''' <summary>
    ''' Cleared by SendData and set by WebView_LoadCompleted, which limits credential filling to one
    ''' attempt per send.
    ''' </summary>
    Dim LgnSnt As Boolean

    Private ElemArr() As Element

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        Ccode.Focus()
        ' Focus moves to Ccode first, so the F3 branch's ActiveControl check passes and the search
        ' form opens.
        InterOfeiles_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub
    Private Sub InterOfeiles_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division moves the modifier bits down. For example, Ctrl+F3 gives &H20072 \
        ' &H10000 = 2, so no shortcut below runs while any modifier is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' These keys re-run the lookup whichever control has focus.
                Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    KeyCode = 0
                    Ccode_Leave(Ccode, New System.EventArgs())
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Me.Close()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    If Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode" Then
                        My.Forms.LbCompSrch.MdiParent = My.Forms.Main
                        My.Forms.LbCompSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    SendData()
            End Select
        End If
        ' Unhandled keys are recorded too.
        KeyPr = KeyCode
    End Sub
    Private Sub InterOfeiles_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' After an F3 search, reactivation picks up the first entry of Gcode as
        ' the company code.
        If KeyPr = System.Windows.Forms.Keys.F3 AndAlso (Microsoft.VisualBasic.Left(ActiveControl.Name, 5) = "Ccode") Then
            ' A blank first entry leaves the current code untouched.
            If Trim(Gcode(0)) <> "" Then
                Ccode.Text = Trim(Gcode(0))
                Ccode_Leave(Ccode, New System.EventArgs())
            End If
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        If IsNothing(RstRslt) Then Exit Sub 'program is closing
        IkaCode = ""
        IkaPass = ""
        If Trim(Ccode.Text) = "" Then
            Cepon.Text = ""
        Else
            Dim Cmd As New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select Cepon,CikaCode,CikaPass From Company Where Ccode=?"
            ' The trimmed code is bound as a parameter of at most 10 characters rather than joined
            ' into the SQL text.
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, 10, Trim(Ccode.Text)))
            ' A keyset cursor makes RecordCount return the real row count, whereas a forward-only
            ' cursor reports -1.
            RstRslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                ' Only the first matching row is used.
                Cepon.Text = RstRslt.Fields(0).Value
                IkaCode = Trim(RstRslt.Fields(1).Value)
                IkaPass = Trim(RstRslt.Fields(2).Value)
            Else
                ' An unknown code empties the box, so a later send is refused by the toolbar
                ' check.
                Ccode.Text = ""
                Cepon.Text = ""
            End If
            ' Closing is required before the same Recordset can be opened again on the next
            ' lookup.
            RstRslt.Close()
        End If
    End Sub
    Private Sub ExitBut_Click()
        Me.Close()
    End Sub

    Private Sub InterOfeiles_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        RstRslt = Nothing
    End Sub

    Private Sub IntOfeiles_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        WebCtrl.Top = 67
        WebCtrl.Left = 5
        WebCtrl.Width = Me.ClientRectangle.Width
        ' The height is reduced by 40 twips, about 2.7 pixels at 15 twips per pixel.
        WebCtrl.Height = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - 40))

    End Sub

    Private Sub InterOfeiles_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres horizontally and places the form a third of the way down. For example, a client
        ' height of 900 and a form height of 300 give Top = 200.
        Top = (MainClHei - Height) / 3
        Left = (MainClWid - Width) / 2
        FixColors(Me)
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If
        Ccode.AutoSize = False
        Ccode.Height = 18
    End Sub
    Private Sub SendData()
        ' Any error from LoadUrl is passed over with Resume Next, and the sub returns normally.
        On Error GoTo Err_Handler
        LgnSnt = False
        WebView.LoadUrl("https://apps.ika.gr/eDebtor/faces/secure/index.xhtml")
        GoTo Exit_Handler
Err_Handler:
        Resume Next
Exit_Handler:
        On Error GoTo 0
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button2.Click, Button1.Click
        ' The clicked item's position within its own strip chooses the action. Index 0 sends, but
        ' only when a code is entered, and index 1 closes the form.
        Select Case CType(eventSender, ToolStripItem).Owner.Items.IndexOf(CType(eventSender, ToolStripItem))
            Case 0
                If Trim(Ccode.Text) = "" Then Exit Sub
                SendData()
            Case 1
                Me.Close()
        End Select
    End Sub

    Private Sub WebView_LoadCompleted(sender As Object, e As LoadCompletedEventArgs) Handles WebView.LoadCompleted
        On Error GoTo Err_Handler

        ' Credentials are filled in only when the loaded page is the login page, not the debt page
        ' requested by SendData, and once a send, so a rejected sign-in is not sent again.
        If WebView.Url = "https://apps.ika.gr/eAccess/login.xhtml" And Not LgnSnt Then
            LgnSnt = True
            ' Backslashes are escaped before quotes, so the value stays inside the single-quoted
            ' script string. For example, a'b becomes a\'b. Reversing the order would double the
            ' backslash just added.
            WebView.EvalScript("document.getElementById('j_username').value = '" & Replace(Replace(Trim(IkaCode), "\", "\\"), "'", "\'") & "';")
            WebView.EvalScript("document.getElementById('j_password').value = '" & Replace(Replace(Trim(IkaPass), "\", "\\"), "'", "\'") & "';")

            ' The first element with this name is clicked to submit the form. If none exists,
            ' ElemArr(0) raises an error, and Resume Next skips it.
            ElemArr = WebView.GetDOMWindow().document.getElementsByName("j_idt31")
            ElemArr(0).InvokeFunction("click")
        End If
        GoTo Exit_Handler
Err_Handler:
        Resume Next
Exit_Handler:
        On Error GoTo 0

    End Sub
End Class
