Imports System.Collections.Generic
Imports System.Reflection

''' <summary>
''' Drives the program's windows as a user does: shows Form1, pumps messages until a result
''' shows, and answers the modal boxes the code opens from a Windows Forms timer.
''' </summary>
Public Module Ui

    Public Function Pump(done As Func(Of Boolean), Optional seconds As Double = 5) As Boolean
        Dim until As Date = Now.AddSeconds(seconds)
        Do
            Application.DoEvents()
            If done() Then Return True
            Threading.Thread.Sleep(10)
        Loop While Now < until
        Return done()
    End Function

    Public Function Open() As RFP991.Form1
        Dim f As New RFP991.Form1()
        f.Show()
        Pump(Function() f.IsHandleCreated AndAlso f.Visible)
        Return f
    End Function

    ''' <summary>Shows Form1 and connects it by IP to the radio stand-in, once the whole status has come back.</summary>
    Public Function Connected(radio As RadioStub.Radio) As RFP991.Form1
        Dim f As RFP991.Form1 = Open()
        f.rbIP.Checked = True
        f.txbIP.Text = "127.0.0.1"
        f.txbPort.Text = radio.ListenTcp(0).ToString()
        f.btnConn.PerformClick()
        Pump(Function() f.txbRx.Text.Contains("  BC0"))
        Return f
    End Function

    ''' <summary>Disconnects, lets the replies still on their way arrive, and closes the form.</summary>
    Public Sub Finish(f As RFP991.Form1)
        If f.btnConn.Text = "DISC" Then f.btnConn.PerformClick()
        Pump(Function() False, 0.3)
        f.Close()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Hands each modal box that opens to answer, once, until the returned timer is stopped. The
    ''' default answer notes a message box's text in seen and accepts it.
    ''' </summary>
    Public Function Answer(Optional seen As List(Of String) = Nothing, Optional answerForm As Action(Of Form) = Nothing) As Timer
        Dim done As New HashSet(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each d As Form In Application.OpenForms
                    If d.Modal AndAlso done.Add(d) Then
                        If seen IsNot Nothing Then seen.Add(Message(d))
                        If answerForm IsNot Nothing Then
                            answerForm(d)
                        Else
                            CType(d.AcceptButton, Button).PerformClick()
                        End If
                        Exit For
                    End If
                Next
            End Sub
        t.Start()
        Return t
    End Function

    ' Mono's message box paints its text itself and keeps it in a private field.
    Public Function Message(d As Form) As String
        Dim text As FieldInfo = d.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(text Is Nothing, d.Text, CStr(text.GetValue(d)))
    End Function
End Module
