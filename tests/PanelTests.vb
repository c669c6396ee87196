Imports System.Collections.Generic
Imports RadioStub
Imports RFP991

''' <summary>The front panel's jobs, each run through Form1's controls against the radio stand-in.</summary>
Public Class PanelTests

    <Fact>
    Public Sub VfoKnobsStepAndModeSendTheirCommands()
        Ui.WithPanel(
            Sub(f, radio)
                ' FA and FB take nine digits, so 7100000 becomes 007100000.
                f.nudVFOA.Value = 7100000
                f.nudVFOB.Value = 21074000
                ' The step choice sets the increment of both VFO knobs, here 5000 Hz.
                f.cbStep.Text = "5kHz"
                Assert.Equal(5000D, f.nudVFOA.Increment)
                Assert.Equal(5000D, f.nudVFOB.Increment)
                ' A mode change resets the step: CW gives 10Hz and FM gives 5kHz. The Radio logs
                ' these as MD03 and MD04.
                f.cbMode.Text = "CW"
                Assert.Equal("10Hz", f.cbStep.Text)
                f.cbMode.Text = "FM"
                Assert.Equal("5kHz", f.cbStep.Text)
                Ui.Receives(radio, "FA007100000", "FB021074000", "MD03", "MD04")
            End Sub)
    End Sub

    <Fact>
    Public Sub SwapAndCopyOfTheVfosShowTheRadiosNewValues()
        Ui.WithPanel(
            Sub(f, radio)
                ' The expected command is FB014250000.
                f.nudVFOB.Value = 14250000
                Ui.Receives(radio, "FB014250000")
                ' SV swaps FA and FB in the Radio: 007074000 and 014250000 trade places. The panel
                ' shows the values it reads back, hence the wait.
                f.btnVFOB.PerformClick()
                Assert.True(Ui.Pump(Function() f.nudVFOA.Value = 14250000D AndAlso f.nudVFOB.Value = 7074000D))
                ' AB copies FA into FB, so FB becomes 14250000 as well.
                f.btnVFOA.PerformClick()
                Assert.True(Ui.Pump(Function() f.nudVFOB.Value = 14250000D))
                Ui.Receives(radio, "SV", "AB")
            End Sub)
    End Sub

    <Fact>
    Public Sub DirectEntryTunesVfoAAndRefusesWhatIsNoFrequency()
        Ui.WithPanel(
            Sub(f, radio)
                ' In MHz mode, 7.1 means 7100000 Hz.
                f.rbMHz.Checked = True
                f.txbFreq.Text = "7.1"
                f.btnEnter.PerformClick()
                Assert.Equal(7100000D, f.nudVFOA.Value)
                Ui.Receives(radio, "FA007100000")
                Dim seen As New List(Of String)
                Dim t As Timer = Ui.Answer(seen)
                ' 500 is expected to be refused as a value, and "seven" as a way of writing a
                ' number. VFO-A must stay at 7100000.
                f.txbFreq.Text = "500"
                f.btnEnter.PerformClick()
                f.txbFreq.Text = "seven"
                f.btnEnter.PerformClick()
                t.Stop()
                Assert.Equal({"周波数の値が不適切です", "周波数の表現方法が不適切です"}, seen)
                Assert.Equal(7100000D, f.nudVFOA.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScratchMemoryStoresRecallsAndRemovesAnEntry()
        Ui.WithPanel(
            Sub(f, radio)
                f.nudVFOA.Value = 7100000
                ' A stored memory entry reads as the frequency in Hz followed by the mode.
                f.btnA2M.PerformClick()
                Assert.Equal("7100000Hz USB", f.cbMemory.Text)
                f.cbMode.Text = "CW"
                f.nudVFOA.Value = 14000000
                ' Recalling the entry restores both the mode and the frequency. The Radio logs
                ' MD03 for CW and then MD02 for USB.
                f.cbMemory.SelectedIndex = f.cbMemory.Items.IndexOf("7100000Hz USB")
                f.btnM2A.PerformClick()
                Assert.Equal("USB", f.cbMode.Text)
                Assert.Equal(7100000D, f.nudVFOA.Value)
                Ui.Receives(radio, "MD03", "MD02")
                ' A right click on the memory list is expected to remove its entry.
                Ui.Raise(f.cbMemory, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                Assert.Empty(f.cbMemory.Items)
            End Sub)
    End Sub

    <Fact>
    Public Sub SwitchesSendTheirCommandsAndShowTheirState()
        Ui.WithPanel(
            Sub(f, radio)
                ' XMIT is expected to send MX1 and turn red at once, then send MX0 on the second
                ' press.
                f.btnXMIT.PerformClick()
                Ui.Receives(radio, "MX1")
                Assert.Equal(Color.Red, f.btnXMIT.ForeColor)
                f.btnXMIT.PerformClick()
                Ui.Receives(radio, "MX0")
                ' SPLIT sends FT3 and then FT2, and the Radio stores FT as 1 and then 0. The
                ' colour follows the readback, hence Pump.
                f.btnSPLIT.PerformClick()
                Assert.True(Ui.Pump(Function() f.btnSPLIT.ForeColor = Color.Red))
                f.btnSPLIT.PerformClick()
                Assert.True(Ui.Pump(Function() f.btnSPLIT.ForeColor = Color.Black))
                ' QS, VX1 and BI1 all get no reply, so the panel carries on to the next command.
                ' QS matches no State key, and VX1 and BI1 are settings.
                f.btnQsplit.PerformClick()
                f.btnVOX.PerformClick()
                f.btnBKIN.PerformClick()
                Ui.Receives(radio, "FT3", "FT2", "QS", "VX1", "BI1")
                f.btnVOX.PerformClick()
                f.btnBKIN.PerformClick()
                Ui.Receives(radio, "VX0", "BI0")
                ' Power off sends PS0 and turns the button black at once.
                f.btnPOWER.PerformClick()
                Ui.Receives(radio, "PS0")
                Assert.Equal(Color.Black, f.btnPOWER.ForeColor)
                f.btnPOWER.PerformClick()
                Assert.True(Ui.Pump(Function() f.btnPOWER.ForeColor = Color.Red))
                ' The empty entry is a lone ";" sent before PS1. Serve passes the empty text
                ' before it to Answer, which logs it.
                Ui.Receives(radio, "", "PS1")
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsSendTheirCommandsInTheirWidths()
        Ui.WithPanel(
            Sub(f, radio)
                ' Answer picks the longest key that prefixes a command, so CO000001 sets CO00, and
                ' CO011500 sets CO01 to 1500.
                f.nudAFgain.Value = 7
                f.nudRFgain.Value = 200
                f.nudPower.Value = 25
                f.nudMICgain.Value = 60
                f.nudSQlevel.Value = 30
                f.nudShift.Value = -120
                f.nudWidth.Value = 5
                f.cbATT.Checked = True
                f.cbNarrow.Checked = True
                f.cbCON.Checked = True
                f.nudCON.Value = 1500
                f.cbAPF.Checked = True
                f.nudAPF.Value = 40
                f.cbProc.Checked = True
                f.nudProc.Value = 7
                f.cbNB.Checked = True
                f.nudNB.Value = 3
                f.cbNR.Checked = True
                f.nudNR.Value = 12
                f.cbNotch.Checked = True
                f.nudNotch.Value = 150
                f.cbAutoNotch.Checked = True
                ' Each AGC choice sends its own GT0 value: OFF 0, FAST 1, SLOW 3, MID 2 and auto
                ' 4.
                f.rbOFF.Checked = True
                f.rbFAST.Checked = True
                f.rbSLOW.Checked = True
                f.rbMID.Checked = True
                f.cbAGCauto.Checked = True
                ' The preamp choices follow the same pattern: AMP2 sends PA02, AMP1 PA01 and IPO
                ' PA00.
                f.rbAMP2.Checked = True
                f.rbAMP1.Checked = True
                f.rbIPO.Checked = True
                f.nudKS.Value = 30
                ' Widths come from State: IS0 is a sign plus four digits (-0120), SH0 is two
                ' digits (05), and RL0 12 is the NR level.
                Ui.Receives(radio, "AG0007", "RG0200", "PC025", "MG060", "SQ0030", "IS0-0120", "SH005",
                    "RA01", "NA01", "CO000001", "CO011500", "CO020001", "CO030040", "PR01", "PL007", "NB01", "NL0003",
                    "NR01", "RL012", "BP00001", "BP01150", "BC01", "GT00", "GT01", "GT03", "GT02", "GT04", "PA02",
                    "PA01", "PA00", "KS030")
            End Sub)
    End Sub

    <Fact>
    Public Sub SyncQueriesTheWholeStatusAndThePanelFollowsTheRadio()
        Ui.WithPanel(
            Sub(f, radio)
                ' Holding the Log lock keeps Answer from replying while State is only part-filled.
                SyncLock radio.Log
                    Dim settings As String() = {"FA", "014074000", "FB", "007030000", "MD0", "1", "VX", "1", "BI", "1",
                        "FT", "1", "AG0", "033", "RG0", "100", "PC", "075", "MG", "020", "SQ0", "010", "IS0", "-0200",
                        "SH0", "15", "RA0", "1", "NA0", "1", "CO00", "0001", "CO01", "0500", "CO02", "0001", "CO03", "0030",
                        "PR0", "1", "PL", "004", "NB0", "1", "NL0", "006", "NR0", "1", "RL0", "11", "BP00", "001",
                        "BP01", "100", "GT0", "6", "PA0", "2", "BC0", "1", "RT", "0", "XT", "1"}
                    For i As Integer = 0 To settings.Length - 1 Step 2
                        radio.State(settings(i)) = settings(i + 1)
                    Next
                    radio.Clarifier = -250
                End SyncLock
                ' Sync queries each setting. The BC0 reply comes last among those the test waits
                ' for.
                f.SyncSToolStripMenuItem.PerformClick()
                Assert.True(Ui.Pump(Function() f.txbRx.Text.Contains("  BC01;")))
                ' Readbacks are parsed to numbers: IS0 -0200 gives -200, CO01 0500 gives 500, CO03
                ' 0030 gives 30, and BP01 100 gives a notch of 100.
                Assert.Equal({14074000D, 7030000D, 33D, 100D, 75D, 20D, 10D, -200D, 15D, 500D, 30D, 4D, 6D, 11D, 100D},
                    {f.nudVFOA.Value, f.nudVFOB.Value, f.nudAFgain.Value, f.nudRFgain.Value, f.nudPower.Value,
                     f.nudMICgain.Value, f.nudSQlevel.Value, f.nudShift.Value, f.nudWidth.Value, f.nudCON.Value,
                     f.nudAPF.Value, f.nudProc.Value, f.nudNB.Value, f.nudNR.Value, f.nudNotch.Value})
                ' MD0 1 is expected to show as LSB.
                Assert.Equal("LSB", f.cbMode.Text)
                Assert.Equal({Color.Red, Color.Red, Color.Red}, {f.btnVOX.ForeColor, f.btnBKIN.ForeColor, f.btnSPLIT.ForeColor})
                Assert.All({f.cbATT, f.cbNarrow, f.cbCON, f.cbAPF, f.cbProc, f.cbNB, f.cbNR, f.cbNotch, f.cbAutoNotch,
                            f.cbAGCauto, f.cbXIT}, Sub(c) Assert.True(c.Checked))
                ' GT0 6 is expected to select SLOW and also tick AGC auto.
                Assert.True(f.rbSLOW.Checked AndAlso f.rbAMP2.Checked AndAlso Not f.cbRIT.Checked)
                ' Clarifier -250 comes back inside IF as -0250, and the panel shows -250.
                Assert.Equal("-250", f.txbClar.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClarifierMovesByStepAndByTypedValueWithinItsLimit()
        Ui.WithPanel(
            Sub(f, radio)
                ' Each arrow step sends one RU or RD of 1 Hz, written with four digits.
                f.nudClar.UpButton()
                Assert.Equal("1", f.txbClar.Text)
                f.nudClar.DownButton()
                f.nudClar.DownButton()
                Assert.Equal("-1", f.txbClar.Text)
                ' Typing -300 while at -1 moves by the difference, so the Radio gets RD0299.
                f.txbClar.Text = "-300"
                Ui.Raise(f.txbClar, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Ui.Receives(radio, "RU0001", "RD0001", "RD0299")
                f.SyncSToolStripMenuItem.PerformClick()
                ' The IF reply carries 001, then FA 007074000, then the sign and four digits of
                ' the clarifier.
                Assert.True(Ui.Pump(Function() f.txbRx.Text.Contains("  IF001007074000-0300")))
                Assert.Equal("-300", f.txbClar.Text)
                ' -10000 is held to -9999, shown with a separator. The move from -300 is RD9699.
                f.txbClar.Text = "-10000"
                Ui.Raise(f.txbClar, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                Assert.Equal("-9,999", f.txbClar.Text)
                ' Clear sends RC, which sets the Radio's clarifier back to 0.
                f.btnClear.PerformClick()
                Assert.Equal("0", f.txbClar.Text)
                f.cbRIT.Checked = True
                f.cbXIT.Checked = True
                Ui.Receives(radio, "RD9699", "RC", "RT1", "XT1")
                Assert.Equal(0, radio.Clarifier)
            End Sub)
    End Sub

    <Fact>
    Public Sub BandButtonsAndTheBandMenuTuneVfoAToTheBand()
        Ui.WithPanel(
            Sub(f, radio)
                Dim buttons As Button() = {f.btn1R8, f.btn3R5, f.btn7R0, f.btn10, f.btn14, f.btn18, f.btn21, f.btn24,
                    f.btn28, f.btn50, f.btn144, f.btn430}
                ' Each code is an index into BandFrequency. Codes 02, 11 and 13 are skipped
                ' because those entries hold 0.
                Dim codes As String() = {"00", "01", "03", "04", "05", "06", "07", "08", "09", "10", "15", "16"}
                Dim hz As Decimal() = {1800000, 3500000, 7000000, 10100000, 14000000, 18068000, 21000000, 24890000,
                    28000000, 50000000, 144000000, 430000000}
                For i As Integer = 0 To buttons.Length - 1
                    Dim band As Decimal = hz(i)
                    buttons(i).PerformClick()
                    Assert.True(Ui.Pump(Function() f.nudVFOA.Value = band))
                    ' After each band change the panel sends BP01 with no value, which the Radio
                    ' treats as a query.
                    Ui.Receives(radio, "BS" & codes(i), "BP01")
                Next
                ' Entry 12 in the menu is code BS12, which BandFrequency maps to 531000 Hz.
                f.cbBandSelect.SelectedIndex = 12
                Assert.True(Ui.Pump(Function() f.nudVFOA.Value = 531000D))
                Ui.Receives(radio, "BS12")
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadBandDataReplacesTheBandListWhoseLineOrderGivesTheBandCode()
        Dim bands As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
        IO.File.WriteAllLines(bands, {"40m", "20m"})
        Ui.WithPanel(
            Sub(f, radio)
                Ui.ThroughDialog(f.OpenFileDialog1, f.BANDDataBToolStripMenuItem, bands)
                Assert.Equal({"40m", "20m"}, f.cbBandSelect.Items.Cast(Of String)())
                f.cbBandSelect.SelectedIndex = 1
                ' BS01 sets FA to 3500000 in the Radio. The FA that follows is a bare query.
                Ui.Receives(radio, "BS01", "FA")
            End Sub)
        IO.File.Delete(bands)
    End Sub

    <Fact>
    Public Sub MetersPollTheLevelAndShowTheChosenMeter()
        Ui.WithPanel(
            Sub(f, radio)
                ' The S meter polls SM0, and the Radio's 120 should reach the bar.
                f.cbS.Checked = True
                Assert.True(Ui.Pump(Function() f.MeterBar.Value = 120))
                f.cbMISC.Checked = True
                f.btnXMIT.PerformClick()
                ' While transmitting, MISC polls RM2, whose 050 should give 50.
                Assert.True(Ui.Pump(Function() f.MeterBar.Value = 50))
                ' Each meter choice sends MS0 to MS5 in turn, and should swap in a new, loaded
                ' scale image.
                For Each meter As RadioButton In {f.rbCOMP, f.rbALC, f.rbPO, f.rbSWR, f.rbID, f.rbVDD}
                    Dim scale As Image = f.MISCmeter.Image
                    meter.Checked = True
                    Assert.True(Ui.Pump(Function() f.MISCmeter.Image IsNot scale AndAlso f.MISCmeter.Image IsNot Nothing AndAlso
                                            f.MISCmeter.Image IsNot f.MISCmeter.ErrorImage))
                Next
                Ui.Receives(radio, "SM0", "RM2", "MS0", "MS1", "MS2", "MS3", "MS4", "MS5")
                ' Refresh entry 3 is expected to set a 200 ms interval.
                f.cbRefresh.SelectedIndex = 3
                Assert.Equal(200, f.Timer1.Interval)
            End Sub)
    End Sub

    <Fact>
    Public Sub MessageButtonsKeyInCwAndPlayBackOtherwise()
        Ui.WithPanel(
            Sub(f, radio)
                Dim buttons As Button() = {f.btnMSG1, f.btnMSG2, f.btnMSG3, f.btnMSG4, f.btnMSG5}
                ' In CW-R the buttons key messages KY6 to KYA. In USB they play back PB01 to PB05.
                f.cbMode.Text = "CW-R"
                Array.ForEach(buttons, Sub(b) b.PerformClick())
                f.cbMode.Text = "USB"
                Array.ForEach(buttons, Sub(b) b.PerformClick())
                f.TabControl1.SelectedTab = f.TabPage2
                ' STOP is expected to send PB00.
                f.btnSTOP.PerformClick()
                f.btnZin.PerformClick()
                Ui.Receives(radio, "KY6", "KY7", "KY8", "KY9", "KYA", "PB01", "PB02", "PB03", "PB04", "PB05",
                    "PB00", "ZI")
            End Sub)
    End Sub

    <Fact>
    Public Sub CommandBoxSendsWhatIsTypedAndTheMonitorLogsTheAnswer()
        Ui.WithPanel(
            Sub(f, radio)
                ' The typed ";" ends the command. The Radio answers FB with its default 014195000.
                f.txbCommand.Text = "FB;"
                f.btnCommandSend.PerformClick()
                Ui.Receives(radio, "FB")
                Assert.True(Ui.Pump(Function() f.txbRx.Text.EndsWith("  FB014195000;" & vbNewLine)))
                f.txbCommand.Text = ""
                f.btnCommandSend.PerformClick()
                ' After a 0.3 wait, the empty box must still have sent nothing new.
                Ui.Pump(Function() False, 0.3)
                SyncLock radio.Log
                    Assert.Equal({"FB"}, radio.Log)
                End SyncLock
            End Sub)
    End Sub
End Class
