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

    ''' <summary>Runs use on a panel connected to a fresh radio stand-in whose log starts empty.</summary>
    Public Sub WithPanel(use As Action(Of RFP991.Form1, RadioStub.Radio))
        Using radio As New RadioStub.Radio()
            Dim f As RFP991.Form1 = Connected(radio)
            Try
                Pump(Function() False, 0.2)
                SyncLock radio.Log
                    radio.Log.Clear()
                End SyncLock
                use(f, radio)
            Finally
                Finish(f)
            End Try
        End Using
    End Sub

    ''' <summary>Pumps until the radio has received every one of the commands (without ";"); fails with those it has not.</summary>
    Public Sub Receives(radio As RadioStub.Radio, ParamArray commands As String())
        Dim missing As New List(Of String)
        Pump(Function()
                 SyncLock radio.Log
                     missing = New List(Of String)(Array.FindAll(commands, Function(c) Not radio.Log.Contains(c)))
                 End SyncLock
                 Return missing.Count = 0
             End Function)
        Assert.Empty(missing)
    End Sub

    ''' <summary>Raises a mouse or key event on a control, as the user's click or key does.</summary>
    Public Sub Raise(c As Control, handler As String, e As EventArgs)
        GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>Disconnects, lets the replies still on their way arrive, and closes the form.</summary>
    Public Sub Finish(f As RFP991.Form1)
        If f.btnConn.Text = "DISC" Then f.btnConn.PerformClick()
        Pump(Function() False, 0.3)
        f.Close()
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Types a name into a row of the frequency book through Book(K) > Edit(E), whose grid shows the
    ''' book's rows and no new-row line, and closes the editor with OK; returns the frequency the
    ''' editor showed in that row.
    ''' </summary>
    Public Function NameBookRow(f As RFP991.Form1, row As Integer, name As String) As Object
        Dim shown As Object = Nothing
        Dim t As Timer = Answer(answerForm:=
            Sub(d)
                Dim grid As DataGridView = CType(d, RFP991.Form2).DataGridView1
                Assert.Equal(f.dt.Rows.Count, grid.Rows.Count)
                shown = grid.Rows(row).Cells(2).Value
                grid.CurrentCell = grid.Rows(row).Cells(1)
                grid.BeginEdit(True)
                grid.EditingControl.Text = name
                CType(d.AcceptButton, Button).PerformClick()
            End Sub)
        f.EditEToolStripMenuItem1.PerformClick()
        t.Stop()
        Return shown
    End Function

    ' Answers the file dialog with path, then any message box that follows; returns the last box's text.
    Public Function ThroughDialog(dialog As FileDialog, item As ToolStripMenuItem, path As String) As String
        dialog.FileName = path
        Dim seen As New List(Of String)
        Dim t As Timer = Ui.Answer(seen)
        item.PerformClick()
        t.Stop()
        Return seen(seen.Count - 1)
    End Function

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
