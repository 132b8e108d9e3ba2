Option Strict Off
Option Explicit On

''' <summary>
''' Shows the text of Help\EnxXrh in the Manual viewer. ProgramMenu(508) opens this as an MDI child of Main.
''' </summary>
Public Class EnxXrh
    Inherits Manual

    Public Sub New()
        MyBase.New()
        Me.Name = "EnxXrh"
        Me.Text = "Εγχειρίδιο Χρήσης"
    End Sub

    Protected Overrides ReadOnly Property HelpFile As String
        Get
            Return "EnxXrh"
        End Get
    End Property
End Class
