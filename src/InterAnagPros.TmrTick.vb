' Fills an HTML form shown in a browser control from the current row of the Rslt recordset, then
' clicks a check button on the page. Most values come either from single fields of that row or
' from fixed character positions in the code string held in field 2. Several of these values are
' translated through hard-coded tables before they are written. Dropdowns are driven by setting a
' value or selectedIndex and then raising the page's own onmouseover or onchange handlers, with
' Delay and DoEvents calls between the steps. A second query, run through Erslt on MisCon,
' supplies two values for the replacement section.
Imports dao = Microsoft.Office.Interop.Access.Dao
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports ADODB

Partial Public Class InterAnagPros
#Region "Declarations of class"
    'Declarations of class
    Inherits System.Windows.Forms.Form
#End Region


    ''' <summary>
    ''' Reads whichever row Rslt is positioned on. The code assumes that recordset is open and that
    ''' the page is already loaded in WebBr(0).
    ''' </summary>
    Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        ' Every runtime error jumps to Err_Tmr_Tick, which resumes at the statement after the
        ' failing one. A missing page element or an unusable field therefore skips only that
        ' single step, and the rest of the form is still filled.
        On Error GoTo Err_Tmr_Tick
        ' The timer is switched off first so that the DoEvents calls below, which pump the message
        ' queue, cannot deliver another tick and start a second pass while this one is still
        ' running.
        Tmr.Enabled = False
        Dim doc As mshtml.HTMLDocument
        ' All later element lookups go through this one document object, taken from the first
        ' browser control in WebBr.
        doc = CType(WebBr(0).Document, mshtml.HTMLDocument)
        ' Each optional selection block follows the same order: write the numeric code into the
        ' hidden input named with underscores, call Delay(3), then invoke onmouseover on the
        ' matching list named with dollar signs, so that any page script bound to that handler
        ' sees the new hidden value.
        If Trim(Rslt.Fields(27).Value) <> "" Then
            ' Field 27 is shifted by a fixed offset, except the value 999, which maps to its own
            ' code. For example, "5" is written as 137 and "999" as 328.
            If Val(Rslt.Fields(27).Value) <> 999 Then
                doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
            Else
                doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
            End If
            Call Delay(3)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Fields 34 and 35 are written as their plain numeric value, then pushed to the two
        ' language lists in the same hidden-then-onmouseover order.
        If Trim(Rslt.Fields(34).Value) <> "" Then
            doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LanguageSelection1_ParameterHidden").item(0).value = Val(Rslt.Fields(34).Value)
            Call Delay(3)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LanguageSelection1$ParameterList").item(0).onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If
        If Trim(Rslt.Fields(35).Value) <> "" Then
            doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_LanguageSelection2_ParameterHidden").item(0).value = Val(Rslt.Fields(35).Value)
            Call Delay(3)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$LanguageSelection2$ParameterList").item(0).onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Positions 17, 18 and 19 of the field 2 string are single-digit flags, and only "1" gives
        ' "True". Any other character gives "False", and so does a string too short to reach that
        ' position, because Mid then returns an empty string and Val gives 0.
        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiEpistoliList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 17, 1)) = 1, "True", "False")
        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TopothetisiOaedList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 18, 1)) = 1, "True", "False")
        doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AnergosList").item(0).value = IIf(Val(Mid(Rslt.Fields(2).Value, 19, 1)) = 1, "True", "False")
        ' Field 36 holds either a two-character code, used directly as a number, or a longer code
        ' that is looked up in the table below.
        If Trim(Rslt.Fields(36).Value) <> "" Then
            If Len(Trim(Rslt.Fields(36).Value)) <> 2 Then
                ' A longer code that is not listed here leaves the hidden input unchanged, but
                ' Delay and the onmouseover call still run afterwards.
                Select Case Trim(Rslt.Fields(36).Value)
                    Case "363201-19"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 54
                    Case "363222-113"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 53
                    Case "363222-114"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 55
                    Case "363222-115"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 56
                    Case "363222-116"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 57
                    Case "363222-121"
                        doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = 58
                End Select
            Else
                ' A two-character value such as "07" is written as 7 by Val.
                doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ProgramaOaedSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(36).Value)
            End If
            Call Delay(3)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProgramaOaedSelection$ParameterList").item(0).onmouseover()
            System.Windows.Forms.Application.DoEvents()
        End If
        ' A non-zero digit at position 20 sets the replacement list to "True" and then fills the
        ' two replacement boxes from the Ergaz table.
        If Val(Mid(Rslt.Fields(2).Value, 20, 1)) <> 0 Then
            doc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_ReplaceProgramaList").item(0).value = "True"
            ' The codes from fields 0 and 42 are trimmed, and any apostrophe is doubled before
            ' being placed inside the quoted SQL literals, so ab'c becomes ab''c. A static cursor
            ' is used so that RecordCount below reports the actual number of rows.
            Erslt.Open("Select Eafm,Eamk From Ergaz Where Ccode='" & Replace(Trim(Rslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rslt.Fields(42).Value), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            ' When no row matches, both boxes keep their current contents, but the recordset is
            ' still closed below.
            If Erslt.RecordCount > 0 Then
                ' Only the first nine characters of Eafm are used, trimmed; Eamk is only trimmed.
                doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AfmReplaceProgramaEdit").item(0).value = Trim(Microsoft.VisualBasic.Left(Erslt.Fields(0).Value, 9))
                doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$AmkaReplaceProgramaBox").item(0).value = Trim(Erslt.Fields(1).Value)
            End If
            ' Closing Erslt here lets the next tick open it again, because ADO raises an error
            ' when Open is called on a recordset that is already open.
            Erslt.Close()
        End If
        ' The first character of field 2 is read by its character code minus one, so it is a raw
        ' code rather than a digit. A character with code 1 gives 0 and skips this whole block.
        If Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1 <> 0 Then
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
            Call Delay(3)
            ' Each code maps to a list position, not to an option value, so this table depends on
            ' the order of the options in the page's list. For example, a character with code 4
            ' gives 3 and selects index 9. Codes above 12 leave the selection as it was, but
            ' onchange is still raised.
            Select Case Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1
                Case 1 'Απολυμένοι με απόλυση όχι λιγότερο από 30 μέρες πριν από την υποβολή της δήλωσης, τελευταίου εργοδότη
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 2
                Case 2 'Απολυμένοι με απόλυση όχι λιγότερο από 30 μέρες πριν από την υποβολή της δήλωσης, όχι τελευταίου εργοδότη
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 6
                Case 3 'Απολυμένοι με απόλυση λιγότερο από 30 μέρες πριν από την υποβολή της δήλωσης
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 9
                Case 4
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 11
                Case 5
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 12
                Case 6
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 3
                Case 7
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 7
                Case 8
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 8
                Case 9
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 10
                Case 10
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 1
                Case 11
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 4
                Case 12
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 5
            End Select
            ' Setting selectedIndex from script does not raise onchange by itself, so the event is
            ' fired explicitly to let the page react to the new choice.
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If
        ' The digit at position 7 is used directly as the list index, so "3" selects index 3, the
        ' fourth option counted from zero. A 0 leaves the list untouched.
        If Val(Mid(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 7, 1))
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Positions 8 and 9 form a two-digit index, so "04" selects index 4. The list is focused
        ' and Delay is called before the index is set.
        If Val(Mid(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
            Call Delay(3)
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 8, 2))
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Positions 13 and 14 form another two-digit index, written straight to the list and
        ' followed by onchange.
        If Val(Mid(Rslt.Fields(2).Value, 13, 2)) <> 0 Then
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 13, 2))
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).fireevent("onchange")
            System.Windows.Forms.Application.DoEvents()
        End If
        ' Positions 11 and 12 are translated into option values rather than indexes, so "03"
        ' writes "15". A number outside 1 to 10 sets nothing, but the focus and DoEvents calls
        ' still run.
        If Val(Mid(Rslt.Fields(2).Value, 11, 2)) <> 0 Then
            Select Case Val(Mid(Rslt.Fields(2).Value, 11, 2))
                Case 1
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "18"
                Case 2
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "14"
                Case 3
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "15"
                Case 4
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "10"
                Case 5
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "16"
                Case 6
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "12"
                Case 7
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "11"
                Case 8
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "19"
                Case 9
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "17"
                Case 10
                    doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "13"
            End Select
            ' No onchange is fired for this list; only focus and DoEvents follow the value change.
            doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").focus()
            System.Windows.Forms.Application.DoEvents()
        End If
        Dim btnCheck As mshtml.HTMLInputElement
        ' The check button is clicked on every pass, whether or not any of the optional blocks
        ' above ran.
        btnCheck = doc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyButton").item(0)
        btnCheck.click()
        System.Windows.Forms.Application.DoEvents()
        ' Error trapping is cleared before the normal exit, so the handler label below is reached
        ' only by a jump from an error.
        On Error GoTo 0
        Exit Sub
Err_Tmr_Tick:
        Resume Next
    End Sub
End Class
