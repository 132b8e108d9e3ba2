' Prepares the print dialog's document, showing the dialog only until a printer is accepted, with
' PrtSelected remembering that choice.
Imports System.Drawing.Printing

Partial Public Class Entypa
    Inherits Form

    '-------- ΜΕΤΑΒΛΗΤΕΣ ΓΙΑ ΑΝΤΙΓΡΑΦΑ-ΕΚΤΥΠΩΣΗ ΚΑΙ ΚΑΤΑΣΤΡΟΦΗ ---------

    Private Sub FixPrinter()
        ' Without a chosen printer, each call starts from a fresh document.
        If PrtSelected = False OrElse ComDlgPrint.Document Is Nothing Then
            ComDlgPrint.Document = New PrintDocument
        End If
        ' Prints without the status progress window.
        ComDlgPrint.Document.PrintController = New StandardPrintController
        If PrtSelected = False Then
            If ComDlgPrint.Document.PrinterSettings.IsValid Then
                ComDlgPrint.AllowSelection = False
                ComDlgPrint.AllowSomePages = False
                ' Copies default to Lant; the dialog may change them.
                ComDlgPrint.Document.PrinterSettings.Copies = Lant
                PrtSelected = True
                If ComDlgPrint.ShowDialog = DialogResult.OK Then
                    ComDlgPrint.Document.DocumentName = "ΕΚΤΥΠΩΣΗ"
                Else
                    ' Cleared so the next call asks again.
                    PrtSelected = False
                    MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
                    Return
                End If
            End If
        End If
        PrtSelected = True
    End Sub

End Class
