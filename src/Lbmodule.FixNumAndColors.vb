' Normalises typed dates and numbers and applies one colour scheme to a form. A date entry is
' expanded from its digit count into dd/MM/yyyy, taking any missing month, year or century from
' Sdate, and is accepted only if CDate converts it. Numbers in text boxes and labels are rounded
' to a chosen count of decimals by scaling into an Integer. They are then formatted with a fixed
' number of decimals, left-padded so the decimal mark lands at a fixed position, and cut to the
' control's width. The colour routine walks the form's controls and, inside tab pages, group boxes
' and panels down to a limited depth, picks colours by control type and by the Lbl name prefix.
Partial Module Lbmodule

    ''' <summary>
    ''' Rewrites Ddate in place and returns True only when the final string converts with CDate. Any
    ''' failure jumps to Hell with the False set at the start, including CDate throwing on an empty
    ''' or impossible date. Ddate is then left as built so far, which may be empty or a partly built
    ''' date.
    ''' </summary>
    Public Function FixDate(ByRef Ddate As String) As Boolean
        On Error GoTo Hell
        FixDate = False
        Ddate = Trim(Ddate)
        ' Numeric strings pass this test at any length, but a non-numeric entry survives only at
        ' 10 characters, the separated form handled by Case 10. Anything else is emptied and so
        ' fails.
        If Not IsNumeric(Ddate) And Len(Ddate) <> 10 Then Ddate = ""
        ' The length picks the shape. With Sdate in 2024, 1503 becomes 15/03/2024, and 150324 also
        ' becomes 15/03/2024 because the century is taken from the first two digits of Sdate's
        ' year.
        Select Case Len(Ddate)
            Case 2 'dd
                ' Month(Sdate) has no leading zero, so 07 in March 2024 first reads 07/3/2024 and
                ' is passed through CDate and Format to reach 07/03/2024. A day that does not
                ' exist in that month makes CDate throw here.
                Ddate = Ddate & "/" & Month(Sdate) & "/" & Year(Sdate)
                Ddate = Format(CDate(Ddate), "dd/MM/yyyy")
            Case 4 'ddmm
                Ddate = Mid(Ddate, 1, 2) & "/" & Mid(Ddate, 3, 2) & "/" & Year(Sdate)
            Case 6 'ddmmyy
                Ddate = Mid(Ddate, 1, 2) & "/" & Mid(Ddate, 3, 2) & "/" & Mid(Year(Sdate), 1, 2) & Mid(Ddate, 5, 2)
            Case 8 'ddmmyyyy
                Ddate = Mid(Ddate, 1, 2) & "/" & Mid(Ddate, 3, 2) & "/" & Mid(Ddate, 5, 4)
            Case 10
                ' Characters 3 and 6 are dropped whatever they are, so 15.03.2024 and 15-03-2024
                ' both become 15/03/2024.
                Ddate = Mid(Ddate, 1, 2) & "/" & Mid(Ddate, 4, 2) & "/" & Mid(Ddate, 7, 4)
            Case Else : Ddate = ""
        End Select
        ' Characters 7 and 8 are the first two year digits, so years 0000 to 0099 typed in full
        ' are rejected by emptying Ddate.
        If Mid(Ddate, 7, 2) = "00" Then Ddate = ""
        ' IsDate on a Date value is True, so the real test is whether CDate accepts the string
        ' under the current culture's date settings. A string it rejects raises an error and
        ' reaches Hell instead.
        If IsDate(CDate(Ddate)) Then FixDate = True
