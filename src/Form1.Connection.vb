' Drives a device that takes short text commands, each ending in ';', over either a serial port or
' a TCP client, and shows its replies in the form's controls. The constructor reads saved settings
' into string fields, Form1_Load copies them to the controls, and the ini menu writes them back in
' the same "[KEY]:value" layout. Outgoing commands all go through SendPortStr, which uses the open
' serial port first and the TCP client second. Incoming text from either transport is marshalled
' to the UI thread and handed to AddLine, which splits it at ';' and passes each reply to
' AnalyzeResponse. bConn records whether btnConn has connected and gates several handlers.
Option Explicit On
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Dim TxBuf(256) As Byte
    Dim InputMode As String = "sentence"

    ''' <summary>
    ''' Default settings, replaced by matching lines of the ini file in the constructor and copied
    ''' to controls in Form1_Load; Width and Height stay strings until they are parsed there.
    ''' </summary>
    Dim strCALL As String = ""
    Dim strIP As String = "192.168.0.3"
    Dim strPort As String = "54321"
    Dim strCOM As String = "COM4"
    Dim strBR As String = "38400"
    Dim strStep As String = "100Hz"
    Dim strWidth As String = "710"
    Dim strHeight As String = "514"

    ''' <summary>
    ''' True while transmitting, as toggled by btnXMIT; MeterDraw reads the RM reply when True and
    ''' the SM reply otherwise.
    ''' </summary>
    Dim XMIT As Boolean = False
    ''' <summary>
    ''' Indexed by position to turn a number from 0 to 15 into one hex character, as
    ''' cbMode_TextChanged does for mode codes.
    ''' </summary>
    Dim HexDigit As String = "0123456789ABCDEF"

    ''' <summary>
    ''' Order matters: cbMode_TextChanged sends the position plus one as a single hex digit, so LSB
    ''' at index 0 gives MD01; and C4FM at index 13 gives MD0E;.
    ''' </summary>
    Dim enumMode() As String = _
        {"LSB", "USB", "CW", "FM", "AM", "RTTY-L", "CW-R", "DATA-L", "RTTY-U", "DATA-FM", "FM-N", "DATA-USB", "AM-N", "C4FM"}


    REM MMCMD
    REM PR0; :TONE OFF/ON
    REM PR00/01 TONE ON/OFF
    REM PL030;         :TONE FREQ
    REM PL000～070
    REM

    Dim Clarifier As Integer = 0
    ''' <summary>
    ''' Set only by btnConn_Click; cbMode_TextChanged sends nothing while it is False, and
    ''' SendPortStr uses the TCP client only when it is True.
    ''' </summary>
    Dim bConn As Boolean = False
    ''' <summary>
    ''' Overwritten from txbPort and txbIP each time a TCP connection is attempted.
    ''' </summary>
    Dim intPortNum As Integer = 54321
    Dim serverIPaddress As String = "192.168.0.17"
    Public ExeFileLocation As String = ""

    REM save to Excel file(DataTable)
    Public dt As New DataTable
    Public FreqBookFileName As String = ""
    ''' <summary>
    ''' Text after the last ';' seen by AddLine, kept so that a reply split across two receive
    ''' events is joined before it is parsed.
    ''' </summary>
    Dim strRemain As String = ""


    ''' <summary>
    ''' Runs before Form1_Load, so the settings read here are already in the string fields when the
    ''' controls are filled.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Debug.Print("progarm started: " + Now.ToString())

        ExeFileLocation = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

        Dim RdInitFile As IO.StreamReader = Nothing
        ' The ini file is read from the executable's folder, the same path the save menu writes
        ' to. Until it has been saved once there is none, and the defaults above stay.
        If Not IO.File.Exists(ExeFileLocation + InitFileName) Then Return
        RdInitFile = New IO.StreamReader(ExeFileLocation + InitFileName)
        Dim strInput As String = ""
        Dim pos As Integer
        Do
            strInput = RdInitFile.ReadLine()

            If IsNothing(strInput) Then
                Exit Do
            End If
            ' Lines starting with '#', such as the header the save menu writes, are skipped.
            If strInput.IndexOf("#") = 0 Then
                GoTo nextloop
            End If

            pos = strInput.IndexOf(":")

            ' A line with the colon at position 0 or with no colon is ignored; unknown keys fall
            ' through the Select Case and change nothing.
            If pos > 0 Then

                ' Expects the key wrapped in one character on each side, as in "[Port]:54321": pos
                ' is 6, Substring(1, 4) gives "Port", and the value is everything after the colon,
                ' "54321".
                Dim ctrl As String = strInput.Substring(1, pos - 2)
                Select Case ctrl
                    Case "CALL"
                        strCALL = strInput.Substring(pos + 1)
                    Case "IP"
                        strIP = strInput.Substring(pos + 1)
                    Case "Port"
                        strPort = strInput.Substring(pos + 1)
                    Case "COM"
                        strCOM = strInput.Substring(pos + 1)
                    Case "BPS"
                        strBR = strInput.Substring(pos + 1)
                    Case "Step"
                        strStep = strInput.Substring(pos + 1)
                    Case "Width"
                        strWidth = strInput.Substring(pos + 1)
                    Case "Height"
                        strHeight = strInput.Substring(pos + 1)
                End Select
            End If
