Imports System.Runtime.InteropServices

''' <summary>
''' The user32 calls that ptToolTipBalloon makes on the ToolTip's native window.
''' </summary>
Public Class Win32
    Public Declare Auto Function GetWindowLong Lib "user32" (ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
    Public Declare Auto Function SetWindowLong Lib "user32" (ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    ''' <summary>
    ''' Auto picks the ANSI or Unicode export at run time and marshals the String lParam to that
    ''' character set.
    ''' </summary>
    Public Declare Auto Function SendMessage Lib "user32" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As String) As Integer
    ''' <summary>
    ''' The same SendMessage export under a second name, taking an Integer instead of the String
    ''' lParam, so the colour travels in wParam.
    ''' </summary>
    Public Declare Auto Function SetToolColors Lib "user32" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal color As Integer, ByVal lParam As Integer) As Integer
End Class
