Imports System.Collections.Generic
Imports System.IO
Imports System.Text
Imports RFP991

''' <summary>The frequency book: append, edit, save, load and choose an entry.</summary>
Public Class BookTests

    ''' <summary>
    ''' Book files are read and written in Shift_JIS, so the Japanese name in the expected lines
    ''' compares equal to what the program writes.
    ''' </summary>
    Private Shared ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("Shift_JIS")

    ' Writes a book file with the header and the given rows to a new temporary file; returns its path.
    Private Shared Function BookFile(ParamArray rows As String()) As String
        ' A GUID file name in the temp folder keeps separate runs and tests from sharing a book
        ' file.
        Dim csv As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        ' The header holds the eight columns a saved book has. With no rows the file is header
        ' only, which the empty-book test needs.
        File.WriteAllLines(csv, {"Order,Name,Freq,Mode,SQL,Width,Narrow,PreAMP"}.Concat(rows), ShiftJis)
        Return csv
    End Function

    <Fact>
    Public Sub AppendedRowsAreSavedLoadedBackAndChosenToTuneTheRadio()
        ' Only a path is made here. The file itself is created by saving the book below.
        Dim csv As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".csv")
        Ui.WithPanel(
            Sub(f, radio)
                ' The first Append records the panel as it starts (7074000 Hz, USB, per the first
                ' expected line). The second Append records the FM settings made just below it.
                f.AppendAToolStripMenuItem.PerformClick()
                f.cbMode.Text = "FM"
                f.nudVFOA.Value = 145000000
                f.nudSQlevel.Value = 20
                f.nudWidth.Value = 12
                f.cbNarrow.Checked = True
                f.rbAMP2.Checked = True
                f.AppendAToolStripMenuItem.PerformClick()
                ' Only the second row gets a name. The first keeps an empty Name field.
                Ui.NameBookRow(f, 1, "呼出")
                ' Every saved field is quoted. A ticked Narrow is written as 1, and rbAMP2 as
                ' PreAMP 2.
                Assert.Equal("周波数帳の書込みを正常終了", Ui.ThroughDialog(f.SaveFileDialog1, f.FreqBookBToolStripMenuItem, csv))
                Assert.Equal({"Order,Name,Freq,Mode,SQL,Width,Narrow,PreAMP",
                              """01"","""",""7074000"",""USB"",""0"",""10"",""0"",""0""",
                              """02"",""呼出"",""145000000"",""FM"",""20"",""12"",""1"",""2"""},
                             File.ReadAllLines(csv, ShiftJis))

                ' The panel is moved off every saved value, so choosing the loaded entry has to
                ' change each one back.
                f.cbMode.Text = "USB"
                f.nudVFOA.Value = 7000000
                f.nudSQlevel.Value = 0
                f.nudWidth.Value = 10
                f.cbNarrow.Checked = False
                f.rbIPO.Checked = True
                ' Answer takes the same lock. Clearing the log here means only the commands caused
                ' by choosing the entry are checked.
                SyncLock radio.Log
                    radio.Log.Clear()
                End SyncLock
                Assert.Equal("周波数帳を正常に取り込みました", Ui.ThroughDialog(f.OpenFileDialog1, f.FreqBookFToolStripMenuItem, csv))
                ' The list shows a row's Name, or its Freq when the name is empty.
                Assert.Equal({"7074000", "呼出"}, f.cbBookSelect.Items.Cast(Of String)())
                f.cbBookSelect.SelectedIndex = 1
                Assert.Equal({"FM", "145000000", "20", "12", "True", "True"},
                    {f.cbMode.Text, f.nudVFOA.Value.ToString(), f.nudSQlevel.Value.ToString(), f.nudWidth.Value.ToString(),
                     f.cbNarrow.Checked.ToString(), f.rbAMP2.Checked.ToString()})
                ' Each expected command is a Radio key followed by a value in that key's width:
                ' SQ0 gets 020, SH0 gets 12, NA0 gets 1 and PA0 gets 2.
                Ui.Receives(radio, "MD04", "FA145000000", "SQ0020", "SH012", "NA01", "PA02")

                ' A second editor: two Deletes one after the other each take the row then shown.
                f.AppendAToolStripMenuItem.PerformClick()
                ' After the Append just above, the book has three rows (the two loaded ones plus
                ' 145000000). Two Deletes should leave 2 and then 1.
                Dim left As New List(Of Integer)
                ' The callback receives the open editor as d. It deletes the top row twice and
                ' then presses the editor's OK button.
                Dim t As Timer = Ui.Answer(answerForm:=
                    Sub(d)
                        Dim grid As DataGridView = CType(d, Form2).DataGridView1
                        For i As Integer = 1 To 2
                            ' The current cell and the selection are set before each Delete, so
                            ' the key acts on whichever row is shown first at that moment.
                            grid.CurrentCell = grid.Rows(0).Cells(0)
                            grid.Rows(0).Selected = True
                            Ui.Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Delete))
                            left.Add(grid.Rows.Count)
                        Next
                        ' Pressing OK closes the editor, and its FormClosing commits pending edits
                        ' before Form1 reads dt again.
                        CType(d.AcceptButton, Button).PerformClick()
                    End Sub)
                f.EditEToolStripMenuItem1.PerformClick()
                ' The timer is stopped once ShowDialog has returned.
                t.Stop()
                Assert.Equal({2, 1}, left)
                ' The remaining row is the unnamed appended one, so the list shows its frequency.
                Assert.Equal({"145000000"}, f.cbBookSelect.Items.Cast(Of String)())
            End Sub)
        File.Delete(csv)
    End Sub

    <Fact>
    Public Sub EntriesWhoseFrequencyOrModeIsWrongGiveTheirMessageAndLeaveVfoAAlone()
        ' Each row is broken in one way: empty Freq, 1000 Hz, the mode SSB, and a non-integer 7.1.
        ' The expected messages follow the same order.
        Dim csv As String = BookFile("""01"",""empty"","""",""USB"",""0"",""10"",""0"",""0""",
                                     """02"",""low"",""1000"",""USB"",""0"",""10"",""0"",""0""",
                                     """03"",""mode"",""7100000"",""SSB"",""0"",""10"",""0"",""0""",
                                     """04"",""point"",""7.1"",""USB"",""0"",""10"",""0"",""0""")
        Using f As Form1 = Ui.Open()
            Ui.ThroughDialog(f.OpenFileDialog1, f.FreqBookFToolStripMenuItem, csv)
            ' VFO-A is noted first, so the test can show that no bad entry tuned it.
            Dim vfoA As Decimal = f.nudVFOA.Value
            Dim seen As New List(Of String)
            Dim t As Timer = Ui.Answer(seen)
            ' Choosing each entry in turn should raise exactly one message.
            For i As Integer = 0 To 3
                f.cbBookSelect.SelectedIndex = i
            Next
            t.Stop()
            Assert.Equal({"周波数欄が空白です", "周波数の値が不適切です", "モードの記述が不正です", "周波数帳内のデータが整数として不正です"}, seen)
            Assert.Equal(vfoA, f.nudVFOA.Value)
        End Using
        File.Delete(csv)
    End Sub

    <Fact>
    Public Sub AppendToALoadedBookWithNoRowsAddsTheRowUnderItsColumnsAndACancelledLoadKeepsIt()
        ' A header-only file loads as a table that has columns but no rows.
        Dim csv As String = BookFile()
        Using f As Form1 = Ui.Open()
            Ui.ThroughDialog(f.OpenFileDialog1, f.FreqBookFToolStripMenuItem, csv)
            f.nudVFOA.Value = 14074000
            f.AppendAToolStripMenuItem.PerformClick()
            Dim seen As New List(Of String)
            ' The callback clicks a dialog's Cancel button when it has one, otherwise its accept
            ' button, so the reload does not go ahead.
            Dim t As Timer = Ui.Answer(seen, Sub(d) CType(If(d.CancelButton, d.AcceptButton), IButtonControl).PerformClick())
            f.FreqBookFToolStripMenuItem.PerformClick()
            t.Stop()
            Assert.Single(seen)
            ' The appended row must sit under the eight loaded columns, with no extra columns
            ' added, and must survive the cancelled load.
            Assert.Equal(8, f.dt.Columns.Count)
            Assert.Equal("14074000", f.dt.Rows.Cast(Of DataRow)().Single()("Freq"))
        End Using
        File.Delete(csv)
    End Sub
End Class
