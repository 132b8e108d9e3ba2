' Fills a web form shown in the first of two browser controls, using values from the current
' record of Rslt. SendData starts navigation in WebBr(0). Tmr_Tick turns Tmr off, so each enabling
' gives one pass, then reads field 27 and a position-coded string in field 2 to set a hidden
' value, list indexes and text values, and finally clicks a check button. After most changes it
' fires onchange or focuses the element, then pumps messages with Application.DoEvents, sometimes
' pausing through Delay first, so the page can react before the next step. FixOrder uses Zord to
' choose which browser sits in front and whether PrtBut is enabled.
Partial Public Class InterOikApox
    Inherits System.Windows.Forms.Form

#Region "SoR Methods"

    ''' <summary>
    ''' Zord 0 puts WebBr(0) in front and enables PrtBut, and 1 puts WebBr(1) in front and disables
    ''' it; any other value changes nothing.
    ''' </summary>
    Private Sub FixOrder()
        Select Case Zord
            Case 0
                WebBr(0).BringToFront()
                WebBr(1).SendToBack()
                PrtBut.Enabled = True
            Case 1
                WebBr(0).SendToBack()
                WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub
    Private Sub SendData()
        ' A failure jumps to ErrHandl, which shows the error text and closes the form; on success,
        ' GoTo exitHandl skips the handler.
        On Error GoTo ErrHandl
        WebBr(0).Navigate("https://eservices.yeka.gr")
        WebBr(0).Silent = True
        GoTo exitHandl
ErrHandl:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
exitHandl:
    End Sub
#End Region

    Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        ' With Resume Next at ErrHandl, a failing statement, such as a lookup of an element the
        ' page lacks, is skipped and the pass goes on with the next line.
        On Error GoTo ErrHandl
        Dim NInp As MSHTML.HTMLInputElement
        ' Turning the timer off first means one tick gives one pass, and it stays off even when
        ' later steps fail.
        Tmr.Enabled = False
        Dim DocBrowse As MSHTML.HTMLDocument
        ' A blank field 27 skips the hidden value, and DocBrowse is then first assigned in the
        ' later blocks.
        If Trim(CStr(Rslt.Fields(27).Value)) <> "" Then
            DocBrowse = CType(WebBr(0).Document, MSHTML.HTMLDocument)
            ' Any value other than 999 is shifted by 132, so 5 becomes 137; 999 is written as 328
            ' instead.
            If Val(Rslt.Fields(27).Value) <> 999 Then
                DocBrowse.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden")(0).value = Val(Rslt.Fields(27).Value) + 132
            Else
                DocBrowse.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden")(0).value = 328
            End If
            ' The hidden value is written directly; the pause, the read of the visible list's
            ' onmouseover member and DoEvents follow it.
            Delay(3)
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$NationalitiesSelection$ParameterList")(0).onmouseover
            Application.DoEvents()
        End If
        'Begin Change of Status(Kathestos)
        If Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1 <> 0 Then
            ' The block runs when the first character's code minus one is not zero, and that
            ' result picks the index: code 4 gives 3 and selectedIndex 9. Results outside 1 to 12
            ' match no case, yet the list is still focused and onchange still fired.
            DocBrowse = CType(WebBr(0).Document, MSHTML.HTMLDocument)
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).focus
            Delay(2)
            Select Case Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1
                Case 1
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 2
                Case 2
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 6
                Case 3
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 9
                Case 4
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 11
                Case 5
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 12
                Case 6
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 3
                Case 7
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 7
                Case 8
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 8
                Case 9
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 10
                Case 10
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 1
                Case 11
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 4
                Case 12
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).selectedIndex = 5
            End Select
            ' Setting selectedIndex from script raises no change event, so onchange is fired
            ' explicitly for the page's own handlers.
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList")(0).fireevent("onchange")
            Application.DoEvents()
        End If
        'End Change of Status
        DocBrowse = CType(WebBr(0).Document, MSHTML.HTMLDocument)
        ' Position 7 of field 2 is a single digit used as the list index. A blank or 0 there, or a
        ' string shorter than 7 characters, gives Val 0 and skips the step.
        If Val(Mid(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList")(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 7, 1))
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList")(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Positions 8 and 9 form a two-digit index, so "04" gives 4; the list is focused and the
        ' pass pauses before the index is set.
        If Val(Mid(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList")(0).focus
            Delay(3)
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList")(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 8, 2))
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList")(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Positions 13 and 14 are handled before positions 11 and 12. Here the index is set before
        ' focus, and onchange is fired last.
        If Val(Mid(Rslt.Fields(2).Value, 13, 2)) <> 0 Then
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList")(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 13, 2))
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList")(0).focus
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList")(0).fireevent("onchange")
            Application.DoEvents()
        End If

        ' Positions 11 and 12 choose a text value through the table below, so 03 gives "15".
        ' Values above 10 match no case and only focus the element, and no onchange is fired in
        ' this block.
        If Val(Mid(Rslt.Fields(2).Value, 11, 2)) <> 0 Then
            Select Case Val(Mid(Rslt.Fields(2).Value, 11, 2))
                Case 1
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "18"
                Case 2
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "14"
                Case 3
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "15"
                Case 4
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "10"
                Case 5
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "16"
                Case 6
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "12"
                Case 7
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "11"
                Case 8
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "19"
                Case 9
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "17"
                Case 10
                    DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).value = "13"
            End Select
            DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList")(0).focus
            Application.DoEvents()
        End If
        ' The check button is taken as an input element and clicked last, after all fields are
        ' set; if it is missing, the error path carries on to the exit.
        NInp = DocBrowse.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyButton")(0)
        NInp.click()
        Application.DoEvents()
' Normal flow leaves here, so the handler below is reached only through an error.
ExitHandl:
        Exit Sub
ErrHandl:
        ' Resume Next continues at the statement after the failing one, so errors in this pass are
        ' never shown to the user.
        Resume Next
    End Sub

End Class
