' Builds the author form: the constructor runs the designer's InitializeComponent, and Dispose
' frees designer components before base disposal. Fields hold a balloon tooltip and two text
' alignment defaults.
Imports System
Imports System.ComponentModel
Imports System.Resources
Imports System.Windows.Forms
Imports SHDocVw
Imports TD.SandBar
Imports System.Security.Cryptography

Imports ptxp1102

Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

    Dim tp As New ptToolTipBalloon

    ''' <summary>
    ''' Alignment defaults kept as plain strings, starting at center and left.
    ''' </summary>
    Dim vZAusRicht As String = "center"
    Dim vZPageAusricht As String = "left"

    'Wird vom Windows Form Designer benötigt.

    Sub New()
        MyBase.New()

        'Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components may be Nothing, so it is checked before disposing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents XpPanelVz As ptxp1102.XPSoftBarrier
End Class
