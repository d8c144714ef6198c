' Stands in for SHDocVw (Microsoft Internet Controls), the COM interop that drives Internet Explorer.
' Navigate hands the address to the desktop's browser and prints it on standard output.
Namespace SHDocVw

    Public Interface IWebBrowser2
        Property Visible As Boolean
    End Interface

    Public Class InternetExplorer
        Implements IWebBrowser2

        Public Property Visible As Boolean Implements IWebBrowser2.Visible

        Public Sub Navigate(URL As String, Optional ByRef Flags As Object = Nothing, Optional ByRef TargetFrameName As Object = Nothing, Optional ByRef PostData As Object = Nothing, Optional ByRef Headers As Object = Nothing)
            Console.WriteLine(URL)
            Try
                Process.Start(URL)
            Catch
            End Try
        End Sub
    End Class

End Namespace
