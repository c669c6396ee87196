Imports System.Collections.Generic
Imports System.IO
Imports RFP991

Public Class StartTests

    ''' <summary>
    ''' The path is next to the program's assembly, so the tests rewrite the same ini file that
    ''' Form1 reads when it starts.
    ''' </summary>
    Private ReadOnly IniPath As String = Path.Combine(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "RFP991.ini")

    ''' <summary>
    ''' Swaps the ini contents for the length of run and restores them in Finally, even when an
    ''' assertion throws. Passing Nothing leaves the file alone so that run can delete it. The ini
    ''' must already exist, because ReadAllText is called before anything else.
    ''' </summary>
    Private Sub WithIni(lines As String, run As Action)
        Dim shipped As String = File.ReadAllText(IniPath)
        Try
            If lines IsNot Nothing Then File.WriteAllText(IniPath, lines)
            run()
        Finally
            File.WriteAllText(IniPath, shipped)
        End Try
    End Sub

    <Fact>
    Public Sub StartTakesItsSettingsFromTheIniFile()
        ' Each setting is a "[KEY]:value" line. The asserts below check that each value reaches
        ' its control, and that the 5kHz step becomes a VFO A increment of 5000.
        WithIni("#saved" & vbNewLine & "[CALL]:JA1ZZZ" & vbNewLine & "[IP]:127.0.0.1" & vbNewLine & "[Port]:50001" & vbNewLine &
                "[COM]:/dev/pts/9" & vbNewLine & "[BPS]:9600" & vbNewLine & "[Step]:5kHz" & vbNewLine &
                "[Width]:650" & vbNewLine & "[Height]:470" & vbNewLine,
            Sub()
                Using f As Form1 = Ui.Open()
                    Assert.Equal("JA1ZZZ Remote Front Panel 991", f.Text)
                    Assert.Equal("127.0.0.1", f.txbIP.Text)
                    Assert.Equal("50001", f.txbPort.Text)
                    Assert.Equal("/dev/pts/9", f.txbCOM.Text)
                    Assert.Equal("9600", f.cbBR.Text)
                    Assert.Equal("5kHz", f.cbStep.Text)
                    Assert.Equal(5000D, f.nudVFOA.Increment)
                    Assert.Equal(New Size(650, 470), f.Size)
                    Assert.False(f.Panel1.Enabled)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub WidthThatDoesNotParseKeepsTheDesignersSize()
        WithIni("[Width]:wide" & vbNewLine & "[Height]:470" & vbNewLine,
            Sub()
                Using f As New Form1()
                    ' The size is captured before Show, so the comparison is against the
                    ' designer's size rather than anything applied when the window loads.
                    Dim designed As Size = f.Size
                    f.Show()
                    Ui.Pump(Function() f.Visible)
                    Assert.Equal(designed, f.Size)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveIniFileFromAStartWithNoIniWritesTheBoxesAndTheSizeThatANewWindowReadsBack()
        ' Nothing stops WithIni from writing, and the delete makes the form start with no ini. The
        ' Finally block still writes the saved contents back afterwards.
        WithIni(Nothing,
            Sub()
                File.Delete(IniPath)
                Using f As Form1 = Ui.Open()
                    f.txbIP.Text = "127.0.0.1"
                    f.txbPort.Text = "50002"
                    f.txbCOM.Text = "/tmp/rfp991/com"
                    f.cbBR.Text = "9600"
                    f.cbStep.Text = "1kHz"
                    f.Size = New Size(660, 480)
                    Dim seen As New List(Of String)
                    ' The timer has to be running before the click because the message box is
                    ' modal and blocks PerformClick until the timer accepts it.
                    Dim t As Timer = Ui.Answer(seen)
                    f.IniFileIToolStripMenuItem.PerformClick()
                    t.Stop()
                    Assert.Equal({"正常に、Initファイルに構成情報を書き出しました"}, seen)
                End Using
                ' The file is checked after f is disposed. A fresh window g then has to read the
                ' same values and size back from it.
                Assert.Contains("[Port]:50002", File.ReadAllLines(IniPath))
                Using g As Form1 = Ui.Open()
                    Assert.Equal({"127.0.0.1", "50002", "/tmp/rfp991/com", "9600", "1kHz"},
                                 {g.txbIP.Text, g.txbPort.Text, g.txbCOM.Text, g.cbBR.Text, g.cbStep.Text})
                    Assert.Equal(New Size(660, 480), g.Size)
                End Using
            End Sub)
    End Sub

    <Fact>
    Public Sub ChoosingAResizeSizeSetsTheSizeItNamesAndExitClosesTheWindow()
        ' There is no Using block here because Exit closes the window itself. Pump waits up to
        ' five seconds for IsDisposed.
        Dim f As Form1 = Ui.Open()
        Dim sizes As New Dictionary(Of String, Size) From {
            {"Compact", New Size(386, 350)}, {"Medium", New Size(710, 350)}, {"Large", New Size(710, 524)}}
        For Each size As KeyValuePair(Of String, Size) In sizes
            ' Choosing the item by its name's index raises the selection change straight away, so
            ' the size can be checked on the next line.
            f.cbResize.SelectedIndex = f.cbResize.Items.IndexOf(size.Key)
            Assert.Equal(size.Value, f.Size)
        Next
        f.ExitXToolStripMenuItem1.PerformClick()
        Assert.True(Ui.Pump(Function() f.IsDisposed))
    End Sub

    <Fact>
    Public Sub BookEditShowsTheAppendedRowAndItsEditReachesTheBookList()
        Using f As Form1 = Ui.Open()
            ' The appended row is expected at index 0, which the test treats as the book's first
            ' row. The editor shows its frequency as the string "7074000".
            f.nudVFOA.Value = 7074000
            f.AppendAToolStripMenuItem.PerformClick()
            Assert.Equal("7074000", Ui.NameBookRow(f, 0, "JA1 net"))
            Assert.Equal("JA1 net", f.cbBookSelect.Items(0))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProgramAndOkClosesIt()
        Using f As Form1 = Ui.Open()
            Dim about As Form = Nothing
            ' Records which dialog opened and clicks its AcceptButton, so afterwards the test can
            ' check its type, its labels, and that it is no longer visible.
            Dim t As Timer = Ui.Answer(answerForm:=
                Sub(d)
                    about = d
                    CType(d.AcceptButton, Button).PerformClick()
                End Sub)
            f.AboutVToolStripMenuItem.PerformClick()
            t.Stop()
            Assert.IsType(Of FormAbout)(about)
            Assert.Contains("Remote Front Panel 991", CType(about, FormAbout).lblName.Text)
            Assert.StartsWith("Version 1.", CType(about, FormAbout).lblVersion.Text)
            Assert.False(about.Visible)
        End Using
    End Sub
End Class
