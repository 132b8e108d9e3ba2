' Fills a web form shown in the first browser control from the current record of the Rslt
' recordset, then presses the form's check button. The timer tick does the filling once each time
' the timer is enabled. Each section reads Fields(27) or a fixed slice of the code string in
' Fields(2), turns it into a list index or option value, and usually raises the element's change
' event so the page can react. FixOrder brings one of the two browser controls to the front
' according to Zord and ties the print button to the first one. SendData points the first browser
' at the service site and closes the form if that fails.
Imports ADODB
Imports AxSHDocVw
Imports MSHTML
Partial Public Class InterKatag
    Inherits System.Windows.Forms.Form

    Private Sub Tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tmr.Tick
        ' Any failing statement jumps to Ler, whose Resume Next carries on with the following
        ' statement. A missing element or a bad field value therefore only skips that one step and
        ' does not abort the whole fill.
        On Error GoTo Ler
        ' Disabling the timer first makes each enabling fill the form once. Without it, a later
        ' tick could run again while the DoEvents calls below are processing messages.
        Tmr.Enabled = False
        Dim HTMLDoc As HTMLDocument = WebBr(0).Document
        'Χώρα
        If Trim(Rslt.Fields(27).Value) <> "" Then
            ' Values other than 999 are offset by 132, so 5 becomes 137. A non-numeric value goes
            ' through Val as 0 and gives 132. The value 999 maps to the fixed 328 instead.
            If Val(Rslt.Fields(27).Value) <> 999 Then
                HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = Val(Rslt.Fields(27).Value) + 132
            Else
                HTMLDoc.getElementsByName("ctl00_ctl00_ContentHolder_ContentHolder_AnaggeliesControl_AnaggeliesView_NationalitiesSelection_ParameterHidden").item(0).value = 328
            End If
            Delay(3)
            ' The list's own onmouseover handler is run directly, after the hidden parameter
            ' already holds the new value.
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$NationalitiesSelection$ParameterList").item(0).onmouseover()
            Application.DoEvents()
        End If
        'Ταυτότητα
        If Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1 <> 0 Then
            ' The section re-reads the document so it works on the browser's current page, not the
            ' one fetched at the start of the tick.
            HTMLDoc = WebBr(0).Document
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).focus()
            Delay(2)
            ' Codes 1 to 12 map to list positions through a fixed table; for example, code 3
            ' selects index 9 and code 10 selects index 1. Any other code leaves the selection as
            ' it was, but onchange still fires.
            Select Case Asc(Mid(Rslt.Fields(2).Value, 1, 1)) - 1
                Case 1
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 2
                Case 2
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 6
                Case 3
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 9
                Case 4
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 11
                Case 5
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 12
                Case 6
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 3
                Case 7
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 7
                Case 8
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 8
                Case 9
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 10
                Case 10
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 1
                Case 11
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 4
                Case 12
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).selectedIndex = 5
            End Select
            ' The change event is raised by hand because setting selectedIndex from script does
            ' not fire onchange by itself.
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$TaytotitaSelection$ParameterList").item(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Υπεύθυνη υπηρεσία
        If Val(Mid(Rslt.Fields(2).Value, 7, 1)) <> 0 Then
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 7, 1))
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$InsuranceAgencySelection$ParameterList").item(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Επίπεδο μόρφωσης
        If Val(Mid(Rslt.Fields(2).Value, 8, 2)) <> 0 Then
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).focus()
            Delay(3)
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 8, 2))
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EpipedoMorfosisSelection$ParameterList").item(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Εκπαιδευτική Υπηρεσία Μετεκπαίδευση
        If Val(Mid(Rslt.Fields(2).Value, 13, 2)) <> 0 Then
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).selectedIndex = Val(Mid(Rslt.Fields(2).Value, 13, 2))
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$EducationAgencySelection$ParameterList").item(0).fireevent("onchange")
            Application.DoEvents()
        End If
        ' Κατηγορία Προσόντος
        If Val(Mid(Rslt.Fields(2).Value, 11, 2)) <> 0 Then
            ' Codes 1 to 10 set a string option value from a fixed table; for example, code 4 sets
            ' "10". This list gets focus only, and no onchange is raised.
            Select Case Val(Mid(Rslt.Fields(2).Value, 11, 2))
                Case 1
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "18"
                Case 2
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "14"
                Case 3
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "15"
                Case 4
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "10"
                Case 5
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "16"
                Case 6
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "12"
                Case 7
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "11"
                Case 8
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "19"
                Case 9
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "17"
                Case 10
                    HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).value = "13"
            End Select
            HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$SubjectAreaList").item(0).focus()
            Application.DoEvents()
        End If
        ' Έλεγχος ΑΤΔ
        Dim ThisComb As HTMLInputElement = HTMLDoc.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$CheckAfmProswpoyButton").item(0)
        ThisComb.click()
        Application.DoEvents()
        ' On a normal finish, default error handling is restored before leaving, so the Ler label
        ' is reached only through an error.
        On Error GoTo 0
        Exit Sub
Ler:
        Resume Next
    End Sub
    ' Κανονίζει την σωστή σειρά που βλέπουμε τα webrowser (συμβάντα που δεν μπορεί να αντιμετωπίσει ως πρέπει ο wb ginetai sendtoback)
    Private Sub FixOrder()
        ' Zord values other than 0 and 1 leave both the order and the print button as they are.
        Select Case Zord
            Case 0
                WebBr(0).BringToFront()
                WebBr(1).SendToBack()
                ' Printing is allowed only while the first browser is in front.
                PrtBut.Enabled = True
            Case 1
                WebBr(0).SendToBack()
                WebBr(1).BringToFront()
                PrtBut.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Opens the service site in the first browser. Any failure here shows the error description in
    ''' a message box and closes the form.
    ''' </summary>
    Private Sub SendData()
        On Error GoTo Ler
        WebBr(0).Navigate("https://eservices.yeka.gr")
        ' Silent is set after Navigate has been called. It stops the browser control from showing
        ' its own dialog boxes.
        WebBr(0).Silent = True
        ' On success this jump passes over the handler, so the message box and Close run only
        ' after an error.
        GoTo LM
Ler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Me.Close()
LM:
        On Error GoTo 0
    End Sub
End Class
