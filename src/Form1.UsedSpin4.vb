' Declares one designer-created column header field on the partial main form.
Option Strict Off
Option Explicit On
Imports SlingoMsg  '- message stuff
Imports System.Net.Sockets
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this header's events.
    ''' </summary>
    Public WithEvents UsedSpin4 As System.Windows.Forms.ColumnHeader
#End Region


End Class
