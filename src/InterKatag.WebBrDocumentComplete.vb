' Automates an embedded browser session on the e-services site, advancing one step each time a
' page finishes loading: it logs in, moves from the landing page to the Anaggelies page, and fills
' that page's form over several loads. Most values come from the current row of the form-level
' recordset Rslt; some come from queries on MisCon, from Sdate and from EntPar. Shared counters
' carry progress between events. YekaCod gates the login and landing-page steps. FrstTm walks the
' Anaggelies page through stages 0 to 7. UniqeCon keeps the session token cut from the address
' after login, and Tmr is started once the location lists have been handled.
Imports VB = Microsoft.VisualBasic
Imports MSHTML

Partial Public Class InterKatag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles DocumentComplete for both WebBr0 and WebBr1, but every page test below reads
    ''' WebBr(0).LocationURL. The event's own URL is used only for the early exits and the final
    ''' close check. Because the stage counters live on the form, the order of page loads decides
    ''' which step runs.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        Dim URL As String
        Dim OmdPara As Integer
        ' One recordset object is reused for up to five queries in turn (Ergaz, Kins, KalPerEnot,
        ' KalDimos, KalKoin). Each Open is paired with a Close before the next Open, and a second
        ' Open on a recordset that is still open raises an error.
        Dim RecAdo As New ADODB.Recordset
        URL = eventArgs.uRL.ToString
        ' Loads whose URL is exactly "javascript:false" end the handler at once, before the error
        ' handler is set.
        If URL = "javascript:false" Then Exit Sub
        ' From here on, a runtime error jumps to Exe, which resumes at the following statement. A
        ' missing page element, a Null field or a failed query therefore skips just that
        ' statement, and the rest of the stage still runs.
        On Error GoTo Exe
        ' Any URL containing AnaggeliesPrintPDF skips all stage logic and goes straight to
        ' cleanup.
        If InStr(1, URL, "AnaggeliesPrintPDF") Then GoTo Fin
        Dim Thesi As Integer
        Dim HTMLDoc As HTMLDocument
        ' The site prefix tested here is 29 characters long. That length is why the session token
        ' below starts at character 30. This block fires only for the login page that carries the
        ' ReturnUrl suffix.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And _
           VB.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
            ' YekaCod makes the login run once. The first matching load raises it from 0 to 1 and
            ' fills the form; a later load of the same page with YekaCod = 1 leaves without doing
            ' anything.
            If YekaCod = 1 Then Exit Sub
            YekaCod += 1
            ' Takes the 24 characters right after the prefix as the session token. The
            ' Default-page step below rebuilds the Anaggelies address from this token, so a token
            ' of any other length would produce a wrong address.
            UniqeCon = VB.Mid(WebBr(0).LocationURL, 30, 24)
            HTMLDoc = WebBr(0).Document
            ' The user name and password come from the last two columns of Rslt (Count-2 and
            ' Count-1), trimmed.
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = VB.Trim(Rslt.fields(Rslt.Fields.Count - 2).value)
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = VB.Trim(Rslt.fields(Rslt.Fields.Count - 1).value)
            Dim Ro As HTMLInputElement
            ' The second character of column Count-38 acts as a switch. When it is the digit 1,
            ' the UsePararthmaBox input is clicked before login; Val of any other character gives
            ' a value other than 1, so the box is left alone.
            If Val(Mid(Rslt.fields(Rslt.Fields.Count - 38).value, 2, 1)) = 1 Then
                Ro = HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                Ro.click()
            End If
            ' The Login button is clicked last, after both text boxes and the optional box are
            ' set, so the submitted form carries those values.
            Ro = HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            Ro.click()
        End If
        ' After login the site lands on Default.aspx under the same session prefix. The guard on
        ' YekaCod = 2 stops repeated loads of this page from navigating again.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And _
           VB.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
            If YekaCod = 2 Then Exit Sub
            YekaCod += 1
            ' Builds the Anaggelies address from the prefix, the saved token and the fixed page
            ' path. Its load starts the FrstTm stages below.
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggelies.aspx")
        End If
        ' The stages run only while FrstTm is below 7. Once stage 6 sets it to 7, later loads of
        ' this page leave the form untouched.
        If VB.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And _
           VB.Right(WebBr(0).LocationURL, 29) = "))/Anaggelies/Anaggelies.aspx" And _
           FrstTm < 7 Then
            ' Stages 0 and 1 write the same two selectors. Stage 1 also writes AfmErgazom. Each
            ' stage then stops, and the next page load moves on to the following stage.
            If FrstTm <= 1 Then
                HTMLDoc = WebBr(0).Document
                ' PopSelected = 1 sets SKYpobolesList to 17; any other value sets 16. The same
                ' PopSelected test later chooses between the Proidopoihsh and XwrisProidopoihsh
                ' control sets.
                If PopSelected = 1 Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SKYpobolesList").item(0).value = 17
                Else
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SKYpobolesList").item(0).value = 16
                End If
                ' Val of the trimmed column Count-6. Text that does not start with a number yields
                ' 0.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PararthmaSelection$PararthmaListEdit").item(0).value = _
                                Val(VB.Trim(Rslt.fields(Rslt.Fields.Count - 6).value))
                ' AfmErgazom is written only in stage 1, from the first 9 characters of column
                ' Count-7, trimmed.
                If FrstTm = 1 Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmErgazom").item(0).value = _
                             Trim(VB.Left(Rslt.fields(Rslt.Fields.Count - 7).value, 9))
                End If
                ' Moving the counter and then jumping to Fin means stage 2 runs only on the next
                ' DocumentComplete for this page.
                FrstTm += 1
                GoTo Fin
            End If
            ' Stage 2 fills the whole form in one pass. It then sets FrstTm to 3 and falls
            ' straight into stage 3 in the same call.
            If FrstTm = 2 Then
                HTMLDoc = WebBr(0).Document
                ' These four lists are only focused, not given values. The focus moves and
                ' DoEvents calls let the browser handle any focus or blur handlers on them before
                ' the text fields are filled.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).focus()
                Application.DoEvents()
                ' Most fields below follow the same order: set the value, focus the control, then
                ' call DoEvents. Focusing the next control blurs the previous one, and DoEvents
                ' pumps the message queue so any page handlers run before the next assignment.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).value = _
                                Trim(Rslt.fields(Rslt.Fields.Count - 3).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).focus()
                Application.DoEvents()
                ' Column Count-4 holds three 12-character slots, at characters 1, 13 and 25. For
                ' each non-blank slot, KOD1, KOD2 or KOD3 gets the slot's characters 1–2 followed
                ' by 4–5, dropping the third. For example, a slot starting "AB.CD" yields "ABCD".
                ' A blank slot leaves its control untouched.
                If Trim(Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 1, 12)) <> "" Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 1, 2) & Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 4, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 13, 12)) <> "" Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).value = _
                             Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 13, 2) & Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 16, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 25, 12)) <> "" Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).value = _
                             Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 25, 2) & Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 28, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' StakodIdMpa takes the same 2+2 character code from column Count-5 when that
                ' column is non-blank. Otherwise it falls back to the first slot of Count-4. When
                ' both are blank, the control is left as it was.
                If Trim(Rslt.fields(Rslt.Fields.Count - 5).value) <> "" Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = _
                             Mid(Rslt.fields(Rslt.Fields.Count - 5).value, 1, 2) &
                             Mid(Rslt.fields(Rslt.Fields.Count - 5).value, 4, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                Else
                    If Trim(Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 1, 12)) <> "" Then
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 1, 2) &
                                Mid(Rslt.fields(Rslt.Fields.Count - 4).value, 4, 2)
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If
                End If
                ' FindWebFld is given the browser, Rslt, the EponimoBox name and 17. Count-17 is
                ' the one offset between Count-8 and Count-16 that no line here reads directly.
                FindWebFld(WebBr(0), Rslt, _
                           "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoBox", _
                           17)
                ' The name fields that follow are trimmed values of columns Count-16 down to
                ' Count-11, one column per control.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 16).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 15).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 14).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 13).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 12).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 11).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).focus()
                Application.DoEvents()
                ' Dates in this column are stored as eight digits, day-month-year, and are
                ' reshaped with slashes. For example, "12345678" becomes "12/34/5678". A blank
                ' value skips the control, so the page keeps its own content.
                If Trim(Rslt.fields(Rslt.Fields.Count - 10).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 10).value, 1, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 10).value, 3, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 10).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Column Count-9 equal to 0 selects "Male"; any other value selects "Female".
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).value = VB.IIf(Rslt.fields(Rslt.Fields.Count - 9).value = 0, "Male", "Female")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 8).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).focus()
                Application.DoEvents()
                ' From here, several values come from fixed positions at the front of Rslt (3 to
                ' 18, then 41) rather than offsets from the end.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).value = _
                             Trim(Rslt.fields(3).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).focus()
                Application.DoEvents()
                ' Columns 4 and 5 use the same day-month-year reshaping, and each is skipped when
                ' blank.
                If Trim(Rslt.fields(4).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).value = _
                                Mid(Rslt.fields(4).value, 1, 2) & "/" & Mid(Rslt.fields(4).value, 3, 2) & "/" & Mid(Rslt.fields(4).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.fields(5).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).value = _
                                Mid(Rslt.fields(5).value, 1, 2) & "/" & Mid(Rslt.fields(5).value, 3, 2) & "/" & Mid(Rslt.fields(5).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Column 2 is read as a string of one-character flags. Here position 2 equal to 1
                ' gives "True" and anything else gives "False". The flags are checked at positions
                ' 2, 3, 4, 5, 6, 10 and 15.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).value = VB.IIf(Val(Mid(Rslt.fields(2).value, 2, 1)) = 1, "True", "False")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).focus()
                Application.DoEvents()
                ' Position 3 of column 2 is read by character code minus 1, not as a digit. For
                ' example, a character with code 3 gives case 2 and selects index 18. Codes
                ' outside 2 to 19 match no case, so the list keeps its current index.
                Select Case Asc(Mid(Rslt.fields(2).value, 3, 1)) - 1
                    Case 1
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 15
                    Case 2
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 18
                    Case 3
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 2
                    Case 4
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 19
                    Case 5
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 1
                    Case 6
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 3
                    Case 7
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 9
                    Case 8
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 10
                    Case 9
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 14
                    Case 10
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 4
                    Case 11
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 5
                    Case 12
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 6
                    Case 13
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 7
                    Case 14
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 8
                    Case 15
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 11
                    Case 16
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 12
                    Case 17
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 16
                    Case 18
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 17
                End Select
                ' The list is focused even when no case matched, so its page handlers still get a
                ' blur or focus.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 36).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.fields(Rslt.Fields.Count - 35).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).value = _
                               Mid(Rslt.fields(Rslt.Fields.Count - 35).value, 1, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 35).value, 3, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 35).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).value = VB.IIf(Val(Mid(Rslt.fields(2).value, 4, 1)) = 1, "True", "False")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).focus()
                Application.DoEvents()
                ' Position 5 of column 2 drives ResPermitApTypeList. A digit 0, or a non-digit
                ' (since Val gives 0), skips the whole block, including focus and onchange.
                If Val(Mid(Rslt.fields(2).value, 5, 1)) <> 0 Then
                    Select Case Val(Mid(Rslt.fields(2).value, 5, 1))
                        Case 1, 2
                            ' Digits 1 and 2 map to the same index, while 3 and 4 map to indexes 4
                            ' and 3. Digits 5 to 9 match no case but still reach the focus and
                            ' onchange below.
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = Val(Mid(Rslt.fields(2).value, 5, 1))
                        Case 3
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = 4
                        Case 4
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = 3
                    End Select
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).focus()
                    ' Assigning selectedIndex from script raises no change event.
                    ' fireevent("onchange") is what makes the page's own change handler run for
                    ' this list.
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).fireevent("onchange")
                    Application.DoEvents()
                End If
                ' Columns 6 to 10 fill the permit number, expiry date and visa number and dates.
                ' The dates use day-month-year reshaping and are skipped when blank.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).value = _
                             Trim(Rslt.fields(6).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.fields(7).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).value = _
                               Mid(Rslt.fields(7).value, 1, 2) & "/" & Mid(Rslt.fields(7).value, 3, 2) & "/" & Mid(Rslt.fields(7).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Position 6 of column 2 decides ResPermitVisaList, using the same 1 means "True"
                ' rule.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).value = VB.IIf(Val(Mid(Rslt.fields(2).value, 6, 1)) = 1, "True", "False")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).value = _
                             Trim(Rslt.fields(8).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.fields(9).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).value = _
                               Mid(Rslt.fields(9).value, 1, 2) & "/" & Mid(Rslt.fields(9).value, 3, 2) & "/" & Mid(Rslt.fields(9).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.fields(10).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).value = _
                               Mid(Rslt.fields(10).value, 1, 2) & "/" & Mid(Rslt.fields(10).value, 3, 2) & "/" & Mid(Rslt.fields(10).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' This date is written only when PopSelected is 1 and column Count-37 is
                ' non-blank.
                If Trim(Rslt.fields(Rslt.Fields.Count - 37).value) <> "" And PopSelected = 1 Then
                    ' Unlike the earlier dates, this column is stored year first (YYYYMMDD) and is
                    ' rearranged to day/month/year. For example, "12345678" becomes "78/56/1234".
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateProidopoihshEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 37).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 37).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 37).value, 1, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateProidopoihshEdit").item(0).focus()
                    Application.DoEvents()
                    ' The notice length in months is the year and month of the dismissal date, field
                    ' Count-32, less those of the notice date. Only years and months are compared,
                    ' so month 5 less month 3 gives "2", and 01/2023 less 11/2022 gives "2". A
                    ' difference outside 1 to 4 leaves the list unchanged.
                    Select Case (Val(Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 1, 4)) - Val(Mid(Rslt.fields(Rslt.Fields.Count - 37).value, 1, 4))) * 12 + Val(Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 5, 2)) - Val(Mid(Rslt.fields(Rslt.Fields.Count - 37).value, 5, 2))
                        Case 1
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).value = "1"
                        Case 2
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).value = "2"
                        Case 3
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).value = "3"
                        Case 4
                            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).value = "4"
                    End Select
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).focus()
                    Application.DoEvents()
                End If
                If PopSelected = 1 Then
                    ' Column Count-39 equal to 1 selects index 1; anything else selects index 2.
                    ' The date from Count-40 is written with no blank check, so an empty column
                    ' writes "//".
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshOmadikiList").item(0).selectedIndex = VB.IIf(Rslt.fields(Rslt.Fields.Count - 39).value = 1, 1, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshOmadikiList").item(0).focus()
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateApozimiosisEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 1, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateApozimiosisEdit").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshOmadikiList").item(0).selectedIndex = VB.IIf(Rslt.fields(Rslt.Fields.Count - 39).value = 1, 1, 2)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshOmadikiList").item(0).focus()
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateApozimiosisEdit").item(0).value = _
                                Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 40).value, 1, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateApozimiosisEdit").item(0).focus()
                End If
                ' Column Count-18 values 0 to 3 map to the four MaritalStatusList values. Any
                ' other value leaves the list unchanged but still focuses it.
                Select Case Rslt.fields(Rslt.Fields.Count - 18).value
                    Case 0
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Married"
                    Case 1
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "NotMarried"
                    Case 2
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Divorced"
                    Case 3
                        HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Widower"
                End Select
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).focus()
                Application.DoEvents()
                ' The child count from column Count-19 is assigned as is, without Trim.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).value = Rslt.fields(Rslt.Fields.Count - 19).value
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).focus()
                Application.DoEvents()
                ' Only the first 10 characters of column Count-20 are used.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).value = _
                             Trim(Mid(Rslt.fields(Rslt.Fields.Count - 20).value, 1, 10))
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).focus()
                Application.DoEvents()
                ' As with EponimoBox, FindWebFld gets this control with 21. Count-21 is the offset
                ' between Count-20 and Count-22 that is not read directly.
                FindWebFld(WebBr(0), Rslt, _
                           "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmkaEdit", _
                           21)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).value = _
                             Trim(Rslt.fields(11).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 22).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).focus()
                Application.DoEvents()
                ' The address box joins columns Count-24 and Count-23 with one space. When both
                ' are blank, it receives a single space.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 24).value) & " " & Trim(Rslt.fields(Rslt.Fields.Count - 23).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 25).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).value = _
                             Trim(Rslt.fields(Rslt.Fields.Count - 26).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).value = _
                             Trim(Rslt.fields(12).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).value = _
                             Trim(Rslt.fields(13).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).focus()
                Application.DoEvents()
                ' Position 10 of column 2 sets ProfessionalEducationList to "True" when it is 1.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).value = VB.IIf(Val(Mid(Rslt.fields(2).value, 10, 1)) = 1, "True", "False")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).value = _
                             Trim(Rslt.fields(14).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.fields(15).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).value = _
                               Mid(Rslt.fields(15).value, 1, 2) & "/" & Mid(Rslt.fields(15).value, 3, 2) & "/" & Mid(Rslt.fields(15).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.fields(16).value) <> "" Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).value = _
                               Mid(Rslt.fields(16).value, 1, 2) & "/" & Mid(Rslt.fields(16).value, 3, 2) & "/" & Mid(Rslt.fields(16).value, 5, 4)
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Column 17 is formatted with grouping and no decimals. For example, 1234 becomes
                ' "1,234" under a culture whose group separator is a comma.
                HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).value = _
                            Format(Rslt.Fields(17).value, "###,##0")
                HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).focus()
                Application.DoEvents()
                HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).value = _
                            CStr(Rslt.Fields(18).value)
                HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).focus()
                Application.DoEvents()
                ' Position 15 of column 2 sets PcList to "True" when it is 1.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).value = VB.IIf(Val(Mid(Rslt.fields(2).value, 15, 1)) = 1, "True", "False")
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).focus()
                Application.DoEvents()
                If PopSelected = 1 Then
                    ' Column Count-27 equal to 1 gives "Ypallhlos"; anything else gives "Ergatis".
                    ' The SxeshApasxolisis list is set to "Aoristou" in both branches.
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshXarakthrismosList").item(0).value = VB.IIf(Rslt.fields(Rslt.Fields.Count - 27).value = 1, "Ypallhlos", "Ergatis")
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshXarakthrismosList").item(0).focus()
                    Application.DoEvents()
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshSxeshApasxolisisList").item(0).value = "Aoristou"
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshSxeshApasxolisisList").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshXarakthrismosList").item(0).value = VB.IIf(Rslt.fields(Rslt.Fields.Count - 27).value = 1, "Ypallhlos", "Ergatis")
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshXarakthrismosList").item(0).focus()
                    Application.DoEvents()
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshSxeshApasxolisisList").item(0).value = "Aoristou"
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshSxeshApasxolisisList").item(0).focus()
                End If
                Application.DoEvents()
                ' Columns Count-29 and Count-30 choose the status. (1,1) gives "Pliris". Otherwise
                ' Count-30 = 0 gives "Meriki", for example (1,0), and any other Count-30 gives
                ' "EkPeritropis", for example (0,1).
                If Rslt.fields(Rslt.Fields.Count - 29).value = 1 And _
                   Rslt.fields(Rslt.Fields.Count - 30).value = 1 Then
                    If PopSelected = 1 Then
                        HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshKathestoApasxolhshsList").item(0).value = "Pliris"
                    Else
                        HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshKathestoApasxolhshsList").item(0).value = "Pliris"
                    End If
                Else
                    If PopSelected = 1 Then
                        If Rslt.fields(Rslt.Fields.Count - 30).value = 0 Then
                            HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshKathestoApasxolhshsList").item(0).value = "Meriki"
                        Else
                            HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshKathestoApasxolhshsList").item(0).value = "EkPeritropis"
                        End If
                    Else
                        If Rslt.fields(Rslt.Fields.Count - 30).value = 0 Then
                            HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshKathestoApasxolhshsList").item(0).value = "Meriki"
                        Else
                            HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshKathestoApasxolhshsList").item(0).value = "EkPeritropis"
                        End If
                    End If
                End If
                ' Focus goes to the status list of the chosen set only after its value is settled
                ' by the branches above.
                If PopSelected = 1 Then
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshKathestoApasxolhshsList").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshKathestoApasxolhshsList").item(0).focus()
                End If
                Application.DoEvents()
                If PopSelected = 1 Then
                    ' The Step92 code comes from column 41, counted from the front, and is
                    ' trimmed.
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshStep92Selection$KodikosEdit").item(0).value = _
                             Trim(Rslt.fields(41).value)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshStep92Selection$KodikosEdit").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshStep92Selection$KodikosEdit").item(0).value = _
                             Trim(Rslt.fields(41).value)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshStep92Selection$KodikosEdit").item(0).focus()
                End If
                Application.DoEvents()
                ' The hire date (Count-31) and the date in Count-32 are year-first values,
                ' reshaped like Count-37. A blank column skips its control.
                If Trim(Rslt.fields(Rslt.Fields.Count - 31).value) <> "" Then
                    If PopSelected = 1 Then
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateProslipsisEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateProslipsisEdit").item(0).focus()
                    Else
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateProslipsisEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 31).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateProslipsisEdit").item(0).focus()
                    End If
                    Application.DoEvents()
                End If
                ' Column Count-32 is written twice: here into DateApolysis and again below into
                ' DateLastDay.
                If Trim(Rslt.fields(Rslt.Fields.Count - 32).value) <> "" Then
                    If PopSelected = 1 Then
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateApolysisEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateApolysisEdit").item(0).focus()
                    Else
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateApolysisEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateApolysisEdit").item(0).focus()
                    End If
                    Application.DoEvents()
                End If
                ' XroniaApodoxwn is reused for two amounts, the Apodoxes figure and then the
                ' PosoApozimiosis figure. It is reset to 0 before each.
                Dim XroniaApodoxwn As Integer
                XroniaApodoxwn = 0
                ' Selects the Ergaz row whose Ccode and Ecode match the trimmed columns 0 and 1 of
                ' Rslt. Single quotes are doubled so a value containing an apostrophe stays inside
                ' its SQL string literal. The static cursor gives a usable RecordCount.
                RecAdo.Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Rslt.fields(0).value), "'", "''") & "' And Ecode='" & Replace(Trim(Rslt.fields(1).value), "'", "''") & "'", _
                    MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt.RecordCount > 0 Then
                    ' GetApodoxes receives the Ergaz recordset, the year and month of Sdate, and
                    ' column 58 of that row. The XroniaApodoxwn passed last is what is shown
                    ' below.
                    GetApodoxes(RecAdo, Year(Sdate), 0, Month(Sdate), 0, RecAdo.Fields(58).Value, "", "", 0, 0, 0, "", "", XroniaApodoxwn)
                End If
                ' The recordset is closed here so the Kins query can reopen it.
                RecAdo.Close()
                If PopSelected = 1 Then
                    ' The amount is held in hundredths. For example, 123456 is shown as "1,234.56"
                    ' under a culture whose group separator is a comma and whose decimal separator
                    ' is a point.
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshApodoxesEdit").item(0).value = Format(XroniaApodoxwn / 100, "###,##0.00")
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshApodoxesEdit").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshApodoxesEdit").item(0).value = Format(XroniaApodoxwn / 100, "###,##0.00")
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshApodoxesEdit").item(0).focus()
                End If
                Application.DoEvents()
                If Trim(Rslt.fields(Rslt.Fields.Count - 32).value) <> "" Then
                    If PopSelected = 1 Then
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateLastDayEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshDateLastDayEdit").item(0).focus()
                    Else
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateLastDayEdit").item(0).value = _
                            Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 7, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 5, 2) & "/" & Mid(Rslt.fields(Rslt.Fields.Count - 32).value, 1, 4)
                        HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshDateLastDayEdit").item(0).focus()
                    End If
                    Application.DoEvents()
                End If
                ' The second amount sums Kins rows for the same employee in the year and month of
                ' Sdate, with Kapod = 5.
                XroniaApodoxwn = 0
                ' Unlike the Ergaz query, these key columns are not trimmed. Appending "" turns
                ' the value into a string before quotes are doubled.
                RecAdo.Open("Select * From Kins Where Ccode='" & Replace(Rslt.fields(0).value & "", "'", "''") & "' And Ecode='" & Replace(Rslt.fields(1).value & "", "'", "''") & "' And Ketos=" & Year(Sdate) & " And Kmonth=" & Month(Sdate) & " And Kapod=5", _
                    MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If RecAdo.RecordCount > 0 Then
                    ' OmdPara is passed in all six remaining positions, and nothing reads it
                    ' afterwards. Only XroniaApodoxwn is used from this call.
                    CalcAdoSums(RecAdo, False, XroniaApodoxwn, OmdPara, OmdPara, OmdPara, OmdPara, OmdPara, OmdPara)
                End If
                RecAdo.Close()
                If PopSelected = 1 Then
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshPosoApozimiosisEdit").item(0).value = Format(XroniaApodoxwn / 100, "###,##0.00")
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProidopoihshPosoApozimiosisEdit").item(0).focus()
                Else
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshPosoApozimiosisEdit").item(0).value = Format(XroniaApodoxwn / 100, "###,##0.00")
                    HTMLDoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_XwrisProidopoihshPosoApozimiosisEdit").item(0).focus()
                End If
                Application.DoEvents()
                If PopSelected = 1 Then
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshCommentsBox").item(0).focus()
                    ' The comments box gets EntPar(0) to EntPar(4) joined with no separator. In
                    ' this field the focus comes before the value, the reverse of most other
                    ' fields.
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshCommentsBox").item(0).VALUE = _
                                          EntPar(0) & EntPar(1) & EntPar(2) & EntPar(3) & EntPar(4)
                Else
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshCommentsBox").item(0).focus()
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$XwrisProidopoihshCommentsBox").item(0).VALUE = _
                                          EntPar(0) & EntPar(1) & EntPar(2) & EntPar(3) & EntPar(4)
                End If
                ' Column Count-33, trimmed, fills CheckAfmProswpoyEdit. This is the last field of
                ' stage 2.
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).value = _
                        Trim(Rslt.fields(Rslt.Fields.Count - 33).value)
                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).focus()
                Application.DoEvents()
                ' Setting 3 without jumping to Fin lets stage 3 run at once in this same call,
                ' using the HTMLDoc already loaded.
                FrstTm = 3
            End If
            If FrstTm = 3 Then
                ' When column 23 is non-blank, its numeric value selects PerifereiaList, and
                ' onchange is fired for it. Stage 4 then runs on the next DocumentComplete of this
                ' page.
                If Trim(Rslt.fields(23).value) <> "" Then
                    HTMLDoc = WebBr(0).Document
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.fields(23).value)
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")

                Else
                    ' With column 23 blank, the three location stages have nothing to start from,
                    ' so the 5000 ms timer is started here instead.
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If
                ' The counter advances whether or not a region was set.
                FrstTm = 4
                Application.DoEvents()
                GoTo Fin
            End If
            If FrstTm = 4 Then
                ' Stage 4 needs both column 23 (the parent) and column 24 (the code).
                If Trim(Rslt.fields(23).value) <> "" And Trim(Rslt.fields(24).value) <> "" Then
                    Thesi = 0
                    ' Thesi counts rows from 1 across the whole table sorted by KalSynd then
                    ' KalCode, not within the matching group. If the match is the third row
                    ' overall, NomosList is set to "3". With no match, the list is untouched and
                    ' the stage still advances.
                    RecAdo.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", _
                                MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If RecAdo.RecordCount > 0 Then
                        RecAdo.MoveFirst()
                        Do
                            Thesi += 1
                            If Trim(RecAdo.Fields(0).Value) = Trim(Rslt.fields(24).value) And _
                                Trim(RecAdo.Fields(1).Value) = Trim(Rslt.fields(23).value) Then
                                HTMLDoc = WebBr(0).Document
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = CStr(Thesi)
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
                                Exit Do
                            End If
                            RecAdo.MoveNext()
                        Loop Until RecAdo.EOF
                    End If
                    RecAdo.Close()
                End If
                FrstTm = 5
                Application.DoEvents()
                GoTo Fin
            End If
            If FrstTm = 5 Then
                ' Stage 5 repeats the lookup in KalDimos, matching DimCode to column 25 and
                ' DimSynd to column 24. It writes the 1-based row position to DhmosList and fires
                ' onchange.
                If Trim(Rslt.fields(24).value) <> "" And Trim(Rslt.fields(25).value) <> "" Then
                    Thesi = 0
                    RecAdo.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", _
                                MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If RecAdo.RecordCount > 0 Then
                        RecAdo.MoveFirst()
                        Do
                            Thesi += 1
                            If Trim(RecAdo.Fields(0).Value) = Trim(Rslt.fields(25).value) And _
                                Trim(RecAdo.Fields(1).Value) = Trim(Rslt.fields(24).value) Then
                                HTMLDoc = WebBr(0).Document
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = CStr(Thesi)
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
                                Exit Do
                            End If
                            RecAdo.MoveNext()
                        Loop Until RecAdo.EOF
                    End If
                    RecAdo.Close()
                End If
                FrstTm = 6
                Application.DoEvents()
                GoTo Fin
            End If
            If FrstTm = 6 Then
                ' Stage 6 repeats it in KalKoin for columns 26 and 25 and sets KoinothtaList. No
                ' onchange is fired for this last list.
                If Trim(Rslt.fields(25).value) <> "" And Trim(Rslt.fields(26).value) <> "" Then
                    Thesi = 0
                    RecAdo.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", _
                                MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If RecAdo.RecordCount > 0 Then
                        RecAdo.MoveFirst()
                        Do
                            Thesi += 1
                            If Trim(RecAdo.Fields(0).Value) = Trim(Rslt.fields(26).value) And _
                                Trim(RecAdo.Fields(1).Value) = Trim(Rslt.fields(25).value) Then
                                HTMLDoc = WebBr(0).Document
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = CStr(Thesi)
                                HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
                                Exit Do
                            End If
                            RecAdo.MoveNext()
                        Loop Until RecAdo.EOF
                    End If
                    RecAdo.Close()
                End If
                ' FrstTm = 7 makes the stage block ignore later loads of the page.
                FrstTm = 7
                Application.DoEvents()
                ' The timer starts here only when column 23 is non-blank. This covers the case
                ' that stage 3 did not, where the timer started at once.
                If Trim(Rslt.fields(23).value) <> "" Then
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If

            End If
        End If
        ' This check uses the event's own URL. A load of the login page with no ReturnUrl suffix
        ' closes the form.
        If VB.Left(URL, 29) = "https://eservices.yeka.gr/(S(" And _
           VB.Right(URL, 13) = "))/login.aspx" Then
            Me.Close()
        End If
        ' The normal path jumps over Exe so that Resume Next runs only after an error.
        GoTo Fin
Exe:
        ' Returns to the statement after the one that failed, which keeps the stage going past a
        ' missing element or bad value.
        Resume Next
Fin:
        ' Turns off the error handler before cleanup and drops the reference to the reused
        ' recordset.
        On Error GoTo 0
        RecAdo = Nothing
    End Sub

End Class