Hell:

    End Function

    ''' <summary>
    ''' Adding 0.01 before Math.Round, which rounds halves to even by default, pushes an exact half
    ''' upward: 2.5 becomes 2.51 and gives 3, not 2. The result is an Integer, so with Dec above
    ''' zero CInt rounds the kept decimals away again. Values outside the Integer range raise an
    ''' overflow to the caller.
    ''' </summary>
    Public Function RoundNum(ByVal Rslt As Double, Optional ByVal Dec As Byte = 0) As Integer
        RoundNum = CInt(Math.Round(Rslt + 0.01, Dec))
    End Function

    ''' <summary>
    ''' Any runtime error goes to Hell, which zeroes Ri and resumes at the next statement, so a
    ''' failing step is skipped rather than reported.
    ''' </summary>
    Public Sub FixNumTxt(ByVal Numb As TextBox, Optional ByVal Dec As Byte = 0, Optional ByVal Xil As Boolean? = Nothing)
        Dim R As String, Ri As Integer
        On Error GoTo Hell
        ' Without Xil, amounts with decimals get thousands marks (as their Leave handlers pass) and whole numbers such as years none.
        If Xil Is Nothing Then Xil = Dec <> 0
        ' R keeps the original text even when the box is reset to 0 here, so a blank entry later
        ' fails IsNumeric and becomes 0 through R.
        R = Numb.Text
        If Trim(R) = "" Then Numb.Text = "0"
        ' Over-long entries are cut to their first 9 characters when decimals or thousands marks
        ' are wanted, which drops trailing digits rather than rounding.
        If Len(R) > 9 And (Dec <> 0 Or Xil = True) Then R = Left(R, 9)
        ' When Dec is set and no comma was typed, the first point is turned into a comma before
        ' the numeric test and the conversion below.
        If InStr(1, R, ",") = 0 And Dec <> 0 Then
            I = InStr(1, R, ".")
            If I <> 0 Then Mid$(R, I, 1) = ","
        End If
        If Not IsNumeric(R) Then R = "0"
        ' Scaling by 10^Dec and storing in an Integer rounds the value to Dec decimals, so 12.3
        ' with Dec 2 gives Ri 1230. A result beyond the Integer range raises an error, the handler
        ' sets Ri to 0, and the box shows zero.
        Ri = R * (10 ^ Dec)
        ' Four decimals are formatted in both branches so the decimal mark sits at a fixed place
        ' from the right; Xil only adds group separators.
        If Xil = False Then
            R = Format(Ri / (10 ^ Dec), "##########0.0000")
        Else
            R = Format(Ri / (10 ^ Dec), "###,###,##0.0000")
        End If
        ' Padding to 16 characters puts the decimal mark at position 12 and the four decimals at
        ' 13 to 16. A formatted value longer than 16 characters makes New String fail, and Resume
        ' Next carries on with R unpadded.
        R = New String(" ", 16 - Len(R)) & R
        ' Each case takes MaxLength characters ending just after the Dec-th decimal, so Dec 0 ends
        ' at 11 and drops the mark. For example, 1234.5 with Dec 2, Xil False and MaxLength 8 pads
        ' to seven spaces then 1234.5000, and Mid from 7 gives a space plus 1234.50. Wider numbers
        ' lose leading digits. A MaxLength that pushes the start below 1 makes Mid fail and leaves
        ' the text unchanged, and Dec above 4 matches no case.
        Select Case Dec
            Case 0 : Numb.Text = Mid(R, 12 - Numb.MaxLength, Numb.MaxLength)
            Case 1 : Numb.Text = Mid(R, 14 - Numb.MaxLength, Numb.MaxLength)
            Case 2 : Numb.Text = Mid(R, 15 - Numb.MaxLength, Numb.MaxLength)
            Case 3 : Numb.Text = Mid(R, 16 - Numb.MaxLength, Numb.MaxLength)
            Case 4 : Numb.Text = Mid(R, 17 - Numb.MaxLength, Numb.MaxLength)
        End Select
        Numb.Text = Trim(Numb.Text)
        Exit Sub
