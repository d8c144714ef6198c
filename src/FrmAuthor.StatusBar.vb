' Declares the author form's status bar and its three panels as fields shared across the partial
' class.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Partial Public Class FrmAuthor
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' WithEvents lets Handles clauses anywhere in the class bind to these controls' events.
    ''' </summary>
    Public WithEvents StBar As StatusBar
    Public WithEvents StBarP1 As StatusBarPanel
    Public WithEvents StBarP2 As StatusBarPanel
    Public WithEvents StBarP3 As StatusBarPanel
End Class
