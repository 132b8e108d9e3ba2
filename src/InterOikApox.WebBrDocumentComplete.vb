' Drives a browser control through a fixed sequence on a remote e-services portal. It signs in
' with credentials from the current Rslt record, opens the Anaggelies page, fills its form from
' Rslt and a few database lookups, then picks the cascading location lists one at a time.
' Everything happens inside the DocumentComplete handler, which decides what to do from the
' current URL and from the form-level counters YekaCod and FrstTm, so each page load moves the
' sequence on by one step. YekaCod goes from 0 to 2 across login and navigation, and FrstTm goes
' from 0 to 6 on the Anaggelies page. A later run only proceeds while they are below those values.
' MisCon is the connection for every lookup query.
Imports MSHTML

Partial Public Class InterOikApox
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both browser controls share this handler, yet every page test and every field write goes
    ''' through WebBr(0). Rslt is read in two ways: fixed indexes from the front (0 to 26 and 41)
    ''' and Count-k offsets from the back. Inserting a column at the front shifts the fixed indexes,
    ''' and appending one shifts every Count-k offset, so any change to the columns of Rslt must
    ''' keep both ends in place.
    ''' </summary>
    Private Sub WebBr_DocumentComplete(eventSender As Object, eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        ' URL of the document that just completed. With frames it can differ from
        ' WebBr(0).LocationURL, so the step tests below read LocationURL while the skip and close
        ' tests read BrUrl.
        Dim BrUrl As String = eventArgs.uRL.ToString
        ' Used only by the earnings lookup during the form fill. The reference is released at
        ' _Library_Exit_.
        Dim SqlErg As New ADODB.Recordset
        ' Parameterised command for the Ergaz lookup. It is created fresh on every call, so its
        ' parameter list starts empty each time.
        Dim ErgCmd As New ADODB.Command
        ' Holds the earnings figure shown in ApoxorisiApodoxesEdit. It is reset to 0 before
        ' GetApodoxes is called with it and is divided by 100 for display.
        Dim N As Integer
        ' 1-based position of the matching row in a whole ordered lookup table. That position is
        ' written as the value of a cascading location list.
        Dim ListIdx As Integer

        ' Completions for this placeholder URL carry no page to act on, so they are dropped before
        ' the error handler is installed.
        If BrUrl = "javascript:false" Then
            Exit Sub
        End If

        ' From here on, any runtime error jumps to _Library_Err_, which resumes at the following
        ' statement. For example, item(0) can return Nothing because an element is absent on the
        ' page. A missing element therefore skips only that one write, and the rest of the form is
        ' still filled.
        On Error GoTo _Library_Err_

        ' InStr returns the 1-based match position, so any nonzero value counts as True. Documents
        ' whose URL contains AnaggeliesPrintPDF skip all automation and go straight to the exit.
        If InStr(1, BrUrl, "AnaggeliesPrintPDF") Then GoTo _Library_Exit_

        '*** Εξυπηρετησεις
        If ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f") = True) Then
            '*** Σύνδεση με συνθηματικο
            If YekaCod = 1 Then
                ' YekaCod = 1 means the credentials were already submitted. A repeat load of the
                ' login page then does nothing instead of signing in again.
                Exit Sub
            End If
            ' Raised to 1 before the click, so the page load that the click causes cannot re-enter
            ' this block.
            YekaCod += 1
            ' The prefix tested above is 29 characters long, so the 24 characters from position 30
            ' are the session segment inside (S(...)). The navigation to the Anaggelies page
            ' rebuilds its URL from this value.
            UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
            Dim Bdoc As HTMLDocument = WebBr(0).Document

            ' The user name and password come from the last two columns of Rslt, with padding
            ' trimmed.
            Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value)
            Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 1).Value)

            ' A '1' as the second character of column Count-37 ticks UsePararthmaBox. It is
            ' clicked before Login so the choice is part of the submitted form. Any other
            ' character gives Val 0 and leaves the box alone.
            If Val(Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 2, 1)) = 1 Then
                Dim Ely As HTMLInputElement = Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0)
                Ely.click()
            End If

            ' Clicking Login submits the form. The handler then waits for the Default.aspx page,
            ' which the next block recognises.
            Dim Ely1 As HTMLInputElement = Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
            Ely1.click()
        End If

        ' Default.aspx inside the same (S(...)) session path triggers the jump to the Anaggelies
        ' page.
        If ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx") = True) Then
            '*** Μετάβαση στο menu αναζήτησης δηλώσεων
            If YekaCod = 2 Then
                ' YekaCod = 2 marks that the jump was already requested, so further loads of
                ' Default.aspx do nothing.
                Exit Sub
            End If
            YekaCod += 1
            ' Reuses the session segment captured at login, so the new page stays in the signed-in
            ' session.
            WebBr(0).Navigate("https://eservices.yeka.gr/(S(" & UniqeCon & "))/Anaggelies/Anaggelies.aspx")
        End If
        ' FrstTm counts loads of this page. Loads 0 and 1 set the first selections. Load 2 fills
        ' the whole form and picks the region. Loads 3 to 5 pick the dependent location lists.
        ' Once FrstTm reaches 6 this page is no longer handled.
        If ((Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(WebBr(0).LocationURL, 29) = "))/Anaggelies/Anaggelies.aspx") = True) And FrstTm < 6 Then
            ' Covers the first two loads. Both set SKYpobolesList to 9 and PararthmaListEdit to
            ' the numeric value of column Count-6. Each exits right away, so the full fill waits
            ' for a later load.
            If FrstTm <= 1 Then
                Dim Bdoc As HTMLDocument = WebBr(0).Document
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SKYpobolesList").item(0).value = 9
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(Rslt.Fields.Count - 6).Value))
                ' Only on the second load does AfmErgazom receive the first nine characters of
                ' column Count-7, trimmed.
                If FrstTm = 1 Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmErgazom").item(0).value = Trim(Strings.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9))
                End If
                ' 0 becomes 1 and 1 becomes 2; the next load of this page takes the following
                ' branch.
                FrstTm += 1
                GoTo _Library_Exit_
            End If

            ' Third load: fills every remaining field in one pass. Each write is followed by
            ' focus() and Application.DoEvents(), so the browser control processes the focus, and
            ' any page script that reacts to it, before the next field is touched.
            If FrstTm = 2 Then
                Dim Bdoc As HTMLDocument = WebBr(0).Document
                ' These four lists only receive focus, not a value. Each gets its turn, with
                ' pending messages processed in between, before any text field is written.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).focus()
                Application.DoEvents()
                ' OrganizationMerEdit takes column Count-3, trimmed.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value)
                ' Column Count-4 holds up to three 12-character slots starting at positions 1, 13
                ' and 25. An all-blank slot leaves its KOD field untouched. From each filled slot
                ' the code keeps characters 1-2 and 4-5 and drops the third, so a slot starting
                ' '12.34' writes '1234'.
                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Second slot: characters 13-14 and 16-17 of column Count-4.
                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Third slot: characters 25-26 and 28-29 of column Count-4.
                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' StakodIdMpa takes column Count-5 in the same form (characters 1-2 and 4-5). When
                ' that column is blank it falls back to the first KOD slot of Count-4. If both are
                ' blank the field stays empty.
                If Trim(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                ElseIf Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) & Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' FindWebFld receives the browser, Rslt, the EponimoBox name and 17. That number
                ' continues the descending offsets of the Count-16 and Count-15 columns used by
                ' the fields right after it.
                FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoBox", 17)
                ' Columns Count-16 down to Count-11 fill the name, parent-name and birth-city
                ' boxes in turn, each trimmed and then focused.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 16).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 15).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 14).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 13).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 11).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).focus()
                Application.DoEvents()
                ' The birth date in column Count-10 is read as eight characters, day-month-year,
                ' and rewritten with slashes, e.g. '15031980' becomes '15/03/1980'. A blank value
                ' leaves the date box untouched.
                If Trim(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' 0 in column Count-9 selects Male. Any other value, including 1, selects Female.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 8).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).focus()
                Application.DoEvents()

                ' From here several fields use fixed front indexes of Rslt (3, 4, 5 and onward)
                ' rather than Count-k offsets.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).value = Trim(Rslt.Fields(3).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).focus()
                Application.DoEvents()
                ' Columns 4 and 5 use the same day-month-year layout as the birth date and are
                ' skipped when blank.
                If Trim(Rslt.Fields(4).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).value = Mid(Rslt.Fields(4).Value, 1, 2) & "/" & Mid(Rslt.Fields(4).Value, 3, 2) & "/" & Mid(Rslt.Fields(4).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.Fields(5).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).value = Mid(Rslt.Fields(5).Value, 1, 2) & "/" & Mid(Rslt.Fields(5).Value, 3, 2) & "/" & Mid(Rslt.Fields(5).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' Column 2 is a string of one-character flags, and a '1' at a given position maps
                ' to 'True', anything else to 'False'. Position 2 drives ResPermitInstList and
                ' position 21 drives EthelousiaList. Later, positions 4, 6, 10 and 15 drive other
                ' yes/no lists.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EthelousiaList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 21, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EthelousiaList").item(0).focus()
                Application.DoEvents()
                ' The third character of column 2 becomes a case number: its character code minus
                ' 1. Each case from 1 to 18 selects a fixed position in ResPermitInstTypeList by
                ' selectedIndex rather than by value. For example, a character with code 4 gives
                ' case 3 and index 2. Codes outside 2 to 19 keep the current selection, but the
                ' list still receives focus.
                Select Case Asc(Mid(Rslt.Fields(2).Value, 3, 1)) - 1
                    Case 1
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 15
                    Case 2
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 18
                    Case 3
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 2
                    Case 4
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 19
                    Case 5
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 1
                    Case 6
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 3
                    Case 7
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 9
                    Case 8
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 10
                    Case 9
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 14
                    Case 10
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 4
                    Case 11
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 5
                    Case 12
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 6
                    Case 13
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 7
                    Case 14
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 8
                    Case 15
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 11
                    Case 16
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 12
                    Case 17
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 16
                    Case 18
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).selectedIndex = 17
                End Select
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).focus()
                Application.DoEvents()
                ' The permit number and its expiry date come from columns Count-36 and Count-35.
                ' The date is skipped when blank.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 36).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.Fields(Rslt.Fields.Count - 35).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 1, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 3, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 35).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 4, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).focus()
                Application.DoEvents()
                ' The fifth flag of column 2 picks the ResPermitApTypeList position. Values 1 and
                ' 2 are used as the index directly, 3 maps to 4, and 4 maps to 3. A 0 or a
                ' non-digit skips the whole block. Values 5 to 9 keep the current selection but
                ' still focus the list and raise onchange.
                If Val(Mid(Rslt.Fields(2).Value, 5, 1)) <> 0 Then
                    Select Case Val(Mid(Rslt.Fields(2).Value, 5, 1))
                        Case 1, 2
                            Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 5, 1))
                        Case 3
                            Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = 4
                        Case 4
                            Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).selectedIndex = 3
                    End Select
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).focus()
                    ' Setting selectedIndex from code does not raise the DOM change event. Firing
                    ' onchange runs the page's change script as a user pick would.
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).fireevent("onchange")
                    Application.DoEvents()
                End If

                ' Columns 6 and 7 fill the ResPermitAp number and its expiry date. The date uses
                ' the day-month-year layout.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).value = Trim(Rslt.Fields(6).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.Fields(7).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).value = Mid(Rslt.Fields(7).Value, 1, 2) & "/" & Mid(Rslt.Fields(7).Value, 3, 2) & "/" & Mid(Rslt.Fields(7).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' Flag position 6 of column 2 drives ResPermitVisaList. Columns 8, 9 and 10 give
                ' the visa number and its from and to dates.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 6, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).value = Trim(Rslt.Fields(8).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).focus()
                Application.DoEvents()
                If Trim(Rslt.Fields(9).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).value = Mid(Rslt.Fields(9).Value, 1, 2) & "/" & Mid(Rslt.Fields(9).Value, 3, 2) & "/" & Mid(Rslt.Fields(9).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.Fields(10).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).value = Mid(Rslt.Fields(10).Value, 1, 2) & "/" & Mid(Rslt.Fields(10).Value, 3, 2) & "/" & Mid(Rslt.Fields(10).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' Values 0 to 3 of column Count-18 select Married, NotMarried, Divorced or
                ' Widower. Any other value leaves the list as it is, though it still gets focus.
                Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
                    Case 0
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Married"
                    Case 1
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "NotMarried"
                    Case 2
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Divorced"
                    Case 3
                        Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Widower"
                End Select
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).focus()
                Application.DoEvents()

                ' Column Count-19 is assigned as it comes from the recordset.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).focus()
                Application.DoEvents()

                ' Only the first 10 characters of column Count-20 are used, trimmed.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).value = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10))
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).focus()
                Application.DoEvents()
                ' FindWebFld handles AmkaEdit with 21, between the Count-20 and Count-22 columns
                ' used around it.
                FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmkaEdit", 21)
                ' Column 11 is another fixed front index.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).value = Trim(Rslt.Fields(11).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 22).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).focus()
                Application.DoEvents()

                ' The address joins columns Count-24 and Count-23 with one space, e.g. 'A' and
                ' '12' give 'A 12'.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 24).Value) & " " & Trim(Rslt.Fields(Rslt.Fields.Count - 23).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).focus()
                Application.DoEvents()

                ' Postal code, phone and the next two contact boxes come from Count-25, Count-26
                ' and fixed columns 12 and 13.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 25).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 26).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).value = Trim(Rslt.Fields(12).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).focus()
                Application.DoEvents()

                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).value = Trim(Rslt.Fields(13).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).focus()
                Application.DoEvents()

                ' Flag position 10 of column 2 drives ProfessionalEducationList. Column 14 gives
                ' the expertise text.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 10, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).value = Trim(Rslt.Fields(14).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).focus()
                Application.DoEvents()

                ' Education start and end dates in columns 15 and 16 use the day-month-year layout
                ' and are skipped when blank.
                If Trim(Rslt.Fields(15).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).value = Mid(Rslt.Fields(15).Value, 1, 2) & "/" & Mid(Rslt.Fields(15).Value, 3, 2) & "/" & Mid(Rslt.Fields(15).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).focus()
                    Application.DoEvents()
                End If

                If Trim(Rslt.Fields(16).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).value = Mid(Rslt.Fields(16).Value, 1, 2) & "/" & Mid(Rslt.Fields(16).Value, 3, 2) & "/" & Mid(Rslt.Fields(16).Value, 5, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).focus()
                    Application.DoEvents()
                End If

                ' The format '###,##0' groups thousands and drops decimals, e.g. 1500 becomes
                ' 1,500 under comma grouping.
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).value = Format(Rslt.Fields(17).Value, "###,##0")
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).focus()
                Application.DoEvents()
                ' Column 18 is converted to text without trimming or formatting.
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).value = CStr(Rslt.Fields(18).Value)
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).focus()
                Application.DoEvents()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 15, 1)) = 1, "True", "False")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).focus()
                Application.DoEvents()
                ' 1 in column Count-27 selects Ypallhlos; any other value selects Ergatis.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiXarakthrismosList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 27).Value = 1, "Ypallhlos", "Ergatis")
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiXarakthrismosList").item(0).focus()
                Application.DoEvents()
                ' Orismenou is chosen only when column Count-34 is 1 and both Count-31 and
                ' Count-32 are non-blank; anything else gives Aoristou. The same test guards the
                ' two Orismenou date boxes below, so the list and the dates agree.
                If Rslt.Fields(Rslt.Fields.Count - 34).Value = 1 And Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" And Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSxeshApasxolisisList").item(0).value = "Orismenou"
                Else
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSxeshApasxolisisList").item(0).value = "Aoristou"
                End If
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSxeshApasxolisisList").item(0).focus()
                Application.DoEvents()
                If Rslt.Fields(Rslt.Fields.Count - 34).Value = 1 And Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" And Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                    ' These dates are read in the opposite order, year-month-day: '20230915'
                    ' becomes '15/09/2023'. The end date comes from column Count-38.
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiOrismenouApoEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 1, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiOrismenouApoEdit").item(0).focus()
                    Application.DoEvents()
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiOrismenouEwsEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 38).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 38).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 38).Value, 1, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiOrismenouEwsEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' Count-29 and Count-30 both equal to 1 give Pliris. Otherwise, Count-30 equal to
                ' 0 gives Meriki. Everything else gives EkPeritropis, e.g. Count-29 = 0 with
                ' Count-30 = 1.
                If Rslt.Fields(Rslt.Fields.Count - 29).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 30).Value = 1 Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).value = "Pliris"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).focus()
                    Application.DoEvents()
                ElseIf Rslt.Fields(Rslt.Fields.Count - 30).Value = 0 Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).value = "Meriki"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).focus()
                    Application.DoEvents()
                Else
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).value = "EkPeritropis"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiKathestoApasxolhshsList").item(0).focus()
                    Application.DoEvents()
                End If

                ' Column 41 is a fixed front index, not a Count-k offset.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiStep92Selection$KodikosEdit").item(0).value = Trim(Rslt.Fields(41).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiStep92Selection$KodikosEdit").item(0).focus()
                Application.DoEvents()

                ' Column Count-40 is compared as a number. 6 sets EpidoshList to True, and further
                ' down 3 sets ApoxorisiSyntaxhList to True. All other values give False for both.
                If Trim(Rslt.Fields(Rslt.Fields.Count - 40).Value) = 6 Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpidoshList").item(0).Value = "True"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpidoshList").item(0).Focus()
                    Application.DoEvents()
                Else
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpidoshList").item(0).Value = "False"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpidoshList").item(0).Focus()
                    Application.DoEvents()
                End If
                ' The date in column Count-39 uses the year-month-day layout and is skipped when
                ' blank.
                If Trim(Rslt.Fields(Rslt.Fields.Count - 39).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateKoinopoihshEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 39).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 39).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 39).Value, 1, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateKoinopoihshEdit").item(0).Focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.Fields(Rslt.Fields.Count - 40).Value) = 3 Then
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSyntaxhList").item(0).Value = "True"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSyntaxhList").item(0).Focus()
                    Application.DoEvents()
                Else
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSyntaxhList").item(0).Value = "False"
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiSyntaxhList").item(0).Focus()
                    Application.DoEvents()
                End If
                ' The dates in Count-31 and Count-32 are written whenever present, independent of
                ' the Orismenou test above.
                If Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateProslipsisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 1, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateProslipsisEdit").item(0).focus()
                    Application.DoEvents()
                End If
                If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateApoxwrisisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) & "/" & Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                    Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiDateApoxwrisisEdit").item(0).focus()
                    Application.DoEvents()
                End If
                ' N is reset so that a record without a matching Ergaz row shows 0.00.
                N = 0
                ErgCmd.ActiveConnection = MisCon
                ' The two ? placeholders are filled by position, so Ccode must be appended before
                ' Ecode. Their values come from Rslt columns 0 and 1, trimmed.
                ErgCmd.CommandText = "Select * From Ergaz Where Ccode=? And Ecode=?"
                ErgCmd.Parameters.Append(ErgCmd.CreateParameter("Ccode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Rslt.Fields(0).Value)))
                ErgCmd.Parameters.Append(ErgCmd.CreateParameter("Ecode", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Trim(Rslt.Fields(1).Value)))
                ' A static cursor is opened so that RecordCount returns a real count; forward-only
                ' cursors report -1.
                SqlErg.Open(ErgCmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If SqlErg.RecordCount > 0 Then
                    ' GetApodoxes receives the matched Ergaz row, the year and month of Sdate,
                    ' column 58 of that row, and N, whose value is shown afterwards.
                    GetApodoxes(SqlErg, Year(Sdate), 0, Month(Sdate), 0, SqlErg.Fields(58).Value, "", "", 0, 0, 0, "", "", N)
                End If
                SqlErg.Close()
                ' N is kept in hundredths and shown with two decimals, e.g. 250000 becomes
                ' 2,500.00 under comma grouping.
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiApodoxesEdit").item(0).value = Format(N / 100, "###,##0.00")
                Bdoc.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ApoxorisiApodoxesEdit").item(0).focus()
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiCommentsBox").item(0).focus()
                ' The comment text is the five EntPar entries joined with no separator.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoxorisiCommentsBox").item(0).VALUE = EntPar(0) & EntPar(1) & EntPar(2) & EntPar(3) & EntPar(4)
                Application.DoEvents()

                ' CheckAfmProswpoyEdit takes column Count-33, trimmed.
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value)
                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).focus()
                Application.DoEvents()
                ' Keeps FrstTm at 2, so the region step below runs in this same call, straight
                ' after the form fill.
                FrstTm = 2
            End If
            ' Region step. With column 23 filled, PerifereiaList gets its numeric value and
            ' onchange is raised, and the NomosList step waits for a later load of this page. With
            ' column 23 blank, no region is picked, and Tmr is enabled with a 5000 ms interval
            ' instead.
            If FrstTm = 2 Then

                If Trim(Rslt.Fields(23).Value) <> "" Then
                    Dim Bdoc As HTMLDocument = WebBr(0).Document
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.Fields(23).Value)
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
                    Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")
                Else
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If
                ' Set whether or not a region was chosen, so the next load runs the NomosList
                ' step.
                FrstTm = 3
                Application.DoEvents()
                GoTo _Library_Exit_
            End If
            ' NomosList step. Its value is the 1-based position of the KalPerEnot row whose
            ' KalCode equals column 24 and whose KalSynd equals column 23, with rows ordered by
            ' KalSynd then KalCode. The count runs over the whole table, not only that region's
            ' rows: with ordered rows (A,1), (A,2), (B,1), a match on (B,1) gives '3'.
            If FrstTm = 3 Then
                If Trim(Rslt.Fields(23).Value) <> "" And Trim(Rslt.Fields(24).Value) <> "" Then
                    ListIdx = 0
                    Erslt.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    ' Do ... Loop While runs its body before testing EOF, so the RecordCount guard
                    ' keeps it off an empty recordset. If no row matches, the loop stops at EOF
                    ' and the list is left unchanged.
                    If Erslt.RecordCount > 0 Then
                        Erslt.MoveFirst()
                        Do
                            ListIdx = ListIdx + 1
                            If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(24).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(23).Value) Then
                                Dim Bdoc As HTMLDocument = WebBr(0).Document
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = CStr(ListIdx)
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
                                ' Raising onchange lets the page react to the new NomosList value
                                ' before the DhmosList step on the next load.
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
                                Exit Do
                            End If
                            Erslt.MoveNext()
                        Loop While Not Erslt.EOF
                    End If
                    ' Erslt is closed so the next step can reopen the same object on another
                    ' table.
                    Erslt.Close()
                End If
                ' Advances whether or not a match was found.
                FrstTm = 4
                Application.DoEvents()
                GoTo _Library_Exit_
            End If
            ' DhmosList step: the same counting over KalDimos ordered by DimSynd then DimCode.
            ' DimCode is matched against column 25 and DimSynd against column 24.
            If FrstTm = 4 Then
                If Trim(Rslt.Fields(24).Value) <> "" And Trim(Rslt.Fields(25).Value) <> "" Then
                    ListIdx = 0
                    Erslt.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Erslt.RecordCount > 0 Then
                        Erslt.MoveFirst()
                        Do
                            ListIdx = ListIdx + 1
                            If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(25).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(24).Value) Then
                                Dim Bdoc As HTMLDocument = WebBr(0).Document
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = CStr(ListIdx)
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
                                Exit Do
                            End If
                            Erslt.MoveNext()
                        Loop While Not Erslt.EOF
                    End If
                    ' Closed on every path that opened it, before the counter moves on.
                    Erslt.Close()
                End If
                FrstTm = 5
                Application.DoEvents()
                GoTo _Library_Exit_
            End If
            ' KoinothtaList step: the same counting over KalKoin, with KoinCode matched against
            ' column 26 and KoinSynd against column 25. Unlike the earlier lists, no onchange is
            ' raised here.
            If FrstTm = 5 Then
                If Trim(Rslt.Fields(25).Value) <> "" And Trim(Rslt.Fields(26).Value) <> "" Then
                    ListIdx = 0
                    Erslt.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Erslt.RecordCount > 0 Then
                        Erslt.MoveFirst()
                        Do
                            ListIdx = ListIdx + 1
                            If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(26).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(25).Value) Then
                                Dim Bdoc As HTMLDocument = WebBr(0).Document
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = CStr(ListIdx)
                                Bdoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
                                Exit Do
                            End If
                            Erslt.MoveNext()
                        Loop While Not Erslt.EOF
                    End If
                    Erslt.Close()
                End If
                ' A value of 6 stops all Anaggelies handling on later loads. Tmr is enabled here
                ' only when column 23 is filled, and the region step enables it only when that
                ' column is blank, so the two places never both start it.
                FrstTm = 6
                Application.DoEvents()
                If Trim(Rslt.Fields(23).Value) <> "" Then
                    Tmr.Enabled = True
                    Tmr.Interval = 5000
                End If
            End If
        End If
        ' Tested against the completed document's own URL. A plain login.aspx ending closes this
        ' form; the ReturnUrl form of the login page ends differently and does not match.
        If (Strings.Left(BrUrl, 29) = "https://eservices.yeka.gr/(S(") And (Strings.Right(BrUrl, 13) = "))/login.aspx") Then
            Close()
        End If
        ' Skips the error label so a normal pass ends at the common exit.
        GoTo _Library_Exit_

_Library_Err_:
        ' Resume Next continues with the statement after the one that failed, so an error never
        ' aborts the handler.
        Resume Next

_Library_Exit_:
        ' Normal and early exits meet here: error trapping is switched off and the recordset
        ' reference is released.
        On Error GoTo 0
        SqlErg = Nothing
    End Sub


End Class
