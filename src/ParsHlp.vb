Option Strict Off
Option Explicit On

''' <summary>
''' Shows the text of Help\RepParsDt in the Manual viewer. RepParsDt opens this on F1 and on its help picture, as an MDI child of Main.
''' </summary>
Public Class ParsHlp
    Inherits Manual

    Public Sub New()
        MyBase.New()
        Me.Name = "ParsHlp"
        Me.Text = "Βοήθεια Τύπων Υπολογισμού"
    End Sub

    Protected Overrides ReadOnly Property HelpFile As String
        Get
            Return "RepParsDt"
        End Get
    End Property
End Class
