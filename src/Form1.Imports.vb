Option Strict Off
Option Explicit On
Imports System.Drawing.Font
Imports System.Drawing.SystemIcons
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
End Class
