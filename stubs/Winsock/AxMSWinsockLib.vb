' Stand-in for the Winsock control (AxMSWinsockLib): a plain control that gives this machine's name
' and address, read from the local network settings. It opens no connection.

Namespace AxMSWinsockLib

    Public Class AxWinsock
        Inherits System.Windows.Forms.Control
        Implements System.ComponentModel.ISupportInitialize

        Public Property OcxState As System.Windows.Forms.AxHost.State

        Public ReadOnly Property LocalHostName As String
            Get
                Return System.Net.Dns.GetHostName()
            End Get
        End Property

        ' The first IPv4 address of an interface that is up, other than loopback; loopback if none.
        Public ReadOnly Property LocalIP As String
            Get
                For Each Nic As System.Net.NetworkInformation.NetworkInterface In System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                    If Nic.OperationalStatus <> System.Net.NetworkInformation.OperationalStatus.Up Then Continue For
                    For Each A As System.Net.NetworkInformation.UnicastIPAddressInformation In Nic.GetIPProperties().UnicastAddresses
                        If A.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork AndAlso Not System.Net.IPAddress.IsLoopback(A.Address) Then Return A.Address.ToString()
                    Next
                Next
                Return System.Net.IPAddress.Loopback.ToString()
            End Get
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
