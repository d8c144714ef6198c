' Adds a public label field to the FrmAuthor form class through a partial class declaration.
Option Strict Off
Option Explicit On
Imports System
Imports Microsoft.Win32
Imports System.Environment
Imports TD.SandBar
Imports ptxp1102
Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form
#Region "AUTHOR - Variablen"
        ''' <summary>
        ''' WithEvents lets methods of this class handle the label's events with Handles clauses.
        ''' </summary>
        Public WithEvents Lbl_CrWeb_Status As System.Windows.Forms.Label
#End Region
End Class
