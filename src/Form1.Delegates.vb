Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Wraps AddLine for Me.Invoke; serial reads pass an empty string.
    ''' </summary>
    Public Delegate Sub dataReceivedDelegate(ByVal str As String)
End Class
