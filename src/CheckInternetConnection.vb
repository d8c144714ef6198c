Imports System.Net.NetworkInformation

''' <summary>
''' Tells whether a network connection is up before a web address is opened.
''' </summary>
Public Class CheckInternetConnection
    Public ReadOnly Property IsConnected() As Boolean
        Get
            Return NetworkInterface.GetIsNetworkAvailable()
        End Get
    End Property
End Class
