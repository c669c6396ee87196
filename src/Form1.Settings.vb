Imports System.IO
Imports System.Data.OleDb

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "RESPONSE"
    Private Sub AnalyzeResponse(str As String)
        If GetInformation(str) Then Return
        If MeterDraw(str) Then Return

        Try
            Dim pos As Integer
            Dim buf As String
            Dim digit As Integer
            Dim num As Integer

            '動作モード
            pos = str.IndexOf("MD0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                digit = HexDigit.IndexOf(buf)
                cbMode.Text = cbMode.Items(digit - 1)
                Return
            End If

            'VFO Frequency
            pos = str.IndexOf("FA")
            If pos >= 0 Then
                buf = str.Substring(pos + 2, 9)
                num = Int32.Parse(buf)
                nudVFOA.Value = num
                Return
            End If

            'VFO-B Frequency
            pos = str.IndexOf("FB")
            If pos >= 0 Then
                buf = str.Substring(pos + 2, 9)
                num = Int32.Parse(buf)
                nudVFOB.Value = num
                Return
            End If

            '電源In/OFF
            pos = str.IndexOf("PS")
            If pos >= 0 Then
                If str.IndexOf("PS0;") >= 0 Then
                    btnPOWER.ForeColor = Color.Black
                ElseIf str.IndexOf("PS1;") >= 0 Then
                    btnPOWER.ForeColor = Color.Red
                End If
                Return
            End If
            'VOX In/OFF
            pos = str.IndexOf("VX")
            If pos >= 0 Then
                If str.IndexOf("VX0;") >= 0 Then
                    btnVOX.ForeColor = Color.Black
                ElseIf str.IndexOf("VX1;") >= 0 Then
                    btnVOX.ForeColor = Color.Red
                End If
                Return
            End If
            'BKIN In/OFF
            pos = str.IndexOf("BI")
            If pos >= 0 Then
                If str.IndexOf("BI0;") >= 0 Then
                    btnBKIN.ForeColor = Color.Black
                ElseIf str.IndexOf("BI1;") >= 0 Then
                    btnBKIN.ForeColor = Color.Red
                End If
                Return
            End If
            'SPLIT In/OFF
            pos = str.IndexOf("FT")
            If pos >= 0 Then
                If str.IndexOf("FT0;") >= 0 Then
                    btnSPLIT.ForeColor = Color.Black
                ElseIf str.IndexOf("FT1;") >= 0 Then
                    btnSPLIT.ForeColor = Color.Red
                End If
            End If
            'AFgain 調整
            pos = str.IndexOf("AG0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 3)
                num = Int32.Parse(buf)
                nudAFgain.Value = num
                Return
            End If
            'RFgain 調整
            pos = str.IndexOf("RG0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 3)
                num = Int32.Parse(buf)
                nudRFgain.Value = num
                Return
            End If
            '出力パワー
            pos = str.IndexOf("PC")
            If pos >= 0 Then
                buf = str.Substring(pos + 2, 3)
                num = Int32.Parse(buf)
                nudPower.Value = num
                Return
            End If
            'MICgain Setting
            pos = str.IndexOf("MG")
            If pos >= 0 Then
                buf = str.Substring(pos + 2, 3)
                num = Int32.Parse(buf)
                nudMICgain.Value = num
                Return
            End If
            'SQlevel Setting
            pos = str.IndexOf("SQ0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 3)
                num = Int32.Parse(buf)
                nudSQlevel.Value = num
                Return
            End If
            'Clarfire shift
            pos = str.IndexOf("IS0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 5)
                num = Int32.Parse(buf)
                nudShift.Value = num
                Return
            End If
            'Clarfire width
            pos = str.IndexOf("SH0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 2)
                num = Int32.Parse(buf)
                nudWidth.Value = num
                Return
            End If

            'Attenuator ON/OFF
            pos = str.IndexOf("RA0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbATT.Checked = True
                Else
                    cbATT.Checked = False
                End If
                Return
            End If

            'Filer Narrow ON/OFF
            pos = str.IndexOf("NA0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbNarrow.Checked = True
                Else
                    cbNarrow.Checked = False
                End If
                Return
            End If

            'CON ON/OFF
            pos = str.IndexOf("CO00")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 4)
                If buf = "0001" Then
                    cbCON.Checked = True
                Else
                    cbCON.Checked = False
                End If
                Return
            End If
            'CON LEVEL
            pos = str.IndexOf("CO01")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 4)
                num = Int32.Parse(buf)
                nudCON.Value = num
                Return
            End If
            'APF ON/OFF
            pos = str.IndexOf("CO02")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 4)
                If buf = "0001" Then
                    cbAPF.Checked = True
                Else
                    cbAPF.Checked = False
                End If
                Return
            End If
            'APF LEVEL
            pos = str.IndexOf("CO03")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 4)
                num = Int32.Parse(buf)
                nudAPF.Value = num
                Return
            End If
            'Proccessir ON/OFF
            pos = str.IndexOf("PR0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbProc.Checked = True
                Else
                    cbProc.Checked = False
                End If
                Return
            End If
            'Proccessir LEVEL
            pos = str.IndexOf("PL")
            If pos >= 0 Then
                buf = str.Substring(pos + 2, 3)
                num = Int32.Parse(buf)
                nudProc.Value = num
                Return
            End If
            'NB ON/OFF
            pos = str.IndexOf("NB0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbNB.Checked = True
                Else
                    cbNB.Checked = False
                End If
                Return
            End If
            'NB LOVEL
            pos = str.IndexOf("NL0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 3)
                num = Int32.Parse(buf)
                nudNB.Value = num
                Return
            End If
            'NR ON/OFF
            pos = str.IndexOf("NR0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbNR.Checked = True
                Else
                    cbNR.Checked = False
                End If
                Return
            End If
            'NR LOVEL
            pos = str.IndexOf("RL0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 2)
                num = Int32.Parse(buf)
                nudNR.Value = num
                Return
            End If

            'Filter - NOTCH filter ON/OFF
            pos = str.IndexOf("BP00")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 3)
                If buf = "001" Then
                    cbNotch.Checked = True
                Else
                    cbNotch.Checked = False
                End If
                Return
            End If
            'Filter - NOTCH filter WIDTH
            pos = str.IndexOf("BP01")
            If pos >= 0 Then
                buf = str.Substring(pos + 4, 3)
                num = Int32.Parse(buf)
                nudNotch.Value = num
                Return
            End If

            'AGC MODE IN/OFF
            pos = str.IndexOf("GT0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "0" Then
                    rbOFF.Checked = True
                    cbAGCauto.Checked = False
                ElseIf buf = "1" Then
                    rbFAST.Checked = True
                    cbAGCauto.Checked = False
                ElseIf buf = "2" Then
                    rbMID.Checked = True
                    cbAGCauto.Checked = False
                ElseIf buf = "3" Then
                    rbSLOW.Checked = True
                    cbAGCauto.Checked = False

                ElseIf buf = "4" Then
                    rbFAST.Checked = True
                    cbAGCauto.Checked = True
                ElseIf buf = "5" Then
                    rbMID.Checked = True
                    cbAGCauto.Checked = True
                ElseIf buf = "6" Then
                    rbSLOW.Checked = True
                    cbAGCauto.Checked = True
                End If

                Return
            End If

            'PRE AMP MODE IPO AMP1 AMP2
            pos = str.IndexOf("PA0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "0" Then
                    rbIPO.Checked = True
                ElseIf buf = "1" Then
                    rbAMP1.Checked = True
                ElseIf buf = "2" Then
                    rbAMP2.Checked = True
                End If
                Return
            End If

            'AUTO Notch On/Off
            pos = str.IndexOf("BC0")
            If pos >= 0 Then
                buf = str.Substring(pos + 3, 1)
                If buf = "1" Then
                    cbAutoNotch.Checked = True
                Else
                    cbAutoNotch.Checked = False
                End If
                Return
            End If

        Catch ex As Exception
            Debug.Print("AnalyzeResponse: " & ex.Message)
        End Try
    End Sub
#End Region

#Region "TIMER"

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try
            If rbCOM.Checked Then
                While (CATport.BytesToRead >= 1)
                    RxBufStr = CATport.ReadLine & ";"
                    AddLine("")
                End While
            End If

            If XMIT Then
                If cbMISC.Checked Then
                    SendCmdValue("RM2")
                End If
            Else
                If cbS.Checked Then
                    SendCmdValue("SM0")
                End If
            End If

        Catch ex As Exception
            If rbCOM.Checked Then CATport.ReadExisting()
            Debug.Print("exception in timer tick process")
        End Try
    End Sub
#End Region

#Region "SUBROUTINE - SendCmdValue"
    Private Sub SendCmdValue(cmd As String, value As Integer, digit As Integer)
        Dim str As String
        str = cmd

        If digit < 0 Then
            digit = digit * (-1)
            If value < 0 Then
                value = value * (-1)
                str = str & "-"
            Else
                str = str & "+"
            End If
        End If

        Select Case digit
            Case 1
                str = str & value.ToString("d1")
            Case 2
                str = str & value.ToString("d2")
            Case 3
                str = str & value.ToString("d3")
            Case 4
                str = str & value.ToString("d4")
            Case Else
                Debug.Print("unexpected in SendCommand sub")
        End Select

        SendPortStr(str & ";")

    End Sub

    Private Sub SendCmdValue(cmd As String, checked As Boolean, Ptrue As String, Pfalse As String)
        Dim str As String

        str = cmd

        If checked Then
            str = str & Ptrue
        Else
            str = str & Pfalse
        End If
        SendPortStr(str & ";")
    End Sub

    Private Sub SendCmdValue(cmd As String, checked As Boolean)
        Dim str As String
        str = cmd
        If checked Then
            str = str & "1"
        Else
            str = str & "0"
        End If
        SendPortStr(str & ";")
    End Sub

    Private Sub SendCmdValue(cmd As String)
        SendPortStr(cmd & ";")
    End Sub


#End Region

#Region "OPERATION SETTING"

#Region "inPort UI SETTING"

    Private Sub nudAFgain_ValueChanged(sender As Object, e As EventArgs) Handles nudAFgain.ValueChanged
        SendCmdValue("AG0", nudAFgain.Value, 3)
    End Sub

    Private Sub nudRFgain_ValueChanged(sender As Object, e As EventArgs) Handles nudRFgain.ValueChanged
        SendCmdValue("RG0", nudRFgain.Value, 3)
    End Sub

    Private Sub nudPower_ValueChanged(sender As Object, e As EventArgs) Handles nudPower.ValueChanged
        SendCmdValue("PC", nudPower.Value, 3)
    End Sub

    Private Sub nudMICgain_ValueChanged(sender As Object, e As EventArgs) Handles nudMICgain.ValueChanged
        SendCmdValue("MG", nudMICgain.Value, 3)
    End Sub

    Private Sub nudSQlevel_ValueChanged(sender As Object, e As EventArgs) Handles nudSQlevel.ValueChanged
        SendCmdValue("SQ0", nudSQlevel.Value, 3)
    End Sub

    Private Sub nudShift_ValueChanged(sender As Object, e As EventArgs) Handles nudShift.ValueChanged
        SendCmdValue("IS0", nudShift.Value, -4)
    End Sub

    Private Sub nudWidth_ValueChanged(sender As Object, e As EventArgs) Handles nudWidth.ValueChanged
        SendCmdValue("SH0", nudWidth.Value, 2)
    End Sub

    Private Sub cbATT_CheckedChanged(sender As Object, e As EventArgs) Handles cbATT.CheckedChanged
        SendCmdValue("RA0", cbATT.Checked)
    End Sub

    Private Sub cbNarrow_CheckedChanged(sender As Object, e As EventArgs) Handles cbNarrow.CheckedChanged
        SendCmdValue("NA0", cbNarrow.Checked)
    End Sub

    Private Sub cbCON_CheckedChanged(sender As Object, e As EventArgs) Handles cbCON.CheckedChanged
        SendCmdValue("CO00", cbCON.Checked, "0001", "0000")
    End Sub

    Private Sub nudCON_ValueChanged(sender As Object, e As EventArgs) Handles nudCON.ValueChanged
        SendCmdValue("CO01", nudCON.Value, 4)
    End Sub

    Private Sub cbAPF_CheckedChanged(sender As Object, e As EventArgs) Handles cbAPF.CheckedChanged
        SendCmdValue("CO02", cbAPF.Checked, "0001", "0000")
    End Sub

    Private Sub nudAPF_ValueChanged(sender As Object, e As EventArgs) Handles nudAPF.ValueChanged
        SendCmdValue("CO03", nudAPF.Value, 4)
    End Sub

    Private Sub cbProc_CheckedChanged(sender As Object, e As EventArgs) Handles cbProc.CheckedChanged
        SendCmdValue("PR0", cbProc.Checked)
    End Sub

    Private Sub nudProc_ValueChanged(sender As Object, e As EventArgs) Handles nudProc.ValueChanged
        SendCmdValue("PL", nudProc.Value, 3)
    End Sub

    Private Sub cbNB_CheckedChanged(sender As Object, e As EventArgs) Handles cbNB.CheckedChanged
        SendCmdValue("NB0", cbNB.Checked)
    End Sub

    Private Sub nudNB_ValueChanged(sender As Object, e As EventArgs) Handles nudNB.ValueChanged
        SendCmdValue("NL0", nudNB.Value, 3)
    End Sub

    Private Sub cbNR_CheckedChanged(sender As Object, e As EventArgs) Handles cbNR.CheckedChanged
        SendCmdValue("NR0", cbNR.Checked)
    End Sub

    Private Sub nudNR_ValueChanged(sender As Object, e As EventArgs) Handles nudNR.ValueChanged
        SendCmdValue("RL0", nudNR.Value, 2)
    End Sub

    Private Sub cbNotch_CheckedChanged(sender As Object, e As EventArgs) Handles cbNotch.CheckedChanged
        SendCmdValue("BP00", cbNotch.Checked, "001", "000")
    End Sub

    Private Sub nudNotch_ValueChanged(sender As Object, e As EventArgs) Handles nudNotch.ValueChanged
        SendCmdValue("BP01", nudNotch.Value, 3)
    End Sub

    Private Sub rbOFF_CheckedChanged(sender As Object, e As EventArgs) Handles rbOFF.CheckedChanged
        If rbOFF.Checked Then
            SendCmdValue("GT00")
        End If
    End Sub

    Private Sub rbFAST_CheckedChanged(sender As Object, e As EventArgs) Handles rbFAST.CheckedChanged
        If rbFAST.Checked Then
            SendCmdValue("GT01")
        End If
    End Sub

    Private Sub rbMID_CheckedChanged(sender As Object, e As EventArgs) Handles rbMID.CheckedChanged
        If rbMID.Checked Then
            SendCmdValue("GT02")
        End If
    End Sub

    Private Sub rbSLOW_CheckedChanged(sender As Object, e As EventArgs) Handles rbSLOW.CheckedChanged
        If rbSLOW.Checked Then
            SendCmdValue("GT03")
        End If
    End Sub

    Private Sub cbAGCauto_CheckedChanged(sender As Object, e As EventArgs) Handles cbAGCauto.CheckedChanged
        If cbAGCauto.Checked Then
            SendCmdValue("GT04")
        ElseIf rbOFF.Checked Then
            SendCmdValue("GT00")
        ElseIf rbFAST.Checked Then
            SendCmdValue("GT01")
        ElseIf rbMID.Checked Then
            SendCmdValue("GT02")
        ElseIf rbSLOW.Checked Then
            SendCmdValue("GT03")
        End If
    End Sub

    Private Sub rbIPO_CheckedChanged(sender As Object, e As EventArgs) Handles rbIPO.CheckedChanged
        If rbIPO.Checked Then
            SendCmdValue("PA00")
        End If
    End Sub

    Private Sub rbAMP1_CheckedChanged(sender As Object, e As EventArgs) Handles rbAMP1.CheckedChanged
        If rbAMP1.Checked Then
            SendCmdValue("PA01")
        End If
    End Sub

    Private Sub rbAMP2_CheckedChanged(sender As Object, e As EventArgs) Handles rbAMP2.CheckedChanged
        If rbAMP2.Checked Then
            SendCmdValue("PA02")
        End If
    End Sub

#End Region

#Region "RIT and XIT Setting"

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txbClar.Text = "0"
        Clarifier = 0
        SendCmdValue("RC")
    End Sub

    Private Sub cbRIT_CheckedChanged(sender As Object, e As EventArgs) Handles cbRIT.CheckedChanged
        SendCmdValue("RT", cbRIT.Checked)
    End Sub

    Private Sub cbXIT_CheckedChanged(sender As Object, e As EventArgs) Handles cbXIT.CheckedChanged
        SendCmdValue("XT", cbXIT.Checked)
    End Sub

    Private Sub SetClarifier(delta As Integer)
        Clarifier += delta
        ' A change past the limit moves the offset only as far as the limit.
        If Clarifier > 9999 Then
            delta -= Clarifier - 9999
            Clarifier = 9999
        ElseIf Clarifier < -9999 Then
            delta -= Clarifier + 9999
            Clarifier = -9999
        End If
        txbClar.Text = Clarifier.ToString("n0")
        If delta > 0 Then
            SendCmdValue("RU", delta, 4)
        Else
            SendCmdValue("RD", -1 * delta, 4)
        End If
        nudClar.Value = 0
    End Sub

    Private Sub nudClar_ValueChanged(sender As Object, e As EventArgs) Handles nudClar.ValueChanged
        If nudClar.Value = 0 Then Return
        SetClarifier(nudClar.Value)
    End Sub

    Private Sub txbClar_KeyDown(sender As Object, e As KeyEventArgs) Handles txbClar.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                Try
                    Dim num As Integer
                    Dim delta As Integer

                    num = Int32.Parse(txbClar.Text, Globalization.NumberStyles.Number)
                    delta = num - Clarifier
                    Debug.Print("delta = " & delta.ToString)
                    SetClarifier(delta)
                Catch ex As Exception
                    Debug.Print("txbClear KeyDown: " & ex.Message)
                End Try
        End Select
    End Sub

#End Region

#Region "JOG SW SETTING"

    Private Sub QueryWhenBandChange()
        SendPortStr("MD0;")
        SendPortStr("FA;")
        SendPortStr("IS0;")
        SendPortStr("SH0;")
        SendPortStr("RA0;")
        SendPortStr("NA0;")
        SendPortStr("CO00;")
        SendPortStr("CO01;")
        SendPortStr("CO02;")
        SendPortStr("CO03;")
        SendPortStr("NB0;")
        SendPortStr("NR0;")
        SendPortStr("RL0;")
        SendPortStr("BP00;")
        SendPortStr("BP01;")
    End Sub
    Private Sub btn1R8_Click(sender As Object, e As EventArgs) Handles btn1R8.Click
        SendCmdValue("BS00") : QueryWhenBandChange()
    End Sub

    Private Sub btn3R5_Click(sender As Object, e As EventArgs) Handles btn3R5.Click
        SendCmdValue("BS01") : QueryWhenBandChange()
    End Sub

    Private Sub btn7R0_Click(sender As Object, e As EventArgs) Handles btn7R0.Click
        SendCmdValue("BS03") : QueryWhenBandChange()
    End Sub

    Private Sub btn10_Click(sender As Object, e As EventArgs) Handles btn10.Click
        SendCmdValue("BS04") : QueryWhenBandChange()
    End Sub

    Private Sub btn14_Click(sender As Object, e As EventArgs) Handles btn14.Click
        SendCmdValue("BS05") : QueryWhenBandChange()
    End Sub

    Private Sub btn18_Click(sender As Object, e As EventArgs) Handles btn18.Click
        SendCmdValue("BS06") : QueryWhenBandChange()
    End Sub

    Private Sub btn21_Click(sender As Object, e As EventArgs) Handles btn21.Click
        SendCmdValue("BS07") : QueryWhenBandChange()
    End Sub

    Private Sub btn24_Click(sender As Object, e As EventArgs) Handles btn24.Click
        SendCmdValue("BS08") : QueryWhenBandChange()
    End Sub

    Private Sub btn28_Click(sender As Object, e As EventArgs) Handles btn28.Click
        SendCmdValue("BS09") : QueryWhenBandChange()
    End Sub

    Private Sub btn50_Click(sender As Object, e As EventArgs) Handles btn50.Click
        SendCmdValue("BS10") : QueryWhenBandChange()
    End Sub

    Private Sub btn144_Click(sender As Object, e As EventArgs) Handles btn144.Click
        SendCmdValue("BS15") : QueryWhenBandChange()
    End Sub

    Private Sub btn430_Click(sender As Object, e As EventArgs) Handles btn430.Click
        SendCmdValue("BS16") : QueryWhenBandChange()
    End Sub

#End Region

#Region "TERM S METER"

    Private Sub cbS_CheckedChanged(sender As Object, e As EventArgs) Handles cbS.CheckedChanged
        MeterBar.Value = 0
    End Sub
#End Region

#Region "MISC SW SETTING"
    Private Sub cbMISC_CheckedChanged(sender As Object, e As EventArgs) Handles cbMISC.CheckedChanged
        MeterBar.Value = 0
    End Sub

    Private Sub rbCOMP_CheckedChanged(sender As Object, e As EventArgs) Handles rbCOMP.CheckedChanged
        If rbCOMP.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\COMP_meter.png"
            SendCmdValue("MS0")
        End If
    End Sub

    Private Sub rbALC_CheckedChanged(sender As Object, e As EventArgs) Handles rbALC.CheckedChanged
        If rbALC.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\ALC_meter.png"
            SendCmdValue("MS1")
        End If
    End Sub

    Private Sub rbPO_CheckedChanged(sender As Object, e As EventArgs) Handles rbPO.CheckedChanged
        If rbPO.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\POWER_meter.png"
            SendCmdValue("MS2")
        End If
    End Sub

    Private Sub rbSWR_CheckedChanged(sender As Object, e As EventArgs) Handles rbSWR.CheckedChanged
        If rbSWR.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\SWR_meter.png"
            SendCmdValue("MS3")
        End If
    End Sub

    Private Sub rbID_CheckedChanged(sender As Object, e As EventArgs) Handles rbID.CheckedChanged
        If rbID.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\ID_meter.png"
            SendCmdValue("MS4")
        End If
    End Sub

    Private Sub rbVDD_CheckedChanged(sender As Object, e As EventArgs) Handles rbVDD.CheckedChanged
        If rbVDD.Checked Then
            MISCmeter.ImageLocation = ExeFileLocation & "\image\VDD_meter.png"
            SendCmdValue("MS5")
        End If
    End Sub

    Private Sub cbRefresh_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRefresh.SelectedIndexChanged
        Try
            Timer1.Interval = Int32.Parse(cbRefresh.Text)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "MSG key template"

    Private Sub btnMSG1_Click(sender As Object, e As EventArgs) Handles btnMSG1.Click
        If cbMode.Text.IndexOf("CW") >= 0 Then
            SendPortStr("KY6;")
        Else
            SendPortStr("PB01;")
        End If
    End Sub

    Private Sub btnMSG2_Click(sender As Object, e As EventArgs) Handles btnMSG2.Click
        If cbMode.Text.IndexOf("CW") >= 0 Then
            SendPortStr("KY7;")
        Else
            SendPortStr("PB02;")
        End If
    End Sub

    Private Sub btnMSG3_Click(sender As Object, e As EventArgs) Handles btnMSG3.Click
        If cbMode.Text.IndexOf("CW") >= 0 Then
            SendPortStr("KY8;")
        Else
            SendPortStr("PB03;")
        End If
    End Sub

    Private Sub btnMSG4_Click(sender As Object, e As EventArgs) Handles btnMSG4.Click
        If cbMode.Text.IndexOf("CW") >= 0 Then
            SendPortStr("KY9;")
        Else
            SendPortStr("PB04;")
        End If
    End Sub

    Private Sub btnMSG5_Click(sender As Object, e As EventArgs) Handles btnMSG5.Click
        If cbMode.Text.IndexOf("CW") >= 0 Then
            SendPortStr("KYA;")
        Else
            SendPortStr("PB05;")
        End If
    End Sub
#End Region

#Region "other SubSet"

    Private Sub btnCommandSend_Click(sender As Object, e As EventArgs) Handles btnCommandSend.Click
        If txbCommand.TextLength > 0 Then SendPortStr(txbCommand.Text)
    End Sub

    Private Sub btnQsplit_Click(sender As Object, e As EventArgs) Handles btnQsplit.Click
        SendPortStr("QS;")
        SendPortStr("FB;")
        SendPortStr("FT;")
    End Sub

    Private Sub nudKS_ValueChanged(sender As Object, e As EventArgs) Handles nudKS.ValueChanged
        SendCmdValue("KS", nudKS.Value, 3)
    End Sub
#End Region

#End Region

#Region "FORM RESIZE"
    Private Sub cbResize_Click(sender As Object, e As EventArgs) Handles cbResize.Click, cbResize.SelectedIndexChanged
        If cbResize.Text = "Compact" Then
            Me.Width = 386
            Me.Height = 350
        ElseIf cbResize.Text = "Medium" Then
            Me.Width = 710
            Me.Height = 350
        ElseIf cbResize.Text = "Large" Then
            Me.Width = 710
            Me.Height = 524
        End If
    End Sub

#End Region

#Region "MENU"
    Private Sub FreqBookFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreqBookFToolStripMenuItem.Click

        Try
            OpenFileDialog1.Filter = "CSV file(*.csv;*.txt)|*.csv;*.txt"
            'ダイアログを表示する
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                dt.Clear()
                Dim fpath As String = Path.GetDirectoryName(OpenFileDialog1.FileName)
                Dim fname As String = Path.GetFileName(OpenFileDialog1.FileName)

                Dim strCon As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & fpath & ";Extended Properties=""text;HDR=Yes;FMT=Delimited"""
                Dim objJetCon As New OleDbConnection(strCon)

                Dim strSQL As String = "SELECT * FROM [" & fname & "]"
                Dim objAdapter As New OleDbDataAdapter(strSQL, objJetCon)

                FreqBookFileName = OpenFileDialog1.FileName

                objAdapter.Fill(dt)
                MsgBox("周波数帳を正常に取り込みました")
                FillBookSelectItems()
            End If
        Catch ex As Exception
            MsgBox("周波数帳の取り込みを失敗しました" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub FillBookSelectItems()
        Dim aRow As DataRow

        cbBookSelect.Items.Clear()
        cbBookSelect.Text = "select"
        For Each aRow In dt.Rows
            Dim ch As String = aRow(1).ToString
            Dim fl As String = aRow(2).ToString

            If ch = "" Then
                If fl = "" Then
                    'nothing
                Else
                    cbBookSelect.Items.Add(fl)
                End If
            Else
                cbBookSelect.Items.Add(ch)
            End If
        Next
    End Sub

    Private Sub EditEToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EditEToolStripMenuItem1.Click
        Dim myDialog As Form2
        myDialog = New Form2()
        myDialog.ShowDialog(Me)
        myDialog.Dispose()
        dt.AcceptChanges()
        FillBookSelectItems()
    End Sub

    Private Sub AboutVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutVToolStripMenuItem.Click
        Dim myDialog As FormAbout
        myDialog = New FormAbout()
        myDialog.ShowDialog(Me)
        myDialog.Dispose()
    End Sub

#End Region


#Region "common SubRoutine"



    Private Function EncloseDoubleQuotes(field As String) As String
        If field.IndexOf(""""c) > -1 Then
            field = field.Replace("""", """""")
        End If
        Return """" & field & """"
    End Function

#End Region
End Class
