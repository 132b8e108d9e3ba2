' Keeps the main window's theme and menu layout in step with the parameters held in Param.
' GetTheme reads the stored background color back into a theme number and its toolbar and menu
' colors. The theme items under MainMnu10 write a new number through SaveTheme and repaint the MDI
' area, toolbar, menu, photo and news windows, and a hover previews a theme before ThemeNumber is
' put back. MenuEditor must run before sub-menu items react, since it wires their Click events to
' shared handlers that tell items apart by Name. MainMnu14's items switch the menu between
' horizontal and vertical, record it in Param.Filler's first character, and let FixMnuSize rebuild
' the strip.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps the OLE value in Param.Colors(7) back to a theme number and the HTML color strings for
    ''' toolbar and menu. Each key goes through ToOle, so the comparison is integer to integer. The
    ''' keys are all different, so at most one block runs; when none matches, ThemeNumber,
    ''' ToolbarColor and MenuColor keep whatever they held before.
    ''' </summary>
    Private Sub GetTheme()
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0e131a")) Then
            ThemeNumber = 1
            ToolbarColor = "#191f28"
            MenuColor = "#0e131a"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#121314")) Then
            ThemeNumber = 2
            ToolbarColor = "#222326"
            MenuColor = "#222326"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#161925")) Then
            ThemeNumber = 3
            ToolbarColor = "#161925"
            MenuColor = "#1f2334"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0c0d11")) Then
            ThemeNumber = 4
            ToolbarColor = "#111217"
            MenuColor = "#111217"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#272634")) Then
            ThemeNumber = 5
            ToolbarColor = "#272634"
            MenuColor = "#14131f"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0d102f")) Then
            ThemeNumber = 6
            ToolbarColor = "#0d102f"
            MenuColor = "#212542"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#16192a")) Then
            ThemeNumber = 7
            ToolbarColor = "#171c30"
            MenuColor = "#262d47"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#1f2735")) Then
            ThemeNumber = 8
            ToolbarColor = "#1f2735"
            MenuColor = "#727d8d"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#182e68")) Then
            ThemeNumber = 9
            ToolbarColor = "#182e68"
            MenuColor = "#234380"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#12161e")) Then
            ThemeNumber = 10
            ToolbarColor = "#1f2631"
            MenuColor = "#0d1018"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#282e54")) Then
            ThemeNumber = 11
            ToolbarColor = "#171c30"
            MenuColor = "#0e1224"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#010a1a")) Then
            ThemeNumber = 12
            ToolbarColor = "#010a1b"
            MenuColor = "#01112b"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#02000d")) Then
            ThemeNumber = 13
            ToolbarColor = "#02000d"
            MenuColor = "#3b0b37"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#2f363f")) Then
            ThemeNumber = 14
            ToolbarColor = "#010712"
            MenuColor = "#0c0f14"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#1c1d22")) Then
            ThemeNumber = 15
            ToolbarColor = "#010712"
            MenuColor = "#010712"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#010a1b")) Then
            ThemeNumber = 16
            ToolbarColor = "#1f2735"
            MenuColor = "#1f2735"
        End If
        ' From here on the keys are white or near-white; for numbers above 16 the theme handlers
        ' paint the MDI area white instead of using Param.Colors(7).
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffffff")) Then
            ThemeNumber = 17
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff1")) Then
            ThemeNumber = 18
            ToolbarColor = "#353b50"
            MenuColor = "#0f172a"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff2")) Then
            ThemeNumber = 19
            ToolbarColor = "#252831"
            MenuColor = "#575966"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff3")) Then
            ThemeNumber = 20
            ToolbarColor = "#353b50"
            MenuColor = "#1f2735"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff4")) Then
            ThemeNumber = 21
            ToolbarColor = "#2e3440"
            MenuColor = "#1c2331"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff5")) Then
            ThemeNumber = 22
            ToolbarColor = "#191f28"
            MenuColor = "#0e131a"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff6")) Then
            ThemeNumber = 23
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff7")) Then
            ThemeNumber = 24
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff8")) Then
            ThemeNumber = 25
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff9")) Then
            ThemeNumber = 26
            ToolbarColor = "#29346a"
            MenuColor = "#00349a"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff10")) Then
            ThemeNumber = 27
            ToolbarColor = "#36324d"
            MenuColor = "#04091d"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff11")) Then
            ThemeNumber = 28
            ToolbarColor = "#425fa3"
            MenuColor = "#06162f"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff12")) Then
            ThemeNumber = 29
            ToolbarColor = "#706d82"
            MenuColor = "#0d1217"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff13")) Then
            ThemeNumber = 30
            ToolbarColor = "#59555c"
            MenuColor = "#1c2331"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff14")) Then
            ThemeNumber = 31
            ToolbarColor = "#59555c"
            MenuColor = "#1c2331"
        End If
        If Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff15")) Then
            ThemeNumber = 32
            ToolbarColor = "#59555c"
            MenuColor = "#1c2331"
        End If
    End Sub
    ''' <summary>
    ''' Routes the Click of each drop-down item of the five top menus, and of the theme sub-menus
    ''' Mn1000 and Mn1100, to its group's handler. AddHandler stacks, so a second call would run
    ''' every handler twice per click; this is meant for one call.
    ''' </summary>
    Public Sub MenuEditor()
        Dim Control As ToolStripMenuItem
        For Each Control In MainMnu14.DropDownItems
            AddHandler Control.Click, AddressOf MainMnu14_Click
        Next
        For Each Control In MainMnu13.DropDownItems
            AddHandler Control.Click, AddressOf MainMnu13_Click
        Next
        For Each Control In MainMnu11.DropDownItems
            AddHandler Control.Click, AddressOf MainMnu11_Click
        Next
        For Each Control In MainMnu12.DropDownItems
            AddHandler Control.Click, AddressOf MainMnu12_Click
        Next
        For Each Control In MainMnu10.DropDownItems
            AddHandler Control.Click, AddressOf MainMnu10_Click
        Next
        ' OfType skips separators and other non-menu items; these theme items share
        ' MainMnu10_Click with MainMnu10's own items.
        For Each Control In Mn1000.DropDownItems.OfType(Of ToolStripMenuItem)()
            AddHandler Control.Click, AddressOf MainMnu10_Click
        Next
        For Each Control In Mn1100.DropDownItems.OfType(Of ToolStripMenuItem)()
            AddHandler Control.Click, AddressOf MainMnu10_Click
        Next
    End Sub
    ''' <summary>
    ''' Gives items 1 to 14 their vertical look: the image &lt;n&gt;V.png from Images/VerticalMenu
    ''' beside the executable, and a space-padded label. Image.FromFile throws if a file is missing.
    ''' Index 0 is not touched.
    ''' </summary>
    Private Sub FixMnuLekt()
        For I = 1 To 14
            MainMnu.Items(I).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/VerticalMenu/" & CStr(I) & "V.png")
        Next
        ' Every label ends in the ›  marker, which FixMnuSize's horizontal branch cuts off before
        ' trimming the padding.
        MainMnu.Items(1).Text = "Κύριες Εργασίες            ›"
        MainMnu.Items(2).Text = "Εκτυπώσεις                   ›"
        MainMnu.Items(3).Text = "M.I.S.                               ›"
        MainMnu.Items(4).Text = "Οικοδομικά                   ›"
        MainMnu.Items(5).Text = "Κυλιόμενα Ωράρια       ›"
        MainMnu.Items(6).Text = "Δ.Ε.Η.                              ›"
        MainMnu.Items(7).Text = "Ρολόι                              ›"
        MainMnu.Items(8).Text = "Μερίσματα                   ›"
        MainMnu.Items(9).Text = "Βοηθητικές                   ›"
        MainMnu.Items(10).Text = "Εξατομίκευση               ›"
        MainMnu.Items(11).Text = "Εκπαιδευτ. Videos       ›"
        MainMnu.Items(12).Text = "Γνωσιακή Βάση           ›"
        MainMnu.Items(13).Text = "Welberex Web             ›"
        MainMnu.Items(14).Text = "Επιλογή Μενού             ›"

    End Sub
    ''' <summary>
    ''' Rebuilds MainMnu for the mode in VertMenou: horizontal at the top with plain text, or
    ''' vertical at the left with images and fixed-size items. It works on items 1 to 14, so the
    ''' strip must hold at least 15 items.
    ''' </summary>
    Private Sub FixMnuSize()
        If VertMenou = False Then
            MainMnu.Dock = DockStyle.Top
            MainMnu.LayoutStyle = ToolStripLayoutStyle.Flow
            MainMnu.Font = New System.Drawing.Font("Segoe UI", 9!)
            ToolStripMenuItem1.Visible = False
            For I = 1 To 14
                MainMnu.Items(I).Image = Nothing
                MainMnu.Items(I).TextAlign = ContentAlignment.MiddleLeft
                MainMnu.Items(I).AutoSize = True
                MainMnu.Items(I).ImageScaling = ToolStripItemImageScaling.SizeToFit
                ' Drops the last character, then trims: Δ.Ε.Η. followed by spaces and › becomes
                ' Δ.Ε.Η.. The label must still end in the marker; running this branch twice in a
                ' row would cut a real letter, and MainMnu14_Click calls it only on an actual
                ' change of mode. An empty label gives length -1, which Strings.Left rejects with
                ' an exception.
                MainMnu.Items(I).Text = Trim(Strings.Left(MainMnu.Items(I).Text, Len(MainMnu.Items(I).Text) - 1))
                ' Mono's flow layout shows only the items that the last stack layout placed; an
                ' item added again, here at its own place, is placed.
                MainMnu.Items.Insert(I, MainMnu.Items(I))
            Next
        Else
            MainMnu.Dock = DockStyle.Left
            MainMnu.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow
            MainMnu.Font = New System.Drawing.Font("Segoe UI", 12!)
            MainMnu.ForeColor = Color.White
            ToolStripMenuItem1.Visible = True
            ' Restores the images and marked labels that the horizontal branch removed.
            FixMnuLekt()
            For I = 1 To 14
                MainMnu.Items(I).TextAlign = ContentAlignment.MiddleLeft
                MainMnu.Items(I).AutoSize = False
                ' Each item is a twentieth of MainClHei, rounded by CInt to even on a tie: 800
                ' gives 40, 810 gives 40.5 and so 40.
                MainMnu.Items(I).Height = CInt((MainClHei / 20))
                MainMnu.Items(I).ImageScaling = ToolStripItemImageScaling.SizeToFit
                MainMnu.Items(I).Width = 194
            Next
            ' Mono lays the strip out again only when asked, once the heights are set.
            MainMnu.PerformLayout()
        End If
    End Sub
    ''' <summary>
    ''' Shared by MainMnu14 and, through MenuEditor, its items. Mn1700 selects the horizontal menu
    ''' and any other item the vertical one; the choice goes to VertMenou and Param.Filler, then to
    ''' disk through SaveParam. Choosing the current mode returns before anything changes or is
    ''' saved.
    ''' </summary>
    Public Sub MainMnu14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnu14.Click

        Dim Control As ToolStripMenuItem
        Control = eventSender
        ' The parent item only opens its drop-down.
        If Control.Name = "MainMnu14" Then Exit Sub
        If Control.Name = "Mn1700" Then
            If VertMenou = False Then Exit Sub
            VertMenou = False
            ' The Mid statement overwrites one character of Filler in place; the second character
            ' holds the photo flag written in MainMnu10_Click.
            Mid(Param.Filler, 1, 1) = "0"
            FixMnuSize()

        Else
            If VertMenou = True Then Exit Sub
            VertMenou = True
            Mid(Param.Filler, 1, 1) = "1"
            FixMnuSize()
        End If
        ' A visible News window is closed and shown again as an MDI child docked at the bottom
        ' once the menu has moved. After Close, My.Forms.News hands back a new instance, so the
        ' following lines set up that fresh form.
        If My.Forms.News.Visible = True Then
            My.Forms.News.Close()
            My.Forms.News.MdiParent = Me
            My.Forms.News.Show()
            My.Forms.News.Dock = DockStyle.Bottom
        End If
        SaveParam()
    End Sub

    ''' <summary>
    ''' One handler for every item under MainMnu10, Mn1000 and Mn1100, chosen by Name: Mn1300
    ''' toggles the news window, Mn1200 the photo window, and any other item selects a theme
    ''' numbered by characters five and six of its name.
    ''' </summary>
    Public Sub MainMnu10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnu10.Click
        Dim Control As ToolStripMenuItem
        Dim Theme As Short
        Control = eventSender
        If Control.Name = "MainMnu10" Or Control.Name = "Mn1000" Or Control.Name = "Mn1100" Then Exit Sub
        If Control.Name = "Mn1300" Then
            ' The news toggle only hides or shows the form and writes nothing to Param, unlike the
            ' photo toggle below.
            If My.Forms.News.Visible = False Then
                My.Forms.News.MdiParent = Me
                My.Forms.News.Show()
                My.Forms.News.Dock = DockStyle.Bottom
                Control.Text = "Disable News"
                Control.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/hidephoto.png")
            Else
                My.Forms.News.Visible = False
                Control.Text = "Enable News"
                Control.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/viewphoto.png")
            End If
            Exit Sub
        End If
        If Control.Name = "Mn1200" Then
            If My.Forms.BmpFrm.Visible = True Then
                Control.Text = "Enable Photo"
                Control.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/viewphoto.png")
                For Each Control1 As Control In Me.Controls
                    If TypeOf Control1 Is MdiClient Then
                        Exit For
                    End If
                Next
                My.Forms.BmpFrm.Close()
                ' The second character of Param.Filler records whether the photo window is open;
                ' SaveParam stores it at once.
                Mid(Param.Filler, 2, 1) = "0"
                SaveParam()
            Else
                Control.Text = "Disable Photo"
                Control.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/hidephoto.png")
                My.Forms.BmpFrm.MdiParent = Me
                My.Forms.BmpFrm.Show()
                My.Forms.BmpFrm.SendToBack()
                Mid(Param.Filler, 2, 1) = "1"
                SaveParam()
            End If
            Exit Sub
        End If
        ' Val reads two characters from the fifth: Mn1017 gives 17, Mn1105 gives 05 and so theme
        ' 5.
        Theme = Val(Mid(Control.Name, 5, 2))
        ' Items 33 and 34 pick no theme of their own; they reapply TempThemeNumber, the theme the
        ' hover handler set aside before its preview.
        If Theme = 33 Or Theme = 34 Or Control.Name = "Mn1200" Then Theme = TempThemeNumber
        TempThemeNumber = Theme
        ThemeNumber = Theme
        ' The colors below are read after SaveTheme, so they reflect whatever it left in
        ' Param.Colors(7), ToolbarColor and MenuColor.
        SaveTheme()
        For Each Control1 As Control In Me.Controls
            If TypeOf Control1 Is MdiClient Then
                ' Themes 1 to 16 paint the MDI area with the stored background color; higher
                ' numbers use white.
                If ThemeNumber <= 16 Then
                    Control1.BackColor = ColorTranslator.FromOle(Param.Colors(7))
                Else
                    Control1.BackColor = ColorTranslator.FromHtml("#ffffff")
                End If
                Exit For
            End If
        Next
        MainTools.BackColor = ColorTranslator.FromHtml(ToolbarColor)
        MainMnu.BackColor = ColorTranslator.FromHtml(MenuColor)
        ' The photo window is closed and reshown behind the other children; after Close My.Forms
        ' gives a new instance, so the form is created anew after the theme change.
        If My.Forms.BmpFrm.Visible = True Then
            My.Forms.BmpFrm.Close()
            My.Forms.BmpFrm.MdiParent = Me
            My.Forms.BmpFrm.Show()
            My.Forms.BmpFrm.SendToBack()
        End If
        If My.Forms.News.Visible = True Then
            ' News takes the stored background up to theme 16 and the toolbar color above it; its
            ' list copies the form's color.
            If ThemeNumber <= 16 Then
                My.Forms.News.BackColor = ColorTranslator.FromOle(Param.Colors(7))
            Else
                My.Forms.News.BackColor = ColorTranslator.FromHtml(ToolbarColor)
            End If
            My.Forms.News.NewsLst.BackColor = My.Forms.News.BackColor
        End If
        ' The hover handler turns AutoClose off so the menu stays open during a preview; a click
        ' turns it back on before closing.
        MainMnu10.DropDown.AutoClose = True
        Mn1000.DropDown.AutoClose = True
        Mn1100.DropDown.AutoClose = True
        ' Items 33 and 34 close the menu without moving the selection mark to themselves.
        If Val(Mid(Control.Name, 5, 2)) = 33 Or Val(Mid(Control.Name, 5, 2)) = 34 Then
            MainMnu10.DropDown.Close()
            Exit Sub
        End If
        Dim Item As ToolStripMenuItem

        ' Clears the red mark and image from every theme item in both sub-menus, so only the
        ' clicked item carries the mark afterwards.
        For Each Item In Mn1000.DropDownItems.OfType(Of ToolStripMenuItem)()
            Item.ForeColor = Color.Black
            Item.Image = Nothing
        Next
        For Each Item In Mn1100.DropDownItems.OfType(Of ToolStripMenuItem)()
            Item.ForeColor = Color.Black
            Item.Image = Nothing
        Next
        Control.ForeColor = ColorTranslator.FromHtml("#d80027")
        Control.Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Images/canvas.png")
        MainMnu10.DropDown.Close()
    End Sub
    ''' <summary>
    ''' Previews the hovered theme: applies its number through SaveTheme, repaints as
    ''' MainMnu10_Click does, then puts ThemeNumber back. TempThemeNumber keeps the committed number
    ''' across hovers, since ThemeNumber is restored to it before the next hover copies it again.
    ''' Nothing SaveTheme did for the hovered number is undone here; a click, or items 33 and 34,
    ''' apply a theme again.
    ''' </summary>
    Public Sub MainMnu10_MouseHover(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MainMnu10.MouseHover

        Dim Control As ToolStripMenuItem
        Dim Theme As Short
        Control = eventSender

        ' Parent items and items 33 and 34 preview nothing.
        If Control.Name = "MainMnu10" Or Control.Name = "Mn1033" Or Control.Name = "Mn1034" Or Control.Name = "Mn1000" Or Control.Name = "Mn1100" Then Exit Sub
        ' Keeps all three drop-downs open while the preview repaints the window; MainMnu10_Click
        ' sets AutoClose back.
        Mn1000.DropDown.AutoClose = False
        Mn1100.DropDown.AutoClose = False
        MainMnu10.DropDown.AutoClose = False
        Theme = Val(Mid(Control.Name, 5, 2))
        TempThemeNumber = ThemeNumber
        ThemeNumber = Theme
        SaveTheme()
        For Each Control1 As Control In Me.Controls
            If TypeOf Control1 Is MdiClient Then
                If ThemeNumber <= 16 Then
                    Control1.BackColor = ColorTranslator.FromOle(Param.Colors(7))
                Else
                    Control1.BackColor = ColorTranslator.FromHtml("#ffffff")
                End If
                Exit For
            End If
        Next
        MainTools.BackColor = ColorTranslator.FromHtml(ToolbarColor)
        MainMnu.BackColor = ColorTranslator.FromHtml(MenuColor)
        If My.Forms.BmpFrm.Visible = True Then
            My.Forms.BmpFrm.Close()
            My.Forms.BmpFrm.MdiParent = Me
            My.Forms.BmpFrm.Show()
            My.Forms.BmpFrm.SendToBack()
        End If
        If My.Forms.News.Visible = True Then
            If ThemeNumber <= 16 Then
                My.Forms.News.BackColor = ColorTranslator.FromOle(Param.Colors(7))
            Else
                My.Forms.News.BackColor = ColorTranslator.FromHtml(ToolbarColor)
            End If
            My.Forms.News.NewsLst.BackColor = My.Forms.News.BackColor
        End If
        ThemeNumber = TempThemeNumber
    End Sub
End Class
