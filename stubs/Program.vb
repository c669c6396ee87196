' Runs the radio stand-in (Radio.vb) for the start command:
'   RadioStub.exe <TCP port> [<rig end of the pty pair>]
' and prints each command the panel sends.
Module Program
    Sub Main(args As String())
        Dim radio As New Radio With {.Output = Console.Out}
        Console.WriteLine("radio stand-in on 127.0.0.1:" & radio.ListenTcp(Integer.Parse(args(0))))
        If args.Length > 1 Then
            radio.ServeSerial(args(1))
            Console.WriteLine("radio stand-in on " & args(1))
        End If
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
