Imports System.Collections.Generic
Imports System.IO
Imports RFP991

Public Class HelpTests

    <Fact>
    Public Sub HelpItemsHandTheirDocumentToTheOpenerAndNameOneThatIsMissing()
        ' An opener first on PATH notes the path it is handed, as the system's opener would open it.
        Dim bin As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        ' The script appends one line per call to this file, so the line count tells how many
        ' documents were opened.
        Dim opened As String = Path.Combine(bin, "opened")
        Directory.CreateDirectory(bin)
        ' The script records its arguments in the file instead of opening anything.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$@"" >> '" & opened & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        ' Putting bin first on PATH makes this script the xdg-open that is found.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' The manual is looked up next to the program's assembly, which is where the test moves it
        ' aside.
        Dim manual As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "Manual.pdf")
        Dim seen As New List(Of String)
        Using f As Form1 = Ui.Open()
            Dim t As Timer = Ui.Answer(seen)
            Dim items As ToolStripMenuItem() = {f.ReadMetxtRToolStripMenuItem, f.HistorytxtHToolStripMenuItem, f.ManualpdfMToolStripMenuItem}
            Dim names As String() = {"ReadMe.txt", "History.txt", "Manual.pdf"}
            For i As Integer = 0 To 2
                ' count is copied on each pass so the lambda waits for exactly the i+1-th line.
                Dim count As Integer = i + 1
                items(i).PerformClick()
                Assert.True(Ui.Pump(Function() File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = count))
                Dim handed As String = File.ReadAllLines(opened)(i)
                Assert.Equal(names(i), Path.GetFileName(handed))
                Assert.True(File.Exists(handed), handed)
            Next
            ' With the manual moved away, the next click finds it missing. Finally puts the file
            ' back even if the click throws.
            File.Move(manual, manual & ".away")
            Try
                f.ManualpdfMToolStripMenuItem.PerformClick()
            Finally
                File.Move(manual & ".away", manual)
            End Try
            t.Stop()
            Assert.Single(seen)
            ' The one message must name the missing manual.
            Assert.StartsWith("Manual.pdfが存在しません", seen(0))
            ' Still three lines, so the missing manual was never handed to the opener.
            Assert.Equal(3, File.ReadAllLines(opened).Length)
        End Using
    End Sub
End Class
