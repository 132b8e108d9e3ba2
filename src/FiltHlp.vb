Option Strict Off
Option Explicit On

''' <summary>
''' Shows the text of Help\RepFiltDt in the Manual viewer. RepFiltDt opens this on F1 and on its help picture, as an MDI child of Main.
''' </summary>
Public Class FiltHlp
    Inherits Manual

    Public Sub New()
        MyBase.New()
        Me.Name = "FiltHlp"
        Me.Text = "Βοήθεια Φίλτρων"
    End Sub

    Protected Overrides ReadOnly Property HelpFile As String
        Get
            Return "RepFiltDt"
        End Get
    End Property
End Class
