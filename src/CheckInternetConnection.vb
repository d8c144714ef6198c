Imports System.Net.NetworkInformation

''' <summary>
''' Tells whether a network connection is up before a web address is opened: an interface other
''' than loopback or a tunnel must be up (under Mono GetIsNetworkAvailable counts loopback too).
''' </summary>
Public Class CheckInternetConnection
    Public ReadOnly Property IsConnected() As Boolean
        Get
            For Each n As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                If n.OperationalStatus = OperationalStatus.Up AndAlso n.NetworkInterfaceType <> NetworkInterfaceType.Loopback AndAlso n.NetworkInterfaceType <> NetworkInterfaceType.Tunnel Then Return True
            Next
            Return False
        End Get
    End Property
End Class
