' Declares delegate types for form callbacks that take one string or two strings.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Delegate Sub SetTextCallback(ByVal [text] As String)
    Public Delegate Sub SetTextCallback2(ByVal [text1] As String, ByVal [text2] As String)

End Class