Hell: Ri = 0 : Resume Next
    End Sub

    ''' <summary>
    ''' Formats a label the same way as FixNumTxt, but with three decimals, Dec from 0 to 3 and the
    ''' width taken from Length. There is no error handler, so a failed conversion or an Integer
    ''' overflow propagates to the caller.
    ''' </summary>
    Public Sub FixNumLbl(ByVal Numb As Label, ByVal Dec As Byte, ByRef Length As Byte, ByVal Xil As Boolean)
        Dim R As String, Ri As Integer
        If Trim(Numb.Text) = "" Then Numb.Text = "0"
        ' Text of 9 or more characters is cut to its first 8, and that cut text is written back to
        ' the label before conversion.
        If Len(Numb.Text) >= 9 Then Numb.Text = Left(Numb.Text, 8)
        If Not IsNumeric(Numb.Text) Then Numb.Text = "0"
        ' The value is rounded twice: to three places by Format, then to Dec places by the Integer
        ' assignment.
        Ri = Format(CDbl(Numb.Text), "########0.000") * (10 ^ Dec)
        If Xil = False Then
            R = Format(Ri / (10 ^ Dec), "##########0.000")
        Else
            R = Format(Ri / (10 ^ Dec), "###,###,##0.000")
        End If
        ' Padding to 15 again puts the decimal mark at position 12. For example, 42 with Dec 1,
        ' Xil False and Length 6 gives nine spaces then 42.000, and Mid from 8 for 6 characters
        ' gives two spaces then 42.0.
        R = New String(" ", 15 - Len(R)) & R
        Select Case Dec
            Case 0 : Numb.Text = Mid(R, 12 - Length, Length)
            Case 1 : Numb.Text = Mid(R, 14 - Length, Length)
            Case 2 : Numb.Text = Mid(R, 15 - Length, Length)
            Case 3 : Numb.Text = Mid(R, 16 - Length, Length)
        End Select
        Numb.Text = Trim(Numb.Text)
    End Sub

    ''' <summary>
    ''' Because And and Or evaluate both sides, Name.Substring runs for every control visited, not
    ''' only labels. A control or tool-strip item whose name is shorter than the prefix therefore
    ''' throws, and with no handler the exception leaves this sub with the form partly coloured.
    ''' </summary>
    Public Sub FixColors(ByRef Frm As Form)
        Frm.BackColor = ColorTranslator.FromHtml("#dedede")
        Dim i, i1, i2, i3, i4 As Short
        For i = 0 To Frm.Controls.Count - 1
            ' A web browser is passed over, so the checks below run on the control after it.
            If TypeOf Frm.Controls.Item(i) Is AxSHDocVw.AxWebBrowser Then Continue For
            ' For labels the two tests exclude each other: a Lbl-prefixed label takes the caption
            ' colours, while any other label is turned white like a text box.
            If (TypeOf Frm.Controls.Item(i) Is Label And Frm.Controls.Item(i).Name.Substring(0, 3) = "Lbl") Or _
                TypeOf Frm.Controls.Item(i) Is CheckBox Then
                With CObj(Frm.Controls.Item(i))
                    .BackColor = ColorTranslator.FromHtml("#aab6c1")
                    .ForeColor = Color.Black
                End With
            End If
            If (TypeOf Frm.Controls.Item(i) Is Label And Frm.Controls.Item(i).Name.Substring(0, 3) <> "Lbl") Or _
                TypeOf Frm.Controls.Item(i) Is TextBox Or _
                TypeOf Frm.Controls.Item(i) Is AxMSFlexGridLib.AxMSFlexGrid Then
                ' Late binding through CObj lets the grid-only colour properties be set without a
                ' cast; they are set only when the control is a flex grid.
                With CObj(Frm.Controls.Item(i))
                    .BackColor = Color.White
                    .ForeColor = Color.Black
                    If TypeOf Frm.Controls.Item(i) Is AxMSFlexGridLib.AxMSFlexGrid Then
                        .BackColorSel = ColorTranslator.FromHtml("#727c90") : .ForeColorSel = Color.White
                        .BackColorFixed = ColorTranslator.FromHtml("#c4c3c3") : .ForeColorFixed = Color.Black
                    Else
                    End If
                End With
            End If
            If TypeOf Frm.Controls.Item(i) Is TabControl Then
                ' Tab controls and top-level group boxes take colours from Param.Colors entries 8
                ' and 2, converted from OLE colour values. The children of a group box at this
                ' level are not recoloured.
                Frm.Controls.Item(i).BackColor = ColorTranslator.FromOle(Param.Colors(8))
            End If
            If TypeOf Frm.Controls.Item(i) Is GroupBox Then
                Frm.Controls.Item(i).ForeColor = ColorTranslator.FromOle(Param.Colors(2))
            End If
            If TypeOf Frm.Controls.Item(i) Is ToolStrip Then
                With CType(Frm.Controls(i), ToolStrip)
                    .BackColor = ColorTranslator.FromHtml("#3b465a")
                    ' Image scaling is turned off for items of any type, while only Lbl-prefixed
                    ' labels and text boxes also get colours.
                    For i1 = 0 To .Items.Count - 1
                        .Items(i1).ImageScaling = ToolStripItemImageScaling.None
                        If TypeOf .Items(i1) Is ToolStripLabel And _
                            .Items(i1).Name.Substring(0, 3) = "Lbl" Then
                            .Items(i1).BackColor = ColorTranslator.FromHtml("#c4c3c3")
                            .Items(i1).ForeColor = Color.Black
                        End If
                        If TypeOf .Items(i1) Is ToolStripTextBox Then
                            .Items(i1).BackColor = Color.White
                            .Items(i1).ForeColor = Color.Black
                        End If
                    Next
                End With
            End If
            If TypeOf Frm.Controls.Item(i) Is TabControl Then
                With CType(Frm.Controls(i), TabControl)
                    Dim Page As TabPage
                    For Each Page In .TabPages
                        ' Each assignment replaces the previous one, so every page ends with the
                        ' last colour.
                        Page.BackColor = ColorTranslator.FromHtml("#dad8dd") : Page.BackColor = ColorTranslator.FromHtml("#edeef0") : Page.BackColor = ColorTranslator.FromHtml("#e6ecf2")
                    Next
                    For i1 = 0 To .Controls.Count - 1
                        If (TypeOf .Controls.Item(i1) Is Label And .Controls.Item(i1).Name.Substring(0, 3) = "Lbl") Or _
                        TypeOf .Controls.Item(i1) Is CheckBox Then
                            .Controls.Item(i1).BackColor = ColorTranslator.FromHtml("#aab6c1")
                            .Controls.Item(i1).ForeColor = Color.Black
                        End If
                        If (TypeOf .Controls.Item(i1) Is Label And .Controls.Item(i1).Name.Substring(0, 3) <> "Lbl") Or _
                        TypeOf .Controls.Item(i1) Is TextBox Or _
                        TypeOf .Controls.Item(i1) Is AxMSFlexGridLib.AxMSFlexGrid Then
                            .Controls.Item(i1).BackColor = Color.White
                            .Controls.Item(i1).ForeColor = Color.Black
                            If TypeOf .Controls.Item(i1) Is AxMSFlexGridLib.AxMSFlexGrid Then
                                CObj(.Controls.Item(i1)).BackColorSel = Color.Black : CObj(.Controls.Item(i1)).ForeColorSel = Color.White
                                CObj(.Controls.Item(i1)).BackColorFixed = ColorTranslator.FromHtml("#c4c3c3") : CObj(.Controls.Item(i1)).ForeColorFixed = Color.Black
                            End If
                        End If
                        ' Inside group boxes the caption test uses the two-letter prefix Lb, so
                        ' names here need only two characters, and a label starting with Lb but
                        ' not Lbl counts as a caption.
                        If TypeOf .Controls.Item(i1) Is GroupBox Then
                            Dim GB As GroupBox = .Controls.Item(i1)
                            For i2 = 0 To GB.Controls.Count - 1
                                If (TypeOf GB.Controls.Item(i2) Is Label And GB.Controls.Item(i2).Name.Substring(0, 2) = "Lb") Or _
                                    TypeOf GB.Controls.Item(i2) Is CheckBox Then
                                    GB.Controls.Item(i2).BackColor = ColorTranslator.FromHtml("#aab6c1")
                                    GB.Controls.Item(i2).ForeColor = Color.Black
                                End If
                                If (TypeOf GB.Controls.Item(i2) Is Label And GB.Controls.Item(i2).Name.Substring(0, 2) <> "Lb") Or _
                                    TypeOf GB.Controls.Item(i2) Is TextBox Then
                                    GB.Controls.Item(i2).BackColor = Color.White
                                    GB.Controls.Item(i2).ForeColor = Color.Black
                                End If
                            Next
                        End If
                        ' Children of each tab page are coloured directly. Group boxes and panels
                        ' on a page are searched one level further, and panels inside those panels
                        ' one more level. Group boxes inside panels, and anything deeper, keep
                        ' their colours.
                        If TypeOf .Controls.Item(i1) Is TabPage Then
                            Dim TP As TabPage = .Controls.Item(i1)
                            For i2 = 0 To TP.Controls.Count - 1
                                If TypeOf TP.Controls.Item(i2) Is AxSHDocVw.AxWebBrowser Then
                                    Continue For
                                End If
                                If (TypeOf TP.Controls.Item(i2) Is Label And TP.Controls.Item(i2).Name.Substring(0, 3) = "Lbl") Or _
                                TypeOf TP.Controls.Item(i2) Is CheckBox Then
                                    TP.Controls.Item(i2).BackColor = ColorTranslator.FromHtml("#aab6c1")
                                    TP.Controls.Item(i2).ForeColor = Color.Black
                                End If
                                If (TypeOf TP.Controls.Item(i2) Is Label And TP.Controls.Item(i2).Name.Substring(0, 3) <> "Lbl") Or _
                                TypeOf TP.Controls.Item(i2) Is TextBox Then
                                    TP.Controls.Item(i2).BackColor = Color.White
                                    TP.Controls.Item(i2).ForeColor = Color.Black
                                End If
                                ' Flex grids on tab pages get a black selection background, unlike
                                ' the colour given to grids placed on the form itself.
                                If TypeOf TP.Controls.Item(i2) Is AxMSFlexGridLib.AxMSFlexGrid Then
                                    CObj(TP.Controls.Item(i2)).BackColorSel = Color.Black : CObj(TP.Controls.Item(i2)).ForeColorSel = Color.White
                                    CObj(TP.Controls.Item(i2)).BackColorFixed = ColorTranslator.FromHtml("#c4c3c3") : CObj(TP.Controls.Item(i2)).ForeColorFixed = Color.Black
                                End If
                                If TypeOf TP.Controls.Item(i2) Is GroupBox Then
                                    Dim GB As GroupBox = TP.Controls.Item(i2)
                                    For i3 = 0 To GB.Controls.Count - 1
                                        If (TypeOf GB.Controls.Item(i3) Is Label And GB.Controls.Item(i3).Name.Substring(0, 2) = "Lb") Or _
                                            TypeOf GB.Controls.Item(i3) Is CheckBox Then
                                            GB.Controls.Item(i3).BackColor = ColorTranslator.FromHtml("#aab6c1")
                                            GB.Controls.Item(i3).ForeColor = Color.Black
                                        End If
                                        If (TypeOf GB.Controls.Item(i3) Is Label And GB.Controls.Item(i3).Name.Substring(0, 2) <> "Lb") Or _
                                            TypeOf GB.Controls.Item(i3) Is TextBox Then
                                            GB.Controls.Item(i3).BackColor = Color.White
                                            GB.Controls.Item(i3).ForeColor = Color.Black
                                        End If
                                    Next
                                End If
                                If TypeOf TP.Controls.Item(i2) Is Panel Then
                                    Dim P As Panel = TP.Controls.Item(i2)
                                    For i3 = 0 To P.Controls.Count - 1
                                        If (TypeOf P.Controls.Item(i3) Is Label And P.Controls.Item(i3).Name.Substring(0, 3) = "Lbl") Or _
                                            TypeOf P.Controls.Item(i3) Is CheckBox Then
                                            P.Controls.Item(i3).BackColor = ColorTranslator.FromHtml("#aab6c1")
                                            P.Controls.Item(i3).ForeColor = Color.Black
                                        ElseIf (TypeOf P.Controls.Item(i3) Is Label And P.Controls.Item(i3).Name.Substring(0, 3) <> "Lbl") Or _
                                            TypeOf P.Controls.Item(i3) Is TextBox Then
                                            P.Controls.Item(i3).BackColor = Color.White
                                            P.Controls.Item(i3).ForeColor = Color.Black
                                        ElseIf TypeOf P.Controls.Item(i3) Is Panel Then
                                            Dim PP As Panel = P.Controls.Item(i3)
                                            For i4 = 0 To PP.Controls.Count - 1
                                                If (TypeOf PP.Controls.Item(i4) Is Label And PP.Controls.Item(i4).Name.Substring(0, 3) = "Lbl") Or _
                                                    TypeOf PP.Controls.Item(i4) Is CheckBox Then
                                                    PP.Controls.Item(i4).BackColor = ColorTranslator.FromHtml("#aab6c1")
                                                    PP.Controls.Item(i4).ForeColor = Color.Black
                                                End If
                                                If (TypeOf PP.Controls.Item(i4) Is Label And PP.Controls.Item(i4).Name.Substring(0, 3) <> "Lbl") Or _
                                                    TypeOf PP.Controls.Item(i4) Is TextBox Then
                                                    PP.Controls.Item(i4).BackColor = Color.White
                                                    PP.Controls.Item(i4).ForeColor = Color.Black
                                                End If
                                            Next
                                        End If
                                    Next
                                End If
                            Next
                        End If
                    Next
                End With
            End If
        Next
    End Sub
End Module
