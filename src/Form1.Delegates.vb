Option Explicit On

Imports System.IO.File

#Disable Warning BC42016 ' AxRFP991 の型の暗黙的な変換 'Object' から 'String'。

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both delegates take one String and return nothing. They are still distinct types, so one
    ''' cannot be passed where the other is declared, and merging them means changing every place
    ''' that names the removed one.
    ''' </summary>
    Public Delegate Sub dataReceivedDelegate(ByVal str As String)
    Public Delegate Sub SerialRecvDelegate(ByVal str As String)

#Enable Warning BC42016 ' AxRFP991 の型の暗黙的な変換 'Object' から 'String'。
End Class
