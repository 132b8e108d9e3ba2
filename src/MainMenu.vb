' Drives periodic background work and the colour theme for the main form. On each IntTmr0 tick,
' one timer runs the live and remote downloads, a notification step and a version check. A second
' timer keeps the status bar's Caps, Num and clock slots current. SaveTheme maps the selected
' ThemeNumber onto three colour settings shared with the rest of the class: Param.Colors(7),
' ToolbarColor and MenuColor. It then persists them through SaveParam, so ThemeNumber must be set
' before SaveTheme is called.
Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Calls the downloads, the notification step and the version check in the listed order on
    ''' every tick, so NotifyUs always comes after both download calls within the same tick.
    ''' </summary>
    Private Sub IntTmr_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IntTmr0.Tick


        DownLoadLive()
        DownLoadRemote()
        NotifyUs()

        If IntVersionCheck(True) Then

        End If

    End Sub
    ''' <summary>
    ''' Items 2, 3 and 4 of Stbar are fixed slots for Caps Lock, Num Lock and the clock, so the
    ''' status bar needs at least five items. A key that is off writes an empty string, which blanks
    ''' its slot rather than leaving the previous text in place.
    ''' </summary>
    Private Sub StTmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles StTmr.Tick
        Stbar.Items(2).Text = IIf(My.Computer.Keyboard.CapsLock = True, "Caps", "")
        Stbar.Items(3).Text = IIf(My.Computer.Keyboard.NumLock = True, "Num", "")
        ' "HH" is the 24-hour clock, so 14:05 shows as 14:05. The time refreshes only as often as
        ' StTmr ticks.
        Stbar.Items(4).Text = DateTime.Now.ToString("HH:mm")


    End Sub
    ''' <summary>
    ''' Each theme is matched by its own If block rather than ElseIf, so all 32 tests run on every
    ''' call. The numbers are distinct, so at most one block assigns the colours.
    ''' </summary>
    Private Sub SaveTheme()
        If ThemeNumber = 1 Then
            ' ToOle packs the colour with blue in the high byte and red in the low byte. For
            ' example, #0e131a gives R=0x0E, G=0x13 and B=0x1A, which packs to 0x1A130E, or
            ' 1708814. ToolbarColor and MenuColor, by contrast, keep the hex text as written.
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0e131a"))
            ToolbarColor = "#191f28"
            MenuColor = "#0e131a"
        End If
        If ThemeNumber = 2 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#121314"))
            ToolbarColor = "#222326"
            MenuColor = "#222326"

        End If
        If ThemeNumber = 3 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#161925"))
            ToolbarColor = "#161925"
            MenuColor = "#1f2334"
        End If

        If ThemeNumber = 4 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0c0d11"))
            ToolbarColor = "#111217"
            MenuColor = "#111217"
        End If
        If ThemeNumber = 5 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#272634"))
            ToolbarColor = "#272634"
            MenuColor = "#14131f"
        End If
        If ThemeNumber = 6 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#0d102f"))
            ToolbarColor = "#0d102f"

            MenuColor = "#212542"
        End If

        If ThemeNumber = 7 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#16192a"))
            ToolbarColor = "#171c30"
            MenuColor = "#262d47"
        End If
        If ThemeNumber = 8 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#1f2735"))
            ToolbarColor = "#1f2735"
            ' The menu colour is lighter than the toolbar here, unlike most of the themes 1 to 16.
            MenuColor = "#727d8d"
        End If
        If ThemeNumber = 9 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#182e68"))
            ToolbarColor = "#182e68"
            MenuColor = "#234380"
        End If

        If ThemeNumber = 10 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#12161e"))
            ToolbarColor = "#1f2631"
            MenuColor = "#0d1018"
        End If
        If ThemeNumber = 11 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#282e54"))
            ToolbarColor = "#171c30"
            MenuColor = "#0e1224"
        End If
        If ThemeNumber = 12 Then
            ' One step from theme 16's #010a1b, the same to the eye, so GetTheme tells the two apart.
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#010a1a"))
            ToolbarColor = "#010a1b"
            MenuColor = "#01112b"
        End If
        If ThemeNumber = 13 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#02000d"))
            ToolbarColor = "#02000d"
            MenuColor = "#3b0b37"
        End If
        If ThemeNumber = 14 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#2f363f"))
            ToolbarColor = "#010712"
            MenuColor = "#0c0f14"
        End If
        If ThemeNumber = 15 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#1c1d22"))
            ToolbarColor = "#010712"
            MenuColor = "#010712"
        End If
        If ThemeNumber = 16 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#010a1b"))
            ' This toolbar and menu pair reuses theme 8's toolbar value, #1f2735, for both bars.
            ToolbarColor = "#1f2735"
            MenuColor = "#1f2735"
        End If

        If ThemeNumber = 17 Then
            ' Themes 17 to 32 share few toolbar and menu pairs. Themes 17, 26, 27, 28, 30, 31 and
            ' 32 all use #222222 and #1d1d27, and themes 23 to 25 all use #151829 and #15131e. For
            ' those themes, the Colors(7) value is the only setting that differs, and each one is
            ' distinct.
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffffff"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If ThemeNumber = 18 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff1"))
            ToolbarColor = "#353b50"
            MenuColor = "#0f172a"
        End If
        If ThemeNumber = 19 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff2"))
            ToolbarColor = "#252831"
            MenuColor = "#575966"
        End If

        If ThemeNumber = 20 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff3"))
            ToolbarColor = "#353b50"
            MenuColor = "#1f2735"
        End If
        If ThemeNumber = 21 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff4"))
            ToolbarColor = "#2e3440"
            MenuColor = "#1c2331"
        End If
        If ThemeNumber = 22 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff5"))
            ' The toolbar and menu colours match theme 1 exactly, so only Colors(7) separates the
            ' two themes.
            ToolbarColor = "#191f28"
            MenuColor = "#0e131a"
        End If

        If ThemeNumber = 23 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff6"))
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If
        If ThemeNumber = 24 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff7"))
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If
        If ThemeNumber = 25 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff8"))
            ToolbarColor = "#151829"
            MenuColor = "#15131e"
        End If

        If ThemeNumber = 26 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#fffff9"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If ThemeNumber = 27 Then
            ' From here the Colors(7) values continue the run with #ffff10 onward, changing the
            ' last two hex digits instead of one, so each theme still gets its own value.
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff10"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If ThemeNumber = 28 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff11"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If

        If ThemeNumber = 29 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff12"))
            ToolbarColor = "#706d82"
            MenuColor = "#0d1217"
        End If
        If ThemeNumber = 30 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff13"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If ThemeNumber = 31 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff14"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        If ThemeNumber = 32 Then
            Param.Colors(7) = ColorTranslator.ToOle(ColorTranslator.FromHtml("#ffff15"))
            ToolbarColor = "#222222"
            MenuColor = "#1d1d27"
        End If
        ' SaveParam runs whether or not any block matched. A ThemeNumber outside 1 to 32 leaves
        ' all three colour values as they were, and they are saved again unchanged.
        SaveParam()
    End Sub

End Class