nextloop:
        Loop
        RdInitFile.Close()

    End Sub

    ''' <summary>
    ''' Fills the controls from the settings and leaves the radio controls disabled until btnConn
    ''' connects.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        cbMemory.Text = ""
        nudVFOA.BackColor = Color.White
        nudVFOB.BackColor = Color.Tan

        Dim s As String
        For Each s In enumMode
            cbMode.Items.Add(s)
        Next s

        ' The callsign, if there is one, is put in front of the designer title.
        Me.Text = strCALL + " " + Me.Text
        txbIP.Text = strIP
        txbPort.Text = strPort
        txbCOM.Text = strCOM
        cbBR.Text = strBR
        cbStep.Text = strStep

        ' A bad saved size is ignored and the designer size stays; if only Height fails to parse,
        ' the parsed Width is still applied.
        Try
            Me.Width = Integer.Parse(strWidth)
            Me.Height = Integer.Parse(strHeight)
        Catch ex As Exception

        End Try

        ' The TCP client is created once here rather than at connect time, so its two handlers are
        ' attached only once for the life of the form.
        EventDrivenTcpClient1 = New EventDrivenTcpClient

        'associate some event handlers with the client object
        AddHandler EventDrivenTcpClient1.dataReceived, AddressOf TcpClient_dataReceived
        AddHandler EventDrivenTcpClient1.exErr, AddressOf TcpClient_Err

        ' Panel1, Panel4 and the band buttons are enabled again by btnConn_Click after a
        ' successful connect.
        Panel1.Enabled = False
        BandButtons(False)

        Panel4.Enabled = False
        lblMSG.Text = ""
        txbFreq.Text = ""
    End Sub

    'this sub can't touch the ui if you call it from the thread itself
    'so call a delegate
    ''' <summary>
    ''' TCP/IPソケットのエラー
    ''' （コネクションの絶断）を直接コントロールに出力
    ''' オブジェクト制御を使わない。。。
    ''' </summary>
    ''' <param name="dataStr">TCP/IPソケット応答文字列</param>
    ''' <remarks></remarks>
    Sub TcpClient_dataReceived(ByVal dataStr As String)

        ' Invoke waits for AddLine to finish, so the next received string is not handled until
        ' this one has been split and analysed.
        Dim del As dataReceivedDelegate = New dataReceivedDelegate(AddressOf Me.AddLine)
        ' this executes on the main thread.
        Me.Invoke(del, dataStr)

    End Sub

    ''' <summary>
    ''' Errors go only to the debug output; bConn and the buttons stay as they were.
    ''' </summary>
    Sub TcpClient_Err(ByVal errmsg As String)

        Debug.Print("Error: " + errmsg)

    End Sub

    Private Sub BandButtons(state As Boolean)
        btn1R8.Enabled = state
        btn3R5.Enabled = state
        btn7R0.Enabled = state
        btn10.Enabled = state
        btn14.Enabled = state
        btn18.Enabled = state
        btn21.Enabled = state
        btn24.Enabled = state
        btn28.Enabled = state
        btn50.Enabled = state
        btn144.Enabled = state
        btn430.Enabled = state
    End Sub

    Private Sub CATport_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs) Handles CATport.DataReceived
        Dim del As dataReceivedDelegate = New dataReceivedDelegate(AddressOf Me.AddLine)
        Try

            ' btnConn_Click sets CATport.NewLine to ';', and ReadLine strips it, so it is added
            ' back here for AddLine, which splits on ';'. The reply passes through the shared
            ' RxBufStr, and the empty argument tells AddLine to take it from there. A read that
            ' finds no ';' within ReadTimeout throws, and the message box below reports it.
            RxBufStr = CATport.ReadLine + ";"
            ' this executes on the main thread.
            Me.Invoke(del, "")
        Catch ex As Exception
            MsgBox(ex.Message)
            Debug.Print("Error in CATport.Readline")
        End Try


    End Sub
    ''' <summary>
    ''' Setting cbStep.Text raises cbStep_TextChanged, which sets the increment of both VFO
    ''' controls; for example, CW gives "10Hz" and so a 10 Hz increment.
    ''' </summary>
    Private Sub SetStepByMode()
        If cbMode.Text = "CW" Or cbMode.Text = "CW-R" Then
            cbStep.Text = "10Hz"

        ElseIf cbMode.Text = "LSB" Or cbMode.Text = "USB" Or cbMode.Text = "RTTY-L" Or cbMode.Text = "RTTY-U" Then
            cbStep.Text = "100Hz"

        ElseIf cbMode.Text = "DATA-L" Or cbMode.Text = "DATA-USB" Then
            cbStep.Text = "100kHz"

        ElseIf cbMode.Text = "FM" Or cbMode.Text = "FM-N" Or cbMode.Text = "C4FM" Then
            cbStep.Text = "5kHz"

        Else
            ' Any mode text not matched above, such as AM or DATA-FM, gets a 1kHz step.
            cbStep.Text = "1kHz"
        End If
    End Sub

    ''' <summary>
    ''' Serial wins whenever CATport is open; the TCP client is used only when connected with rbIP
    ''' checked. With neither, the string is dropped with no message and nothing is logged. Each
    ''' string that is sent is echoed to txbRx with the time and "&gt;&gt;".
    ''' </summary>
    Private Sub SendPortStr(ByRef str As String)

        If CATport.IsOpen Then
            CATport.Write(str, 0, str.Length)
            txbRx.AppendText(Now.ToLongTimeString + ">>" + str)
            txbRx.AppendText(vbNewLine)

        ElseIf bConn And rbIP.Checked Then
            EventDrivenTcpClient1.sendMessage(str)
            txbRx.AppendText(Now.ToLongTimeString + ">>" + str)
            txbRx.AppendText(vbNewLine)

        End If
    End Sub

    ''' <summary>
    ''' MHz and kHz are searched for before Hz because "Hz" also matches inside them. "5kHz" gives
    ''' poskHz 1 and 5 × 1000 = 5000; "100Hz" gives posHz 3 and 100. Text with no "Hz" makes
    ''' Substring(0, -1) throw, and the catch leaves both increments unchanged.
    ''' </summary>
    Private Sub cbStep_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbStep.TextChanged
        Dim posMHz As Integer = cbStep.Text.IndexOf("MHz")
        Dim poskHz As Integer = cbStep.Text.IndexOf("kHz")
        Dim posHz As Integer = cbStep.Text.IndexOf("Hz")
        Dim valNum As Integer = 0

        Try

            If posMHz > 0 Then
                valNum = Integer.Parse(cbStep.Text.Substring(0, posMHz)) * 1000000
            ElseIf poskHz > 0 Then
                valNum = Integer.Parse(cbStep.Text.Substring(0, poskHz)) * 1000
            Else
                valNum = Integer.Parse(cbStep.Text.Substring(0, posHz))
            End If

            nudVFOA.Increment = valNum
            nudVFOB.Increment = valNum
        Catch ex As Exception
            Debug.Print(cbStep.Text + " index = " + posMHz.ToString() + " " & poskHz & " " & posHz)

        End Try
    End Sub

    ''' <summary>
    ''' Also fires when Value is set from code, as in btnM2A_Click, so that frequency is sent too.
    ''' The value is padded to nine digits: 7074000 is sent as FA007074000;.
    ''' </summary>
    Private Sub nudVFOA_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudVFOA.ValueChanged
        Dim valNum As Integer = Convert.ToInt32(nudVFOA.Value)
        SendPortStr("FA" + valNum.ToString("d9") + ";")

    End Sub

    ''' <summary>
    ''' Same nine-digit form as VFO A, with the FB prefix.
    ''' </summary>
    Private Sub nudVFOB_ValueChanged(sender As System.Object, e As System.EventArgs) Handles nudVFOB.ValueChanged
        Dim valNum As Integer = Convert.ToInt32(nudVFOB.Value)
        SendPortStr("FB" + valNum.ToString("d9") + ";")
    End Sub


    ''' <summary>
    ''' Mode change by selected item
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cbMode_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbMode.TextChanged

        ' Setting cbMode.Text while disconnected neither sends a command nor changes the step.
        If bConn = False Then
            Exit Sub
        End If

        Dim cnt As Integer
        For cnt = 0 To enumMode.Length - 1
            If cbMode.Text = enumMode(cnt) Then
                Exit For
            End If
        Next
        SendPortStr("MD0" + HexDigit(cnt + 1) + ";")

        SetStepByMode()

    End Sub

    ''' <summary>
    ''' Each VFO button sends its command, then StatusQuery requests the state again.
    ''' </summary>
    Private Sub btnVFOA_Click(sender As System.Object, e As System.EventArgs) Handles btnVFOA.Click
        SendPortStr("AB;")
        StatusQuery()
    End Sub

    Private Sub btnVFOB_Click(sender As System.Object, e As System.EventArgs) Handles btnVFOB.Click
        SendPortStr("SV;")
        StatusQuery()
    End Sub
    ''' <summary>
    ''' check the validity of A2M
    ''' It's easy comparison to current program concept
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnA2M_Click(sender As System.Object, e As System.EventArgs) Handles btnA2M.Click
        ' Entries are stored as text in the form "<frequency>Hz <mode>", for example "7074000Hz
        ' USB", the layout GetFrequencyMode parses back in btnM2A_Click. Adding the same entry
        ' twice creates a duplicate item.
        Dim memoryEntry As String = nudVFOA.Value.ToString() + "Hz " + cbMode.Text
        cbMemory.Items.Add(memoryEntry)
        cbMemory.Text = memoryEntry

    End Sub

    ''' <summary>
    ''' Splits a memory entry into frequency and mode; the mode starts three characters after "Hz",
    ''' which skips "Hz" and the space. For "7074kHz USB", pos1 is 5 and posk is 4, so frequency is
    ''' 7074 × 1000 = 7074000 and mode is "USB". Text without "Hz", or with a number that fails to
    ''' parse, leaves the ByRef arguments as they were passed in.
    ''' </summary>
    Private Sub GetFrequencyMode(ByVal strFreq As String, ByRef frequency As Integer, ByRef mode As String)

        Dim pos1 As Integer = strFreq.IndexOf("Hz")
        Dim posk As Integer = strFreq.IndexOf("kHz")
        Dim posM As Integer = strFreq.IndexOf("MHz")

        Try
            If pos1 > 0 Then
                If posk > 0 Then
                    frequency = Integer.Parse(strFreq.Substring(0, posk)) * 1000
                ElseIf posM > 0 Then
                    frequency = Integer.Parse(strFreq.Substring(0, posM)) * 1000000
                Else
                    frequency = Integer.Parse(strFreq.Substring(0, pos1))
                End If
                mode = strFreq.Substring(pos1 + 3)
            End If
        Catch ex As Exception
            Debug.Print("exception in GetFrequencyMode")
        End Try


    End Sub
    Private Sub btnM2A_Click(sender As System.Object, e As System.EventArgs) Handles btnM2A.Click
        Dim frequency As Integer = 0
        Dim mode As String = ""

        GetFrequencyMode(cbMemory.Text, frequency, mode)
        ' A zero frequency means the entry could not be parsed, so the mode and VFO are left
        ' alone. The mode is set before the frequency, and each raises its own change handler,
        ' which sends the matching command.
        If frequency <> 0 Then

            cbMode.Text = mode
            nudVFOA.Value = frequency
        End If

    End Sub

    Private Sub ExitXToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ExitXToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub btnXMIT_Click(sender As System.Object, e As System.EventArgs) Handles btnXMIT.Click
        ' Transmit state is held in the button colour: red while transmitting. XMIT chooses which
        ' meter reply MeterDraw uses.
        If btnXMIT.ForeColor = Color.Red Then
            SendPortStr("MX0;")
            btnXMIT.ForeColor = Color.Black
            XMIT = False
        Else
            SendPortStr("MX1;")
            btnXMIT.ForeColor = Color.Red
            XMIT = True
        End If

    End Sub

    ''' <summary>
    ''' The selected item's position is sent as a two-digit band number; for example, the third item
    ''' gives BS02;. FA; then asks for VFO A's frequency.
    ''' </summary>
    Private Sub cbBandSelect_TextChanged(sender As System.Object, e As System.EventArgs) Handles cbBandSelect.TextChanged
        Dim cnt As Integer
        For cnt = 0 To cbBandSelect.Items.Count - 1
            If cbBandSelect.Text = cbBandSelect.Items(cnt) Then
                Exit For
            End If
        Next

        SendPortStr("BS" + cnt.ToString("d2") + ";")
        SendPortStr("FA;")

    End Sub

    ''' <summary>
    ''' Replaces the band list with the lines of a chosen text file, one item per line, in file
    ''' order; that order fixes the numbers cbBandSelect_TextChanged sends.
    ''' </summary>
    Private Sub BANDDataBToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BANDDataBToolStripMenuItem.Click
        OpenFileDialog1.Filter = "Text file(*.txt)|*.txt"
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Dim rdFile As New StreamReader(OpenFileDialog1.FileName)
        Dim item As String

        cbBandSelect.Items.Clear()
        Do
            item = rdFile.ReadLine()
            If IsNothing(item) Then
                Exit Do
            End If
            cbBandSelect.Items.Add(item)

        Loop
        rdFile.Close()

    End Sub

    ''' <summary>
    ''' Writes the settings in the "[KEY]:value" form the constructor reads, after a '#' header line
    ''' that the reader skips. Connection values come from the current controls, CALL comes from
    ''' strCALL, and the size comes from the window as it is now. The file goes to the executable's
    ''' folder, where the constructor looks for it.
    ''' </summary>
    Private Sub IniFileIToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IniFileIToolStripMenuItem.Click
        Try


            ExeFileLocation = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)

            Dim wrInitFile As New StreamWriter(ExeFileLocation + InitFileName, False)




            wrInitFile.Write("#RFP991 init file saved on " + Now.ToString("yyyy/MM/dd HH:mm:ss") + vbNewLine)
            If strCALL.Length > 0 Then
                wrInitFile.Write("[CALL]:" + strCALL + vbNewLine)
            End If
            If strIP.Length > 0 Then
                wrInitFile.Write("[IP]:" + txbIP.Text + vbNewLine)
            End If
            If strPort.Length > 0 Then
                wrInitFile.Write("[Port]:" + txbPort.Text + vbNewLine)
            End If
            If strCOM.Length > 0 Then
                wrInitFile.Write("[COM]:" + txbCOM.Text + vbNewLine)
            End If
            If strCOM.Length > 0 Then
                wrInitFile.Write("[BPS]:" + cbBR.Text + vbNewLine)
            End If
            If cbStep.Text.Length > 0 Then
                wrInitFile.Write("[Step]:" + cbStep.Text + vbNewLine)
            End If

            ' Width and Height are written unconditionally, so a saved file restores the window
            ' size on the next start.
            wrInitFile.Write("[Width]:" + Me.Width.ToString() + vbNewLine)
            wrInitFile.Write("[Height]:" + Me.Size.Height.ToString() + vbNewLine)


            wrInitFile.Close()

            MsgBox("正常に、Initファイルに構成情報を書き出しました")
        Catch ex As Exception
            MsgBox("Initファイルに構成情報を書き出し中にエラーが発生しました" + vbNewLine + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True only when an "IF" reply was found and every field parsed, and stores the
    ''' clarifier value in Clarifier as well as showing it.
    ''' </summary>
    Private Function GetInformation(ByVal str As String) As Boolean
        Dim RetStatus As Boolean = False

        Try
            '==============================
            'pursing the readout information as like below
            'The VFO readout frequency indication is “00007074”.
            'IF00007074650000005004133000000
            '                1 3             20
            'IF00007074650000005104133080800
            'IF000070746500000051  04133080800
            'IF00021051000+0000005 0 041330408;
            'IF0000702000000000000000000000000000021;
            '==============================
            Dim pos As Integer = str.IndexOf("IF")
            If pos >= 0 Then
                ' Offsets are counted from "IF", so any text before it is dropped first.
                ' Characters 14 to 18 hold the signed clarifier value, 19 the flag shown in cbRIT and
                ' 20 the flag shown in cbXIT. A reply shorter than 21 characters from "IF" throws in
                ' Substring, and the catch then returns False with the controls unchanged.
                str = str.Substring(pos)
                Dim ClarString = str.Substring(14, 5)
                Dim ClarEnable = str.Substring(19, 1)
                Dim xmitState = str.Substring(20, 1)

                Dim ClarValue As Integer = Integer.Parse(ClarString)
                ' The "n0" format adds group separators, so "-1200" shows as -1,200 in a culture
                ' that uses commas; Clarifier keeps the plain number.
                txbClar.Text = ClarValue.ToString("n0")
                Clarifier = ClarValue

                If ClarEnable = "1" Then
                    cbRIT.Checked = True
                Else
                    cbRIT.Checked = False
                End If
                If xmitState = "1" Then
                    cbXIT.Checked = True
                Else
                    cbXIT.Checked = False
                End If

                RetStatus = True
            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return RetStatus

    End Function

    ''' <summary>
    ''' Reads a meter reply into MeterBar and returns True when the prefix for the current transmit
    ''' state is found. The three digits start one character after the prefix: in "RM0012;",
    ''' Substring(3, 3) is "012", which gives 12. With the matching checkbox off, the bar is set to
    ''' zero instead. An exception from parsing or from setting MeterBar is caught, and the method
    ''' returns False.
    ''' </summary>
    Private Function MeterDraw(ByVal str As String) As Boolean
        Dim RetStatus As Boolean = False

        Try
            If XMIT Then
                '========================
                '    01234567890
                'RM0012;
                '    RM0015;

                Dim pos As Integer = str.IndexOf("RM")
                If pos >= 0 Then
                    If cbMISC.Checked Then
                        MeterBar.Value = Integer.Parse(str.Substring(pos + 3, 3))
                    Else
                        MeterBar.Value = 0
                    End If
                    RetStatus = True
                End If
            Else

                Dim pos As Integer = str.IndexOf("SM")
                If pos >= 0 Then
                    If cbS.Checked Then
                        MeterBar.Value = Integer.Parse(str.Substring(pos + 3, 3))
                    Else
                        MeterBar.Value = 0
                    End If
                    RetStatus = True
                End If

            End If

        Catch ex As Exception
            Debug.Print(ex.Message)
        End Try
        Return RetStatus

    End Function

    ''' <summary>
    ''' Toggles the connection. Disconnecting closes whichever transport the radio buttons select
    ''' now and disables the controls and Timer1. Connecting opens TCP or serial and then enables
    ''' them. A failed TCP connect returns early, and a parse or Open exception leaves the form
    ''' disconnected. In every other case StatusQuery runs at the end, but SendPortStr drops its
    ''' commands unless a transport is open.
    ''' </summary>
    Private Sub btnConn_Click(sender As System.Object, e As System.EventArgs) Handles btnConn.Click

        If bConn Then
            If rbIP.Checked Then
                EventDrivenTcpClient1.disconnect()

            ElseIf rbCOM.Checked Then
                CATport.Close()

            End If
            btnConn.Text = "CONN"
            bConn = False
            btnConn.BackColor = SystemColors.Control
            Panel1.Enabled = False

            BandButtons(False)
            Panel4.Enabled = False
            btnPOWER.Enabled = False
            Timer1.Enabled = False

        Else
            Try
                If rbIP.Checked Then
                    intPortNum = Integer.Parse(txbPort.Text)
                    serverIPaddress = txbIP.Text

                    If EventDrivenTcpClient1.connect(serverIPaddress, intPortNum) Then
                    Else
                        MsgBox("Connection failure!")
                        Exit Sub
                    End If


                ElseIf rbCOM.Checked Then
                    CATport.PortName = txbCOM.Text
                    CATport.BaudRate = Integer.Parse(cbBR.Text)
                    ' With ';' as NewLine, each ReadLine in CATport_DataReceived returns one
                    ' reply, and it gives up after 1000 ms.
                    CATport.NewLine = ";"
                    CATport.ReadTimeout = 1000
                    CATport.Open()

                End If
                btnConn.Text = "DISC"
                bConn = True
                btnConn.BackColor = Color.YellowGreen
                Panel1.Enabled = True

                BandButtons(True)
                Panel4.Enabled = True
                btnPOWER.Enabled = True
                Timer1.Enabled = True

            Catch ex As Exception
                MsgBox("Connection failure!")
            End Try
        End If
        StatusQuery()

    End Sub

    ''' <summary>
    ''' Unlike VOX and BK-IN, the button colour is not changed here; FT; follows to ask for the
    ''' split state after the change.
    ''' </summary>
    Private Sub btnSPLIT_Click_1(sender As System.Object, e As System.EventArgs) Handles btnSPLIT.Click
        If btnSPLIT.ForeColor = Color.Red Then
            SendPortStr("FT2;")
        ElseIf btnSPLIT.ForeColor <> Color.Red Then
            SendPortStr("FT3;")
        End If
        SendPortStr("FT;")
    End Sub


    ''' <summary>
    ''' VOXのON/OFF
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnVOX_Click(sender As System.Object, e As System.EventArgs) Handles btnVOX.Click
        ' The colour holds the state: red means on, and each click flips it and sends the matching
        ' command.
        If btnVOX.ForeColor = Color.Red Then
            btnVOX.ForeColor = Color.Black
            SendPortStr("VX0;")
        ElseIf btnVOX.ForeColor <> Color.Red Then
            btnVOX.ForeColor = Color.Red
            SendPortStr("VX1;")
        End If
    End Sub

    Private Sub btnBKIN_Click(sender As System.Object, e As System.EventArgs) Handles btnBKIN.Click
        If btnBKIN.ForeColor = Color.Red Then
            btnBKIN.ForeColor = Color.Black
            SendPortStr("BI0;")
        ElseIf btnBKIN.ForeColor <> Color.Red Then
            btnBKIN.ForeColor = Color.Red
            SendPortStr("BI1;")
        End If

    End Sub

    ''' <summary>
    ''' Switching off sends PS0; and clears the red colour; switching on does not set red here. The
    ''' on path sends a bare ';', waits 1100 ms, sends PS1;, waits 500 ms and then queries the
    ''' state. These sleeps block the UI thread, so replies invoked onto it wait until it is free.
    ''' </summary>
    Private Sub btnPOWER_Click(sender As System.Object, e As System.EventArgs) Handles btnPOWER.Click
        If btnPOWER.ForeColor = Color.Red Then
            SendPortStr("PS0;")
            btnPOWER.ForeColor = Color.Black
        Else
            SendPortStr(";")
            System.Threading.Thread.Sleep(1100)
            SendPortStr("PS1;")
            System.Threading.Thread.Sleep(500)
            StatusQuery()
        End If

    End Sub

    ''' <summary>
    ''' Sends the queries in two groups with a 200 ms pause on the UI thread between them. Nothing
    ''' is read here: the replies arrive later through AddLine and AnalyzeResponse, because any
    ''' Invoke from a receive thread waits until this method returns.
    ''' </summary>
    Private Sub StatusQuery()
        SendPortStr("IF;")
        SendPortStr("PS;")
        SendPortStr("MD0;")
        SendPortStr("FA;")
        SendPortStr("FB;")
        SendPortStr("VX;")
        SendPortStr("BI;")
        SendPortStr("FT;")
        SendPortStr("AG0;")
        SendPortStr("RG0;")
        SendPortStr("PC;")
        SendPortStr("MG;")
        SendPortStr("SQ0;")
        SendPortStr("IS0;")
        SendPortStr("SH0;")
        SendPortStr("RA0;")
        SendPortStr("NA0;")
        SendPortStr("CO00;")
        SendPortStr("CO01;")
        SendPortStr("CO02;")
        SendPortStr("CO03;")

        System.Threading.Thread.Sleep(200)

        SendPortStr("PR0;")
        SendPortStr("PL;")
        SendPortStr("NB0;")
        SendPortStr("NL0;")
        SendPortStr("NR0;")
        SendPortStr("RL0;")
        SendPortStr("BP00;")
        SendPortStr("BP01;")
        SendPortStr("GT0;")
        SendPortStr("PA0;")
        SendPortStr("BC0;")
    End Sub

    Private Sub SyncSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SyncSToolStripMenuItem.Click
        StatusQuery()
    End Sub

    ''' <summary>
    ''' An empty argument marks a serial receive and takes the text from RxBufStr; a non-empty one
    ''' is TCP text. In both cases the carried-over strRemain goes in front. For example, strRemain
    ''' "FA0070" plus "74000;IF" yields "FA007074000;" for AnalyzeResponse and leaves "IF" in
    ''' strRemain.
    ''' </summary>
    Private Sub AddLine(ByVal str As String)
        If str.Length = 0 Then

            If RxBufStr.Length = 0 Then
                Return
            End If
            str = strRemain + RxBufStr
            RxBufStr = ""
        Else
            str = strRemain + str

        End If


        ' Each complete reply, including its ';', is analysed and then logged with a timestamp.
        Dim pos As Integer = str.IndexOf(";")
        Do While pos >= 0

            Dim msg As String = str.Substring(0, pos + 1)
            str = str.Substring(pos + 1)
            AnalyzeResponse(msg)

            txbRx.AppendText(Now.ToLongTimeString + "  " + msg)
            txbRx.AppendText(vbNewLine)
            ' Keeps the log below MaxLength: once it comes within 1000 characters of the limit,
            ' the older half is dropped. With MaxLength 32767, trimming starts past 31767
            ' characters, and Mid keeps the text from character 16384 on, because 32767 / 2 rounds
            ' to even.
            If txbRx.Text.Length > txbRx.MaxLength - 1000 Then
                txbRx.Text = Mid(txbRx.Text, txbRx.MaxLength / 2, txbRx.Text.Length)
            End If
            pos = str.IndexOf(";")

        Loop

        ' An empty remainder clears strRemain so that a finished reply is not put in front of the
        ' next call's text.
        If str.Length > 0 Then
            strRemain = str
        Else
            strRemain = ""
        End If

    End Sub

End Class
