Imports Tools
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports System.Text.Encoding
Imports System.Net.Mail

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Components"
    ''' <summary>
    ''' WithEvents lets Handles clauses attach to whichever label this field holds.
    ''' </summary>
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
#End Region

End Class
