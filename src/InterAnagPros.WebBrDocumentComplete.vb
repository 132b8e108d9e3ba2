' Drives a browser control through the portal's login, a redirect and a long declaration form,
' filling each input from the current row of the form-level recordset Rslt. Every DocumentComplete
' from WebBr0 or WebBr1 re-enters this one handler, which checks WebBr(0)'s address and two
' counters shared with the rest of the form. YekaCod moves from 0 to 1 at login and from 1 to 2 at
' the redirect, and FrstTm steps the declarations page from 0 to 7. Most steps write values, exit,
' and wait for the page to load again, so the steps run strictly in that order. Pay comes from
' Lbprog lookups over the ADODB connection MisCon, and the four dependent location lists are
' picked one per load from lookup tables.
Imports ADODB
Imports MSHTML

Partial Public Class InterAnagPros
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------
    'event WebBr_DocumentComplete
    'when web pages load.
    '---------------------------------------------------------------------------------
    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr0.DocumentComplete, WebBr1.DocumentComplete
        ' ii and ErgHrs get values only from the Lbprog.CntDH call further down. ii is then tested
        ' against 6 in the hourly-rate rule, and ErgHrs becomes the weekly hours shown on the
        ' page.
        Dim ii As Byte
        Dim ErgHrs As Single
        ' Strurl is the address of the document that just finished loading, which can differ from
        ' WebBr(0).LocationURL. It is used only for the script-placeholder skip, the print check
        ' and the final close test.
        Dim Strurl As String = eventArgs.uRL.ToString()

        ' RowNv, k, h and kk hold the hour and minute parts of a break's start and end. jj is the
        ' day index in the schedule loops and later the position of a space. As Byte, none of
        ' these can hold a negative value.
        Dim RowNv As Byte
        Dim k As Byte
        Dim jj As Byte
        Dim kk As Byte
        Dim h As Byte
        ' QrPx counts rows while a lookup table is scanned, so on a match it equals the 1-based
        ' position of the matching row.
        Dim QrPx As Integer
        Dim WbRl As HTMLDocument
        Dim Nvl1 As String
        ' ProEtos receives the pay from Lbprog.GetApodoxes and may be rescaled for the hourly
        ' rate. It is then overwritten with the monthly amount, which the page shows divided by
        ' 100.
        Dim ProEtos As Integer
        ' ProErg is reused for two successive queries in the same pass; each query opens it and
        ' closes it again, and it is released at ErExit.
        Dim ProErg As Recordset

        ProErg = New Recordset
        ' DocumentComplete also fires for sub-documents. A completion with this script placeholder
        ' as its address has no page to work on, so it is ignored before error trapping starts.
        If Strurl = "javascript:false" Then Exit Sub

        ' From here on, any runtime error jumps to ErReslt, which resumes at the next statement. A
        ' missing element, a Null field or a failed conversion therefore skips only that one
        ' statement, and the fill carries on.
        On Error GoTo ErReslt
        ' Loads whose address contains this print marker are left alone entirely, including the
        ' close test at the end.
        If InStr(1, Strurl, "AnaggeliesPrintPDF") = 0 Then
            ' The login page is recognised from WebBr(0)'s current address. The 29-character
            ' prefix ends with the opening of an ASP.NET cookieless session segment, and the
            ' suffix is the login path with its return parameter. The browser raising the event
            ' may be either control, but these checks always read WebBr(0).
            If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 27) = "))/login.aspx?ReturnUrl=%2f" Then
                ' This guard stops the login from being posted twice. The first visit raises
                ' YekaCod from 0 to 1, and any later login-page completion while YekaCod is 1
                ' returns at once.
                If YekaCod = 1 Then Exit Sub
                YekaCod = YekaCod + 1
                ' Characters 30 to 53 are the 24 characters right after the prefix, i.e. the
                ' session token inside the parentheses. UniqeCon keeps it so the declarations page
                ' can be opened under the same session.
                UniqeCon = Mid(WebBr(0).LocationURL, 30, 24)
                WbRl = WebBr(0).Document
                ' The last two columns of Rslt supply the user name and the password, trimmed of
                ' padding.
                WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UserName").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 2).Value) ' Username
                WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Password").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 1).Value) 'Password

                ' The second character of field Count−49 acts as a flag. Only the digit 1 ticks
                ' the branch-login box before submitting.
                If Val(Mid(Rslt.Fields(Rslt.Fields.Count - 49).Value, 2, 1)) = 1 Then
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$UsePararthmaBox").item(0).click() 'ierarchikh dieuthinsh
                End If

                ' Clicking the login button posts the form, so the next DocumentComplete shows
                ' whatever page the portal redirects to.
                Dim Buton As HTMLInputElement = WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$SiteLogin$Login").item(0)
                Buton.click()
            End If

            ' After login the portal lands on its default page. This step redirects once to the
            ' declarations page, reusing the saved session token.
            If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 15) = "))/Default.aspx" Then
                ' YekaCod equal to 2 means the redirect was already issued, so a repeated
                ' default-page load is ignored. The first such load moves YekaCod from 1 to 2.
                If YekaCod = 2 Then Exit Sub
                YekaCod = YekaCod + 1
                ' The target is the declarations path under the same session segment; its load is
                ' handled by the FrstTm steps below.
                WebBr(0).Navigate("https://eservices.yeka.gr/(S(" + UniqeCon + "))/Anaggelies/Anaggelies.aspx")
            End If

            ' The declarations page runs as a state machine on FrstTm. Values 0 to 6 each perform
            ' one step, and most steps return to wait for the next load. A value of 7 or more
            ' fails this test, so the finished page is not written again.
            If Strings.Left(WebBr(0).LocationURL, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(WebBr(0).LocationURL, 29) = "))/Anaggelies/Anaggelies.aspx" And FrstTm < 7 Then
                ' Steps 0 and 1 both set the submission category and the branch list, then
                ' increment FrstTm and return. The category is therefore written on two
                ' consecutive loads. Only on the second load, when FrstTm is 1, is the employee
                ' tax number filled as well.
                If FrstTm <= 1 Then
                    WbRl = WebBr(0).Document
                    ' The category is written as the value 8. The branch value is the numeric
                    ' value of field Count−6, where Count−N counts back from the last column
                    ' (Count−1 is the last).
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SKYpobolesList").item(0).value = 8 'katigoria ypobolhs
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PararthmaSelection$PararthmaListEdit").item(0).value = Val(Trim(Rslt.Fields(Rslt.Fields.Count - 6).Value)) 'sixeths ypiresies

                    ' Only the first 9 characters of field Count−7 are used, then trimmed.
                    If FrstTm = 1 Then WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmErgazom").item(0).value = Trim(Strings.Left(Rslt.Fields(Rslt.Fields.Count - 7).Value, 9)) 'ΑΦΜ ΕΡΓΑΖΟΜΕΝΟΥ

                    FrstTm = FrstTm + 1
                    Exit Sub
                End If

                ' Step 2 fills the main body of the form in a single pass. After each value the
                ' control is focused and Application.DoEvents is called, so the embedded page can
                ' run its focus handlers and pending messages before the next field. At the end
                ' FrstTm becomes 3, and the step 3 block below runs within this same call.
                If FrstTm = 2 Then
                    WbRl = WebBr(0).Document
                    ' These four selectors are only focused, one after another with message
                    ' processing in between; none of them is given a value.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).Value = Trim(Rslt.Fields(Rslt.Fields.Count - 3).Value) 'pinakas organikis sti sintaksi
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrganizationMerEdit").item(0).focus()
                    Application.DoEvents()

                    ' Field Count−4 holds up to three codes in 12-character slots (characters
                    ' 1–12, 13–24 and 25–36). A slot is used only when it is not blank. The posted
                    ' code is the slot's characters 1–2 followed by 4–5, skipping the third, so a
                    ' slot starting "12.34" yields "1234".
                    If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) + Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2) 'kwdikos anastructhrisis
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD1Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' This is the second slot, with the same rule starting at character 13:
                    ' characters 13–14 plus 16–17.
                    If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 12)) <> "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 13, 2) + Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 16, 2) 'kwdikos anastructhrisis
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD2Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' This is the third slot: characters 25–26 plus 28–29.
                    If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 12)) <> "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 25, 2) + Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 28, 2) 'kwdikos anastructhrisis
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KOD3Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' The StakodIdMpa code comes from field Count−5 when that field is not blank,
                    ' again using characters 1–2 and 4–5. Otherwise it falls back to the first
                    ' slot of field Count−4. If that slot is blank too, the selector is left
                    ' alone.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 5).Value) <> "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 1, 2) + Mid(Rslt.Fields(Rslt.Fields.Count - 5).Value, 4, 2) 'kwdikos stakod mpa
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    Else
                        If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 12)) <> "" Then
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).Value = Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 1, 2) + Mid(Rslt.Fields(Rslt.Fields.Count - 4).Value, 4, 2) 'kwdikos stakod mpa
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$StakodIdMpaSelection$KodikosEdit").item(0).focus()
                            Application.DoEvents()
                        End If
                    End If

                    ' The surname input is not written here directly. Instead, Lbmodule.FindWebFld
                    ' receives the browser, Rslt, the element name and 17. The name inputs that
                    ' follow read fields Count−16 down to Count−11, one field per input.
                    Lbmodule.FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoBox", 17)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 16).Value) 'Onoma
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 15).Value) 'Eponimo Patera
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoPateraBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 14).Value) 'Onoma Patera
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaPateraBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 13).Value) 'Eponimo Mhteras
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponimoMiterasBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 12).Value) 'Onoma Mhteras
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaMiterasBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 11).Value) 'Topos Gennhshs
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$BirthCityBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(Rslt.Fields.Count - 10).Value) <> "" Then
                        ' An eight-character stored date is split into characters 1–2, 3–4 and 5–8
                        ' and joined with slashes, so DDMMYYYY becomes DD/MM/YYYY. A blank field
                        ' leaves the date input untouched. Every date below uses this conversion,
                        ' except the hiring date and the definite-term end date, which are stored
                        ' year first.
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 1, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 3, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 10).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateBirthEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Field Count−9 equal to 0 selects "Male"; any other value selects "Female".
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 9).Value = 0, "Male", "Female") 'Sex1 Male, Sex2 Female
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SexList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 8).Value) 'Ar taytotitas
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTaytotitasBox").item(0).focus()
                    Application.DoEvents()
                    ' From here the fill also reads fixed positions counted from the start of
                    ' Rslt: 0 to 18, 22 to 26, 41, 68 and 74 to 76. The result therefore depends
                    ' on column order at both ends of the recordset.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).value = Trim(Rslt.Fields(3).Value) 'Topos ekdosis
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EkdousaBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(4).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).value = Mid(Rslt.Fields(4).Value, 1, 2) + "/" + Mid(Rslt.Fields(4).Value, 3, 2) + "/" + Mid(Rslt.Fields(4).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    If Trim(Rslt.Fields(5).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).value = Mid(Rslt.Fields(5).Value, 1, 2) + "/" + Mid(Rslt.Fields(5).Value, 3, 2) + "/" + Mid(Rslt.Fields(5).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DateEkdosisLixiEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Field 2 is a string of one-character flags read by position; here, a 1 at
                    ' position 2 writes "True". Positions 4, 6, 10, 15, 16, 17, 18 and 19 feed
                    ' other yes/no lists below, while positions 3 and 5 pick list entries.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 2, 1)) = 1, "True", "False") 'eidos eidopoihshs
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstList").item(0).focus()
                    Application.DoEvents()

                    ' Position 3 becomes a case number through its character code minus one, so a
                    ' character with code 4 gives case 3 and index 2. Each case maps to a fixed
                    ' index, assigned through selectedIndex, in an order unrelated to the case
                    ' numbers. Character codes outside 2 to 19 assign nothing.
                    Select Case Asc(Mid(Rslt.Fields(2).Value, 3, 1)) - 1 'eidos eidopoihshs
                        Case 1
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 15 'diloseis 6.24 (akyrh i metafora)
                        Case 2
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 18 'diloseis 6.35 (akyrh i metafora)
                        Case 3
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 2 'prosxhmatismos
                        Case 4
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 19 'diloseis 6.40 (akyrh i metafora)
                        Case 5
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 1 'tropopoihsh
                        Case 6
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 3 'analhpsh
                        Case 7
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 9 'prostimhsh
                        Case 8
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 10 'apokataseis
                        Case 9
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 14 'paratash apospashs
                        Case 10
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 4 'exwteriki mobility
                        Case 11
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 5 'ektos paktwloy
                        Case 12
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 6 'diloshs thetikou
                        Case 13
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 7 'teksths
                        Case 14
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 8 'klhsh sin2 apo allo fre
                        Case 15
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 11 'mh anamwmeno
                        Case 16
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 12 'sillogikh peiktikh stathmei epoptheisas diafwnia
                        Case 17
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 16 'DECISION70REJECTION
                        Case 18
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").selectedIndex = 17
                    End Select

                    ' The list is focused even when no case matched, so its focus handlers still
                    ' run.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstTypeList").item(0).focus()
                    Application.DoEvents()
                    ' The notice number comes from field Count−38. Its expiry date, from field
                    ' Count−37, is written only when present, using the DDMMYYYY conversion.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 38).Value) 'Ar eidopoihshs
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitInstArBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(Rslt.Fields.Count - 37).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 1, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 3, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 37).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitInstLixiEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Position 4 of the flag string drives this yes/no list.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 4, 1)) = 1, "True", "False") 'eidos aithshs metafora / thesh genikou isagg
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApList").item(0).focus()
                    Application.DoEvents()

                    ' Position 5 is read as a digit. The digits 1 and 2 are used directly as the
                    ' index, 3 maps to index 4 and 4 maps to index 3. Any other digit leaves the
                    ' list unchanged.
                    Select Case Val(Mid(Rslt.Fields(2).Value, 5, 1)) 'eidos aithshs
                        Case 1, 2
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").selectedIndex = Val(Mid(Rslt.Fields(2).Value, 5, 1))
                        Case 3
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").selectedIndex = 4
                        Case 4
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").selectedIndex = 3
                    End Select

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApTypeList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).value = Trim(Rslt.Fields(6).Value) 'Ar aithshs
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitApArBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(7).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).value = Mid(Rslt.Fields(7).Value, 1, 2) + "/" + Mid(Rslt.Fields(7).Value, 3, 2) + "/" + Mid(Rslt.Fields(7).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitApLixiEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Position 6 of the flag string drives the visa yes/no list. The visa number
                    ' comes from field 8 and the from/to dates from fields 9 and 10.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 6, 1)) = 1, "True", "False") 'eidos visas
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).value = Trim(Rslt.Fields(8).Value) 'Ar visas
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ResPermitVisaArBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(9).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).value = Mid(Rslt.Fields(9).Value, 1, 2) + "/" + Mid(Rslt.Fields(9).Value, 3, 2) + "/" + Mid(Rslt.Fields(9).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaFromEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    If Trim(Rslt.Fields(10).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).value = Mid(Rslt.Fields(10).Value, 1, 2) + "/" + Mid(Rslt.Fields(10).Value, 3, 2) + "/" + Mid(Rslt.Fields(10).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResPermitVisaToEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Codes 0 to 3 in field Count−18 map to the four marital-status values. Any
                    ' other code leaves the list as it was.
                    Select Case Rslt.Fields(Rslt.Fields.Count - 18).Value
                        Case 0
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Married" 'g9 sxesi
                        Case 1
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "NotMarried"
                        Case 2
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Divorced"
                        Case 3
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).value = "Widower"
                    End Select

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$MaritalStatusList").item(0).focus()
                    Application.DoEvents()
                    ' The children count is written as stored, without trimming.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).value = Rslt.Fields(Rslt.Fields.Count - 19).Value 'Ar Tekna
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArTeknonEdit1").item(0).focus()
                    Application.DoEvents()

                    ' Only the first 10 characters of field Count−20 go into AmIkaEdit. The
                    ' similarly named AmkaEdit input is left to Lbmodule.FindWebFld, called with
                    ' 21.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).value = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 20).Value, 1, 10)) 'Amka Ergazomenou
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmIkaEdit").item(0).focus()
                    Application.DoEvents()
                    Lbmodule.FindWebFld(WebBr(0), Rslt, "ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmkaEdit", 21) 'vrisko to amka

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).value = Trim(Rslt.Fields(11).Value) 'Code Ananergias
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CodeAnergiasEdit").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 22).Value) 'Ar Vivliou Anilikou
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ArVivliouAnilikouEdit").item(0).focus()
                    Application.DoEvents()

                    ' The address box joins fields Count−24 and Count−23, each trimmed, with one
                    ' space between them.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 24).Value) + " " + Trim(Rslt.Fields(Rslt.Fields.Count - 23).Value)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiBox").item(0).focus()
                    Application.DoEvents()

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 25).Value) 'tk
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TKBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 26).Value) 'til
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TilBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).value = Trim(Rslt.Fields(12).Value) 'Fax
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$FaxBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).value = Trim(Rslt.Fields(13).Value) 'Email
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EmailBox").item(0).focus()
                    Application.DoEvents()
                    ' Position 10 of the flag string drives the professional-education list.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 10, 1)) = 1, "True", "False") 'Epag Ekpaideush
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProfessionalEducationList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).value = Trim(Rslt.Fields(14).Value) 'Epopteuomeni Eidikothta
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ExpertiseFieldBox").item(0).focus()
                    Application.DoEvents()

                    If Trim(Rslt.Fields(15).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).value = Mid(Rslt.Fields(15).Value, 1, 2) + "/" + Mid(Rslt.Fields(15).Value, 3, 2) + "/" + Mid(Rslt.Fields(15).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateFromEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    If Trim(Rslt.Fields(16).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).value = Mid(Rslt.Fields(16).Value, 1, 2) + "/" + Mid(Rslt.Fields(16).Value, 3, 2) + "/" + Mid(Rslt.Fields(16).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationDateToEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' The duration from field 17 is formatted with thousands grouping and no
                    ' decimals, so 1500 becomes "1,500" under a culture that groups digits with
                    ' commas.
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).value = Format(Rslt.Fields(17).Value, "###,##0") 'diarkeia
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DurationEdit").item(0).focus()
                    Application.DoEvents()
                    ' The year from field 18 is written as plain text via CStr.
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).value = CStr(Rslt.Fields(18).Value) 'etos
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EducationYearEdit").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 15, 1)) = 1, "True", "False") 'h/y
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$PcList").item(0).focus()
                    Application.DoEvents()

                    ' The hiring date in field Count−32 is stored year first, so characters 7–8,
                    ' 5–6 and 1–4 become day/month/year.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateProslipsisEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateProslipsisEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Field Count−30 is read as 14 slots of 10 characters, each holding a
                    ' 5-character start followed by a 5-character end. Characters 1–70 are each
                    ' day's first shift and 71–140 the second, Monday first. Weekday with Monday
                    ' as the first day gives w from 1 to 7 for the hiring date, so (w−1)×10+1 is
                    ' that day's first-shift start. A Wednesday gives w = 3, so offset 21,
                    ' characters 21–25.
                    Nvl1 = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 1, 5)) 'ωρα προσληψης

                    ' If that day's first shift is blank, the start is taken from the second
                    ' shift, 70 characters further on (characters 91–95 in the Wednesday example).
                    ' If both are blank, the time input is skipped.
                    If Nvl1 = "" Then Nvl1 = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 71, 5)) 'ωρα προσληψης
                    If Nvl1 <> "" Then
                        ' Here the input is focused before its value is set, the reverse of the
                        ' other fields.
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateTimeProslipsisEdit").item(0).focus()
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateTimeProslipsisEdit").item(0).value = Nvl1
                        Application.DoEvents()
                    End If
                    ' The leaving time uses the same day offset plus 5, i.e. characters 26–30 for
                    ' a Wednesday, with the same fallback 70 characters later (characters 96–100).
                    Nvl1 = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 6, 5)) 'ωρα αποχωρησης

                    If Nvl1 = "" Then Nvl1 = Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, (Weekday(CDate(Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)), FirstDayOfWeek.Monday) - 1) * 10 + 76, 5)) 'ωρα αποχωρησης
                    If Nvl1 <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateTimeApoxwrisisEdit").item(0).Focus()
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiDateTimeApoxwrisisEdit").item(0).Value = Nvl1
                        Application.DoEvents()
                    End If

                    ' When field Count−56 is 0, the whole week is written as text into OrarioBox.
                    ' Any other value ticks the external-hours box instead and raises its onclick,
                    ' so the page reacts as it would to a user click.
                    If Rslt.Fields(Rslt.Fields.Count - 56).Value = 0 Then 'orario
                        Nvl1 = ""
                        jj = 0

                        ' The loop walks the seven days, Monday first, skipping days where both
                        ' shifts are blank. A day with data adds its label, then for each
                        ' non-blank shift: the start, a dash if a start exists, the end, and a
                        ' space. For example, a first-day slot "08:0016:00" produces the label
                        ' followed by "08:00-16:00 ".
                        Do
                            If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 1, 10) + Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 71, 10)) <> "" Then
                                Select Case jj
                                    Case 0
                                        Nvl1 = Nvl1 + "ΔΕ "
                                    Case 1
                                        Nvl1 = Nvl1 + "ΤΡ "
                                    Case 2
                                        Nvl1 = Nvl1 + "ΤΕ "
                                    Case 3
                                        Nvl1 = Nvl1 + "ΠΕ "
                                    Case 4
                                        Nvl1 = Nvl1 + "ΠΑ "
                                    Case 5
                                        Nvl1 = Nvl1 + "ΣΑ "
                                    Case 6
                                        Nvl1 = Nvl1 + "ΚΥ "
                                End Select

                                ' Each shift is tested on its full 10 characters, so a shift with
                                ' only an end time still adds that end, without a dash.
                                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 1, 10)) <> "" Then
                                    Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 1, 5)) + IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 1, 5)) <> "", "-", "")
                                    Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 6, 5)) + " "
                                End If

                                If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 71, 10)) <> "" Then
                                    Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 71, 5)) + IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 71, 5)) <> "", "-", "")
                                    Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 30).Value, jj * 10 + 76, 5)) + " "
                                End If
                            End If
                            jj = jj + 1
                        Loop While jj <= 6

                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrarioBox").item(0).value = Nvl1 'Orario Ergasias an einai orismeno
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrarioBox").item(0).focus()
                        Application.DoEvents()
                    Else
                        WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WresExternalBox").Checked = True 'Wres Exoterikou
                        WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WresExternalBox").fireevent("onclick")
                    End If

                    ' Lbprog.CntDH receives fields Count−53 and Count−48 along with ii and ErgHrs.
                    ' Those two variables are read after this call and are not assigned anywhere
                    ' else in this method.
                    Lbprog.CntDH(Rslt.Fields(Rslt.Fields.Count - 53).Value, ii, ErgHrs, Rslt.Fields(Rslt.Fields.Count - 48).Value)
                    ' ErgHrs is multiplied by 10, passed to RoundNum with 0, divided by 10 and
                    ' shown with one decimal. This displayed text is read back later to compute
                    ' the monthly pay.
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).value = Format(RoundNum(ErgHrs * 10, 0) / 10, "#0.0") 'weekly hours
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).focus()
                    Application.DoEvents()

                    ' For the break schedule, field Count−31 is used as stored when it is not
                    ' blank. Otherwise the text is built from field Count−52, using the same
                    ' 140-character layout as the timetable, but each listed day shows only its
                    ' first-slot start and end. An empty result is replaced by a single dash.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                        Nvl1 = Rslt.Fields(Rslt.Fields.Count - 31).Value
                    Else
                        Nvl1 = ""

                        For jj = 0 To 6
                            If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 1, 10) + Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 71, 10)) <> "" Then
                                Select Case jj
                                    Case 0
                                        Nvl1 = Nvl1 + "ΔΕ "
                                    Case 1
                                        Nvl1 = Nvl1 + "ΤΡ "
                                    Case 2
                                        Nvl1 = Nvl1 + "ΤΕ "
                                    Case 3
                                        Nvl1 = Nvl1 + "ΠΕ "
                                    Case 4
                                        Nvl1 = Nvl1 + "ΠΑ "
                                    Case 5
                                        Nvl1 = Nvl1 + "ΣΑ "
                                    Case 6
                                        Nvl1 = Nvl1 + "ΚΥ "
                                End Select

                                Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 1, 5)) + IIf(Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 1, 5)) <> "", "-", "")
                                Nvl1 = Nvl1 + Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 6, 5)) + " "
                            End If
                        Next
                    End If

                    If Nvl1 = "" Then Nvl1 = "-"
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrarioDialeimaBox").item(0).value = Nvl1
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OrarioDialeimaBox").item(0).focus()
                    Application.DoEvents()

                    ' Field 41 is written untrimmed, and only when it has non-space content.
                    If Trim(Rslt.Fields(41).Value) <> "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiStep92Selection$KodikosEdit").item(0).value = Rslt.Fields(41).Value 'kodikos proslipsis 9.2
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiStep92Selection$KodikosEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Integer division of field Count−28 by 300 gives whole months, dropping the
                    ' remainder. For example, 3650 \ 300 = 12.
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProipiresiaEdit").item(0).value = CStr(Rslt.Fields(Rslt.Fields.Count - 28).Value \ 300) 'mhnes proypiresias
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProipiresiaEdit").item(0).focus()
                    Application.DoEvents()
                    ' ProEtos starts at 0, so if the GetApodoxes call below is skipped or fails,
                    ' the later arithmetic works on 0.
                    ProEtos = 0
                    ' This reads the Ergaz row matching the company and employee codes in fields 0
                    ' and 1, with single quotes doubled so they stay inside the SQL literals. Its
                    ' field 58, plus the year and month of Sdate, go to Lbprog.GetApodoxes, which
                    ' receives ProEtos as its last argument and is where the base pay comes from.
                    ProErg.Open("Select * From Ergaz Where Ccode='" + Replace(Trim(Rslt.Fields(0).Value), "'", "''") + "' And Ecode='" + Replace(Trim(Rslt.Fields(1).Value), "'", "''") + "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                    If Rslt.RecordCount > 0 Then Call Lbprog.GetApodoxes(ProErg, Year(Sdate), 0, Month(Sdate), 0, ProErg.Fields(58).Value, "", "", 0, 0, 0, "", "", ProEtos)
                    ProErg.Close()

                    ' This reads the ErgIst history for the same employee up to Sdate's year,
                    ' ordered by year and then month. The keyset cursor allows the backward walk
                    ' that follows.
                    ProErg.Open("Select * From ErgIst Where Ccode='" & Replace(Rslt.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rslt.Fields(1).Value & "", "'", "''") & "' And Ietos<=" & CStr(Year(Sdate)) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

                    If ProErg.RecordCount > 0 Then
                        ' The walk runs from the newest row back to the first whose year (field 2)
                        ' and month (field 3) are not after Sdate's. For example, with rows for
                        ' months 1, 4 and 9 of Sdate's year and Sdate in month 6, the row for
                        ' month 4 is used. Field 5 of that row is the divisor for the hourly rate.
                        ' If no row qualifies, the rate input keeps whatever the page already
                        ' held.
                        ProErg.MoveLast()

                        Do
                            If (Year(Sdate) = ProErg.Fields(2).Value And Month(Sdate) >= ProErg.Fields(3).Value) Or Year(Sdate) > ProErg.Fields(2).Value Then
                                ' Field Count−39 selects the rate formula: 0, 1 or 2.
                                Select Case Rslt.Fields(Rslt.Fields.Count - 39).Value
                                    Case 0
                                        ' Case 0 applies the scaling when Count−47 and Count−44
                                        ' are 0, ii is not 6, and either Count−42 is 0 or
                                        ' (Count−42 is 1, Count−43 is 0 and Count−40 ≤ 2). ProEtos
                                        ' is then divided by 120, rounded to two decimals, and
                                        ' multiplied by 100. ProEtos 120000 becomes 100000, and
                                        ' with field 5 at 40000 the rate is 100000 / 40 / 100 =
                                        ' 25.00. Otherwise the rate uses the unscaled ProEtos.
                                        If Rslt.Fields(Rslt.Fields.Count - 47).Value = 0 And Rslt.Fields(Rslt.Fields.Count - 44).Value = 0 And ii <> 6 And (Rslt.Fields(Rslt.Fields.Count - 42).Value = 0 Or (Rslt.Fields(Rslt.Fields.Count - 42).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 43).Value = 0 And Rslt.Fields(Rslt.Fields.Count - 40).Value <= 2)) Then 'Full Time and Jobtime
                                            ProEtos = Math.Round(ProEtos / 120, 2) * 100
                                            WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos / (ProErg.Fields(5).Value / 1000) / 100, "###0.00")
                                        Else
                                            WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos / (ProErg.Fields(5).Value / 1000) / 100, "###0.00")
                                        End If
                                    Case 1
                                        ' Case 1 has three variants. With a nonzero Count−40 and
                                        ' Count−41 below 2500, the pay is scaled by 5 / Count−40.
                                        ' With Count−43 and Count−42 both 1, the pay is divided by
                                        ' the displayed weekly hours × 416.6. Otherwise the case 0
                                        ' rate formula applies.
                                        If Rslt.Fields(Rslt.Fields.Count - 40).Value <> 0 And Rslt.Fields(Rslt.Fields.Count - 41).Value < 2500 Then 'proypiresia ews 30/09 tou 2013
                                            WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos * (5 / Rslt.Fields(Rslt.Fields.Count - 40).Value) / (ProErg.Fields(5).Value / 1000) / 100, "###0.00")
                                        ElseIf Rslt.Fields(Rslt.Fields.Count - 43).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 42).Value = 1 Then  'proypiresia meta ton 10-2013
                                            WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos / (RoundNum(ErgHrs * 10, 0) / 10 * 416.6), "###0.00")
                                        Else
                                            WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos / (ProErg.Fields(5).Value / 1000) / 100, "###0.00")
                                        End If
                                    Case 2
                                        ' Case 2 ignores the history row and shows ProEtos divided
                                        ' by 100.
                                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value = Format(ProEtos / 100, "###0.00")
                                End Select

                                WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).focus()
                                Application.DoEvents()
                                Exit Do
                            End If

                            ProErg.MovePrevious()
                            ' Reaching BOF after stepping back means no history row falls at or
                            ' before Sdate.
                            If ProErg.BOF Then Exit Do
                        Loop
                    End If

                    ProErg.Close()

                    ' The monthly pay is recomputed from the two values now on the page: weekly
                    ' hours × hourly rate × 433.3 or 416.6, depending on the case, passed through
                    ' RoundNum. For example, 40.0 × 5.00 × 433.3 = 86660, shown as 866.60. In case
                    ' 1 with Count−43 and Count−42 both 1, or when Count−39 is outside 0 to 2,
                    ' ProEtos keeps its earlier value.
                    Select Case Rslt.Fields(Rslt.Fields.Count - 39).Value
                        Case 0
                            ProEtos = RoundNum(CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).value) * CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value) * 433.3, 0) 'ws 30/09/13 apodoxes miswn apasxolisis
                        Case 1

                            If Rslt.Fields(Rslt.Fields.Count - 43).Value <> 1 Or Rslt.Fields(Rslt.Fields.Count - 42).Value <> 1 Then
                                ProEtos = RoundNum(CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).value) * CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value) * 416.6, 0) 'ws 30/09
                            End If

                        Case 2

                            If Rslt.Fields(Rslt.Fields.Count - 50).Value = 0 Then
                                ProEtos = RoundNum(CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).value) * CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value) * 416.6, 0) 'proslipsh apo 10/2013 kai meta dhmosio
                            Else
                                ProEtos = RoundNum(CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekHoursEdit").item(0).value) * CSng(WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiHourApodoxesEdit").item(0).value) * 433.3, 0)
                            End If

                    End Select

                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiApodoxesEdit").item(0).value = Format(ProEtos / 100, "###,##0.00")
                    WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiApodoxesEdit").item(0).focus()
                    Application.DoEvents()

                    ' "Orismenou" is chosen only when Count−46 is 1 and both the end date
                    ' (Count−45) and the hiring date (Count−32) are present. The next block
                    ' repeats this test to fill both dates, each converted from year-first
                    ' storage.
                    If Rslt.Fields(Rslt.Fields.Count - 46).Value = 1 And Trim(Rslt.Fields(Rslt.Fields.Count - 45).Value) <> "" And Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then '8.2
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSxeshApasxolisisList").item(0).value = "Orismenou" 'sxesh apasxolhshs
                    Else
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSxeshApasxolisisList").item(0).value = "Aoristou"
                    End If

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSxeshApasxolisisList").item(0).focus()
                    Application.DoEvents()

                    If Rslt.Fields(Rslt.Fields.Count - 46).Value = 1 And Trim(Rslt.Fields(Rslt.Fields.Count - 45).Value) <> "" And Trim(Rslt.Fields(Rslt.Fields.Count - 32).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiOrismenouApoEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 32).Value, 1, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiOrismenouApoEdit").item(0).focus()
                        Application.DoEvents()
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiOrismenouEwsEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 45).Value, 7, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 45).Value, 5, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 45).Value, 1, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProslipsiOrismenouEwsEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' "Pliris" is chosen when Count−43 and Count−42 are both 1. Otherwise,
                    ' Count−42 equal to 0 gives "Meriki" and any other value gives "EkPeritropis".
                    If Rslt.Fields(Rslt.Fields.Count - 43).Value = 1 And Rslt.Fields(Rslt.Fields.Count - 42).Value = 1 Then 'plires h meriko
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiKathestoApasxolhshsList").item(0).value = "Pliris"
                    Else

                        If Rslt.Fields(Rslt.Fields.Count - 42).Value = 0 Then
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiKathestoApasxolhshsList").item(0).value = "Meriki"
                        Else
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiKathestoApasxolhshsList").item(0).value = "EkPeritropis"
                        End If

                    End If

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiKathestoApasxolhshsList").item(0).focus()
                    Application.DoEvents()

                    ' Field Count−51 is used as stored when it has content. When it is blank, the
                    ' trimmed field 68 is used instead.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 51).Value) = "" Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiCommentsBox").item(0).value = Trim(Rslt.Fields(68).Value) 'title
                    Else
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiCommentsBox").item(0).value = Rslt.Fields(Rslt.Fields.Count - 51).Value
                    End If

                    ' Any nonzero value in Count−39, the same selector as the rate formula, gives
                    ' "Ypallhlos"; 0 gives "Ergatis".
                    If Rslt.Fields(Rslt.Fields.Count - 39).Value <> 0 Then
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiXarakthrismosList").item(0).value = "Ypallhlos" 'demosio   '1= ergatiko,ypallhlos,dhmosio
                    Else
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiXarakthrismosList").item(0).value = "Ergatis"
                    End If

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiXarakthrismosList").item(0).focus()
                    Application.DoEvents()

                    ' Values 1 to 3 in field 22 pick a special case; any other value leaves the
                    ' list unset.
                    Select Case Rslt.Fields(22).Value
                        Case 1
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSpecialCaseList").item(0).value = "Praktikh" 'idiaiteres periptwseis
                        Case 2
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSpecialCaseList").item(0).value = "IDSD"
                        Case 3
                            WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSpecialCaseList").item(0).value = "IDED"
                    End Select

                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProslipsiSpecialCaseList").item(0).focus()
                    Application.DoEvents()
                    ' This mapping is inverted: a 0 in Count−27 writes "True".
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProtiErgasiaList").item(0).value = IIf(Rslt.Fields(Rslt.Fields.Count - 27).Value = 0, "True", "False") 'protiergasia
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProtiErgasiaList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoAlliPerioxiList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 16, 1)) = 1, "True", "False")
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ApoAlliPerioxiList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiEpistoliList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 17, 1)) = 1, "True", "False")
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiEpistoliList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiOaedList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 18, 1)) = 1, "True", "False")
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiOaedList").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AnergosList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 19, 1)) = 1, "True", "False") 'Anergos
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AnergosList").item(0).focus()
                    Application.DoEvents()

                    ' Field 74 is another positional flag string. Its first digit (0 to 3) picks
                    ' the responsible-position value, the second drives the digital working-time
                    ' yes/no list, and the third the working-card list. These inputs are addressed
                    ' by id rather than by name.
                    Select Case Val(Mid(Rslt.Fields(74).Value, 1, 1)) 'ypefthinh thesh
                        Case 0
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResponsiblePositionList").Value = "No"
                        Case 1
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResponsiblePositionList").Value = "DieythintikoDikaiwma"
                        Case 2
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResponsiblePositionList").Value = "SixTimesApodoxes"
                        Case 3
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResponsiblePositionList").Value = "EightTimesApodoxes"
                    End Select

                    WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ResponsiblePositionList").focus()
                    Application.DoEvents()

                    Select Case Val(Mid(Rslt.Fields(74).Value, 2, 1)) 'yperwrio dimosio organismo
                        Case 0
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingTimeDigitalOrganizationList").Value = "False"
                        Case 1
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingTimeDigitalOrganizationList").Value = "True"
                    End Select

                    WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingTimeDigitalOrganizationList").Focus()
                    Application.DoEvents()
                    ' Fields 76 and 75 are written as text via CStr, whatever their stored type.
                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_FullEmploymentHoursEdit").Value = CStr(Rslt.Fields(76).Value)
                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_FullEmploymentHoursEdit").Focus()
                    Application.DoEvents()

                    ' A 1 in Count−58 selects "Five", and a 2 selects "Six"; any other value
                    ' leaves the list as it was.
                    If Rslt.Fields(Rslt.Fields.Count - 58).Value = 1 Then WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekDaysList").Value = "Five"
                    If Rslt.Fields(Rslt.Fields.Count - 58).Value = 2 Then WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekDaysList").Value = "Six"
                    WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WeekDaysList").Focus()
                    Application.DoEvents()
                    Nvl1 = ""

                    ' This computes the break length in minutes. From Count−31, the start is
                    ' characters 1–2 and 4–5 and the end 7–8 and 10–11, so "13:00-13:30" gives 30.
                    ' A start hour above the end hour is treated as crossing midnight, so
                    ' "23:50-00:20" gives (24−23)×60+20−50 = 30. Without Count−31, the first day
                    ' in Count−52 that has data is used (slot characters 1–2, 4–5, 6–7 and 9–10).
                    ' If neither source has data, the input gets an empty string.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 31).Value) <> "" Then
                        h = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 1, 2))
                        k = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 4, 2))
                        RowNv = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 7, 2))
                        kk = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 31).Value, 10, 2))
                        If h > RowNv Then RowNv = RowNv + 24
                        Nvl1 = (RowNv - h) * 60 + kk - k
                    Else

                        For jj = 0 To 6
                            If Trim(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 1, 10) + Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 71, 10)) <> "" Then
                                h = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 1, 2))
                                k = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 4, 2))
                                RowNv = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 6, 2))
                                kk = Val(Mid(Rslt.Fields(Rslt.Fields.Count - 52).Value, jj * 10 + 9, 2))
                                If h > RowNv Then RowNv = RowNv + 24
                                Nvl1 = (RowNv - h) * 60 + kk - k
                                Exit For
                            End If
                        Next
                    End If

                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DialeimmaMinutes").Value = Nvl1
                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DialeimmaMinutes").Focus()
                    Application.DoEvents()

                    ' This mapping is inverted: Count−57 equal to 0 writes "True" and 1 writes
                    ' "False".
                    Select Case Rslt.Fields(Rslt.Fields.Count - 57).Value
                        Case 0
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DialeimmaEntosWrariouList").Value = "True"
                        Case 1
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DialeimmaEntosWrariouList").Value = "False"
                    End Select

                    WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_DialeimmaEntosWrariouList").Focus()
                    Application.DoEvents()

                    Select Case Val(Mid(Rslt.Fields(74).Value, 3, 1)) 'kartelopoihsh
                        Case 0
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingCardList").Value = "False"
                        Case 1
                            WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingCardList").Value = "True"
                    End Select

                    WbRl.getElementById("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_WorkingCardList").Focus()
                    Application.DoEvents()
                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EueliktoWrarioMinutes").Value = CStr(Rslt.Fields(75).Value)
                    WbRl.getElementById("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_EueliktoWrarioMinutes").Focus()
                    Application.DoEvents()
                    ' The text in Count−36 is split at its first space: the part before goes to
                    ' the surname input and the rest to the first-name input. "AAA BBB CCC" gives
                    ' "AAA" and "BBB CCC". With no space, the whole text becomes the surname and
                    ' the first name is empty.
                    Nvl1 = Trim(Rslt.Fields(Rslt.Fields.Count - 36).Value)
                    jj = InStr(1, Nvl1, " ")
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponymoIdiotitasBox").item(0).value = If(jj <> 0, Strings.Left(Nvl1, jj - 1), Nvl1)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EponymoIdiotitasBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaIdiotitasBox").item(0).value = IIf(jj <> 0, Strings.Right(Nvl1, Len(Nvl1) - jj), "") 'onoma idiotitas
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$OnomaIdiotitasBox").item(0).focus()
                    Application.DoEvents()
                    ' The capacity input always receives the same fixed text.
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$IdiotitaBox").item(0).value = "ΛΟΓΙΣΤΗΣ"
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$IdiotitaBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiIdiotitasBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 35).Value)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$DieythinsiIdiotitasBox").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmIdiotitasEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 34).Value)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmIdiotitasEdit").item(0).focus()
                    Application.DoEvents()
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 33).Value)
                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyEdit").item(0).focus()
                    Application.DoEvents()

                    ' The protocol number and date are optional; each is written only when its
                    ' field is not blank, the date using the DDMMYYYY conversion.
                    If Trim(Rslt.Fields(Rslt.Fields.Count - 55).Value) <> "" Then
                        WbRl.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_SkProtocolBox").item(0).value = Trim(Rslt.Fields(Rslt.Fields.Count - 55).Value)
                        WbRl.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_SkProtocolBox").item(0).focus()
                        Application.DoEvents()
                    End If

                    If Trim(Rslt.Fields(Rslt.Fields.Count - 54).Value) <> "" Then
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_SkDateEdit").item(0).value = Mid(Rslt.Fields(Rslt.Fields.Count - 54).Value, 1, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 54).Value, 3, 2) + "/" + Mid(Rslt.Fields(Rslt.Fields.Count - 54).Value, 5, 4)
                        WbRl.getElementsByName("igtxtctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_SkDateEdit").item(0).focus()
                        Application.DoEvents()
                    End If

                    ' Setting FrstTm to 3 lets the next block run in this same call, so the region
                    ' list is chosen right after the main fill.
                    FrstTm = 3
                End If

                ' Step 3 starts the chain of dependent location lists. PerifereiaList is set to
                ' the numeric value of field 23, and onchange is raised so the page refreshes the
                ' next list; that load then runs step 4. If field 23 is blank, Tmr is enabled with
                ' a 5000 ms interval instead.
                If FrstTm = 3 Then

                    If Trim(Rslt.Fields(23).Value) <> "" Then
                        WbRl = WebBr(0).Document
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).value = Val(Rslt.Fields(23).Value) 'perifereia
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).focus()
                        WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$PerifereiaList").item(0).fireevent("onchange")
                    Else
                        Tmr.Enabled = True
                        Tmr.Interval = 5000
                    End If

                    ' FrstTm moves to 4 whether or not a region was set, so the next load always
                    ' runs step 4.
                    FrstTm = 4
                    Application.DoEvents()
                    Exit Sub
                End If

                ' Step 4 selects NomosList using a row position, not a code from Rslt. KalPerEnot
                ' is read in KalSynd, KalCode order, and QrPx counts rows up to the one where
                ' KalCode equals field 24 and KalSynd equals field 23. A match on the 7th row
                ' writes "7". Without a match, nothing is selected and no onchange is raised.
                If FrstTm = 4 Then

                    If Trim(Rslt.Fields(23).Value) <> "" And Trim(Rslt.Fields(24).Value) <> "" Then
                        QrPx = 0
                        ' Erslt is a form-level recordset shared by steps 4 to 6; each step opens
                        ' and closes it within its own pass.
                        Erslt.Open("Select KalCode,KalSynd From KalPerEnot Order By KalSynd,KalCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()

                            Do
                                QrPx = QrPx + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(24).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(23).Value) Then
                                    WbRl = WebBr(0).Document
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).value = CStr(QrPx) 'nomos
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).focus()
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$NomosList").item(0).fireevent("onchange")
                                    Exit Do
                                End If

                                Erslt.MoveNext()
                                If Erslt.EOF Then Exit Do
                            Loop
                        End If
                        Erslt.Close()
                    End If

                    FrstTm = 5
                    Application.DoEvents()
                    Exit Sub
                End If

                ' Step 5 does the same for DhmosList, using KalDimos with DimCode matched to field
                ' 25 and DimSynd to field 24. After a match it raises onchange, so the community
                ' list is refreshed for step 6.
                If FrstTm = 5 Then

                    If Trim(Rslt.Fields(24).Value) <> "" And Trim(Rslt.Fields(25).Value) <> "" Then
                        QrPx = 0
                        Erslt.Open("Select DimCode,DimSynd From KalDimos Order By DimSynd,DimCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()

                            Do
                                QrPx = QrPx + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(25).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(24).Value) Then
                                    WbRl = WebBr(0).Document
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).value = CStr(QrPx) 'dhmos
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).focus()
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$DhmosList").item(0).fireevent("onchange")
                                    Exit Do
                                End If

                                Erslt.MoveNext()
                                If Erslt.EOF Then Exit Do
                            Loop
                        End If

                        Erslt.Close()
                    End If

                    FrstTm = 6
                    Application.DoEvents()
                    Exit Sub
                End If

                ' Step 6 picks KoinothtaList from KalKoin (KoinCode equal to field 26, KoinSynd
                ' equal to field 25) by the same row-position rule. It only focuses the list and
                ' raises no onchange.
                If FrstTm = 6 Then

                    If Trim(Rslt.Fields(25).Value) <> "" And Trim(Rslt.Fields(26).Value) <> "" Then
                        QrPx = 0
                        Erslt.Open("Select KoinCode,KoinSynd From KalKoin Order By KoinSynd,KoinCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

                        If Erslt.RecordCount > 0 Then
                            Erslt.MoveFirst()

                            Do
                                QrPx = QrPx + 1
                                If Trim(Erslt.Fields(0).Value) = Trim(Rslt.Fields(26).Value) And Trim(Erslt.Fields(1).Value) = Trim(Rslt.Fields(25).Value) Then
                                    WbRl = WebBr(0).Document
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).value = CStr(QrPx) 'koinothta
                                    WbRl.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$KallikratisSelectionApografikoErgodotiKallikratisId$KoinothtaList").item(0).focus()
                                    Exit Do
                                End If

                                Erslt.MoveNext()
                                If Erslt.EOF Then Exit Do
                            Loop
                        End If

                        Erslt.Close()
                    End If

                    ' FrstTm 7 ends the state machine, because the declarations-page test requires
                    ' FrstTm below 7. When a region was set, Tmr is enabled with a 5000 ms
                    ' interval, matching what step 3 does when there is no region.
                    FrstTm = 7
                    Application.DoEvents()

                    If Trim(Rslt.Fields(23).Value) <> "" Then
                        Tmr.Enabled = True
                        Tmr.Interval = 5000
                    End If
                End If
            End If

            ' This test uses the completed document's own address, not WebBr(0)'s. A load of the
            ' bare login page, without the return parameter, closes this form.
            If Strings.Left(Strurl, 29) = "https://eservices.yeka.gr/(S(" And Strings.Right(Strurl, 13) = "))/login.aspx" Then Call Me.Close()
        End If
        ' On a normal run, control jumps over the error handler straight to cleanup.
        GoTo ErExit

ErReslt:
        ' Resume Next continues after the statement that failed. If a block If condition fails,
        ' execution continues with the first statement inside that block.
        Resume Next
ErExit:
        ' Error trapping is turned off before ProErg is released.
        On Error GoTo 0
        ProErg = Nothing
    End Sub

End Class
