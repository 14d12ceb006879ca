Option Strict Off
Option Explicit On
Imports C1.Win.C1Chart

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets Form1 methods handle these panels' events through Handles clauses; each
    ''' field is Nothing until assigned.
    ''' </summary>
    Private WithEvents StatusBarPanel1 As StatusBarPanel
    Private WithEvents StatusBarPanel2 As StatusBarPanel
    Private WithEvents StatusBarPanel3 As StatusBarPanel
#End Region

End Class
