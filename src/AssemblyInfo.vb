Imports System.Reflection

''' <summary>
''' Facts of the program's assembly that the About window shows.
''' </summary>
Public Class AssemblyInfo
    Public ReadOnly Property Version() As String
        Get
            Return [Assembly].GetExecutingAssembly().GetName().Version.ToString()
        End Get
    End Property
End Class
