' Shows a popup window sized relative to Main, with a web view above an exit button, and loads one
' web page chosen by the PopSelected code when the form loads. Escape, the button and the form's
' closing all defer their work through BeginInvoke, so the form closes and is then disposed after
' the current event finishes.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class IntWelberex

    ''' <summary>
    ''' Disposal is queued rather than run here, so it happens after the closing sequence completes
    ''' instead of in the middle of it.
    ''' </summary>
    Private Sub IntWelberex_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        BeginInvoke(New MethodInvoker(AddressOf Dispose))
    End Sub

    Private Sub Exodos()
        'UPGRADE_WARNING: Code was upgraded to use BeginInvoke, click for more: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub
    ''' <summary>
    ''' Escape is caught here before any control sees it, and returning True marks the key as
    ''' consumed.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData = Keys.Escape Then
            ProcessCmdKey = True
            Exodos()
        End If
    End Function
    Private Sub IntWelberex_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Escape Then
            eventArgs.Handled = True
            Me.Close()
        End If
    End Sub

    Private Sub IntWelberex_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Width is four fifths of Main's width; for example, Main at 1000 px wide gives about 800
        ' px, subject to twips rounding.
        Me.Width = VB6.TwipsToPixelsX(4 * VB6.PixelsToTwipsX(Main.Width) / 5) 'just a little smaller than Main
        ' Height is four fifths of Main's height, plus room for the exit button and 40 twips, the
        ' same space the Resize handler keeps below the web view.
        Me.Height = VB6.TwipsToPixelsY(4 * VB6.PixelsToTwipsY(Main.Height) / 5 + VB6.PixelsToTwipsY(ExitBut.Height) + 40) 'just a little smaller than Main
        ' Fixed offsets of 150 twips down and 350 twips right set the window's position.
        Me.Top = VB6.TwipsToPixelsY(300 / 2)
        Me.Left = VB6.TwipsToPixelsX(700 / 2)

        ' Each known selection code opens one fixed page in the web view; a code with no matching
        ' case leaves the view unloaded.
        Select Case PopSelected
            Case 111
                Me.WebView.LoadUrl("https://www.youtube.com/playlist?list=PLzikdA6x1WDUOtmXx6hXaJQJTHiESF8-V")
            Case 112
                Me.WebView.LoadUrl("https://www.youtube.com/playlist?list=PLzikdA6x1WDWgBChEUm6ck1Agu4JamZz_")
            Case 113
                Me.WebView.LoadUrl("https://www.youtube.com/playlist?list=PLzikdA6x1WDWhNPnkEoELYxDwTJhiLLiX")
            Case 114
                Me.WebView.LoadUrl("https://www.youtube.com/playlist?list=PLzikdA6x1WDXp8D-AefOW4oAKjpxmBa6L")
            Case 121
                Me.WebView.LoadUrl("https://www.welberex.gr/gnwsiaki-basi-cat/forologikh-vash/")
            Case 122
                Me.WebView.LoadUrl("https://www.welberex.gr/gnwsiaki-basi-cat/ergasia/")
            Case 123
                Me.WebView.LoadUrl("https://www.welberex.gr/gnwsiaki-basi-cat/eyforia/")
            Case 124
                Me.WebView.LoadUrl("https://www.welberex.gr/gnwsiaki-basi-cat/emporio/")
            Case 131
                Me.WebView.LoadUrl("https://www.welberex.gr/")
            Case 132
                Me.WebView.LoadUrl("https://www.facebook.com/welberex.gr")
            Case 133
                Me.WebView.LoadUrl("https://www.youtube.com/channel/UCa2NpR0--0lLKbeL7orYeog")
            Case 115
            Case 116
            Case 117
            Case 118
            Case 119
            Case 120
        End Select

    End Sub

    Private Sub IntWelberex_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Minimized windows are skipped, since the client area is then too small and the computed
        ' height would go negative.
        If WindowState = FormWindowState.Minimized Then Exit Sub
        WebCtrl.Top = 0
        WebCtrl.Left = 0
        WebCtrl.Width = Me.ClientRectangle.Width
        ' The button's height plus 40 twips is kept free at the bottom, and the button starts 20
        ' twips lower, leaving a 20-twip gap above and below it.
        WebCtrl.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 40)

        ExitBut.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.ClientRectangle.Height) - VB6.PixelsToTwipsY(ExitBut.Height) - 20)

    End Sub
    ''' <summary>
    ''' Closing is queued so the click event finishes before the form goes away.
    ''' </summary>
    Private Sub ExitBut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitBut.Click
        'only one parameter, do NOT send the activating Form as sender
        'UPGRADE_WARNING: Code was upgraded to use BeginInvoke, click for more: 'ms-help://MS.VSCC.v100/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        BeginInvoke(New MethodInvoker(AddressOf Me.Close))

    End Sub

End Class
