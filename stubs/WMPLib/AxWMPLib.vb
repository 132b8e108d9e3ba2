' Stand-in for the Windows Media Player control (AxWMPLib): a plain control that keeps and shows
' the address of the media it is given. It plays nothing and reaches no network or address.

Namespace AxWMPLib

    Public Class AxWindowsMediaPlayer
        Inherits System.Windows.Forms.Label
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public Property URL As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
