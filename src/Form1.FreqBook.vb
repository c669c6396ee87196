' Keeps a frequency book in the shared table dt, whose eight text columns are read by position:
' index 2 is frequency, 3 mode, 4 squelch, 5 width, 6 narrow flag and 7 preamp. The append handler
' builds those columns on first use and fills a new row from the current controls. ExecQSY works
' the other way: it checks a row and pushes its values back into the controls when the book
' selector changes. DataTableToCsv saves the table and numbers the rows itself. The remaining
' handlers open bundled documents, parse typed frequencies and pass fixed command strings to
' SendPortStr or SendCmdValue.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '■ DataTable を CSV ファイルに書き込みする （ここではデータテーブル要素としてHeader使用想定）
    Public Function DataTableToCsv(ByVal dt As DataTable, _
             csvPath As String, writeHeader As Boolean) As Boolean
        Try
            Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
            ' The writer overwrites any existing file, because append is False, and encodes text
            ' as Shift_JIS.
            Dim sw As New IO.StreamWriter(csvPath, False, enc)

            ' DataTableの値をCSVファイルに書き込み
            Dim cnum As Integer = dt.Columns.Count
            Dim ibnd As Integer = cnum - 1

            ' Header captions are written unquoted; only data cells pass through
            ' EncloseDoubleQuotes.
            If writeHeader Then
                For i As Integer = 0 To cnum - 1
                    Dim str As String = dt.Columns(i).Caption
                    sw.Write(str)
                    ' コンマ (,) 出力
                    If ibnd > i Then
                        sw.Write(","c)
                    End If
                Next
                sw.Write(vbCrLf)
            End If

            ' The stored column 0 value is ignored and replaced by a running count padded to two
            ' digits. Rows therefore come out as 01, 02 … 99, 100, whatever the stored Order value
            ' is.
            Dim iCH = 0
            For Each dr As DataRow In dt.Rows
                iCH += 1
                For i As Integer = 0 To cnum - 1
                    Dim str As String
                    If i = 0 Then
                        str = iCH.ToString("D2")
                    Else
                        str = dr(i).ToString()
                    End If
                    ' CSV の規定に従い、必要なら文字列を引用符で括る
                    str = EncloseDoubleQuotes(str)

                    sw.Write(str)    '値の書き込み

                    ' コンマ (,) 出力
                    If ibnd > i Then
                        sw.Write(","c)
                    End If
                Next
                sw.Write(vbCrLf)
            Next

            sw.Close()
            Return True
        Catch ex As Exception
            ' Any failure, including an unwritable path, is reported here and turned into False,
            ' which stops the caller from showing its success message.
            MsgBox("ファイルへのデータテーブルの書込みに失敗しました　" & vbCrLf & ex.Message)
            Return False
        End Try

    End Function

    ' 周波数帳の書き込み
    Private Sub FreqBookBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreqBookBToolStripMenuItem.Click
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Captions are assigned only when the first one is empty; otherwise the existing
            ' captions become the header row.
            If dt.Columns(0).Caption = "" Then
                dt.Columns(0).Caption = "Order"
                dt.Columns(1).Caption = "Name"
                dt.Columns(2).Caption = "Freq"
                dt.Columns(3).Caption = "Mode"
                dt.Columns(4).Caption = "SQL"
                dt.Columns(5).Caption = "Width"
                dt.Columns(6).Caption = "Narrow"
                dt.Columns(7).Caption = "PreAMP"
            End If
            If DataTableToCsv(dt, SaveFileDialog1.FileName, True) Then
                MsgBox("周波数帳の書込みを正常終了")
            End If
        End If
    End Sub

    ' 表に１行追加
    Private Sub AppendAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AppendAToolStripMenuItem.Click
        ' Columns are created only while the table has none yet, so the first append also builds
        ' the schema that ExecQSY reads by index; a loaded or emptied book keeps its columns.
        If dt.Columns.Count = 0 Then

            dt.Columns.Add("Order", GetType(String))
            dt.Columns.Add("Name", GetType(String))
            dt.Columns.Add("Freq", GetType(String))
            dt.Columns.Add("Mode", GetType(String))
            dt.Columns.Add("SQL", GetType(String))
            dt.Columns.Add("Width", GetType(String))
            dt.Columns.Add("Narrow", GetType(String))
            dt.Columns.Add("PreAMP", GetType(String))

        End If

        Dim newRow As DataRow

        ' Column 0 (Order) and column 1 (Name) are left unset here; Order is regenerated when the
        ' book is saved.
        newRow = dt.NewRow()
        newRow(2) = nudVFOA.Value.ToString
        newRow(3) = cbMode.Text  ' String型なので引用符で括ってある　モード名
        newRow(4) = nudSQlevel.Value.ToString   ' String型なので引用符で括ってある　スケルチレベル
        newRow(5) = nudWidth.Value.ToString   ' String型なので引用符で括ってある　バンド幅
        Dim sw_nbt As String
        ' Narrow is stored as "1" or "0". Preamp is stored as "1" for AMP1, "2" for AMP2 and
        ' otherwise "0", which are the codes ExecQSY maps back.
        If cbNarrow.Checked Then
            sw_nbt = "1"
        Else
            sw_nbt = "0"
        End If
        newRow(6) = sw_nbt
        Dim sw_amp As String
        If rbAMP1.Checked Then
            sw_amp = "1"
        ElseIf rbAMP2.Checked Then
            sw_amp = "2"
        Else
            sw_amp = "0"
        End If
        newRow(7) = sw_amp
        dt.Rows.Add(newRow)
    End Sub

    ' 周波数帳の実行
    Private Sub ExecQSY(idx As Integer)
        Dim cell As String = ""
        Try
            ' An empty cell, or a frequency outside 30000 to 470000000, stops the whole row, so
            ' none of the other controls change.
            cell = dt.Rows(idx).Item(2)
            Dim iFreq As Integer
            If cell.Length > 0 Then
                iFreq = Integer.Parse(dt.Rows(idx).Item(2))
                If iFreq >= 30000 And iFreq <= 470000000 Then
                Else
                    MsgBox("周波数の値が不適切です")
                    Exit Sub
                End If
            Else
                MsgBox("周波数欄が空白です")  ' 周波数が空白は無視しようかとも思ったが...
                Exit Sub
            End If

            Dim mdStr As String
            mdStr = dt.Rows(idx).Item(3)
            Dim j As Integer
            ' When no entry matches, the loop ends with j equal to enumMode.Length, and the next
            ' check uses that as the signal for an unknown mode.
            For j = 0 To enumMode.Length - 1
                If mdStr = enumMode(j) Then Exit For
            Next
            If j = enumMode.Length Then
                MsgBox("モードの記述が不正です")
                Exit Sub
            End If

            ' Mode is set before frequency. From here on, each optional column is applied only
            ' when it is non-empty. A parse failure jumps to the catch after the earlier columns
            ' have already been applied.
            cbMode.Text = enumMode(j)  ' 周波数モード
            nudVFOA.Value = iFreq   ' 周波数

            cell = dt.Rows(idx).Item(4)   ' スケルチレベル
            If cell.Length > 0 Then
                Dim sql As Integer = Integer.Parse(dt.Rows(idx).Item(4))
                ' Out-of-range values, such as a squelch of 150 or a width of 25, are skipped
                ' silently and leave the control as it was.
                If sql >= 0 And sql <= 100 Then
                    nudSQlevel.Value = sql
                End If
            End If

            cell = dt.Rows(idx).Item(5)   ' 400Hz帯域幅
            If cell.Length > 0 Then
                Dim rbw As Integer = Integer.Parse(dt.Rows(idx).Item(5))
                If rbw >= 0 And rbw <= 21 Then
                    nudWidth.Value = rbw
                End If
            End If

            cell = dt.Rows(idx).Item(6)   ' NBT狭帯域指定
            If cell.Length > 0 Then
                Dim nbt As Integer = Integer.Parse(dt.Rows(idx).Item(6))    ' NBT狭帯域指定
                ' Any value other than 1, for example 0 or 2, clears the narrow check box.
                If nbt = 1 Then
                    cbNarrow.Checked = True ' NBTチェックマーク=狭帯域モード
                Else
                    cbNarrow.Checked = False   ' NBTチェックマーク=広帯域モード
                End If
            End If

            cell = dt.Rows(idx).Item(7)   ' プリアンプ
            If cell.Length > 0 Then
                Dim amp As Integer = Integer.Parse(dt.Rows(idx).Item(7))    ' ampプリアンプ
                ' Values other than 0, 1 and 2 leave every preamp button unchanged.
                If amp = 0 Then
                    rbIPO.Checked = True
                ElseIf amp = 1 Then
                    rbAMP1.Checked = True
                ElseIf amp = 2 Then
                    rbAMP2.Checked = True
                End If

            End If


        Catch ex As Exception
            Debug.Print("exception: " & ex.Message)
            MsgBox("周波数帳内のデータが整数として不正です")
        End Try


    End Sub

    Private Sub cbBookSelect_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbBookSelect.SelectedIndexChanged
        ' The selected index is used directly as the row index, so the selector's entries must be
        ' in the same order as dt.Rows.
        ExecQSY(cbBookSelect.SelectedIndex)
    End Sub

    ' ドキュメントを開く
    Private Sub ShowDocument(Filename As String)
        Dim fPath As String
        ' Documents are looked up next to the executable, joined with a backslash separator.
        fPath = ExeFileLocation & "\" & Filename

        If IO.File.Exists(fPath) Then
            If Type.GetType("Mono.Runtime") Is Nothing Then
                System.Diagnostics.Process.Start(fPath)
            Else
                ' Mono's shell execute opens no document: it is handed to the desktop's opener.
                System.Diagnostics.Process.Start("xdg-open", """" & fPath.Replace("\", "/") & """")
            End If
        Else
            MsgBox(Filename & "が存在しません" & vbCrLf & fPath)
        End If

    End Sub

    ' Read Me.txt の表示
    Private Sub ReadMetxtRToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReadMetxtRToolStripMenuItem.Click
        ShowDocument("ReadMe.txt")
    End Sub

    ' History.txt の表示
    Private Sub HistorytxtHToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HistorytxtHToolStripMenuItem.Click
        ShowDocument("History.txt")
    End Sub

    ' Manual.pdf の表示
    Private Sub ManualpdfMToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualpdfMToolStripMenuItem.Click
        ShowDocument("Manual.pdf")
    End Sub

    ' 周波数帳のEnterボタンが押された
    Private Sub btnEnter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click
        Try
            Dim iFreq As Integer = 0
            Dim d As Double = 0.0
            ' Only a dot after the first character selects the decimal path. ".5" goes to
            ' Integer.Parse instead, fails, and shows the format message.
            If txbFreq.Text.IndexOf(".") > 0 Then
                d = Double.Parse(txbFreq.Text)
                If rbKHz.Checked Then
                    d *= 1000
                ElseIf rbMHz.Checked Then
                    d *= 1000000
                End If
                ' Example: "7.1" with MHz gives 7100000, while "7.1" with kHz gives 7100, which
                ' the range check rejects.
                iFreq = CInt(d)
            Else
                iFreq = Integer.Parse(txbFreq.Text)
                If rbKHz.Checked Then
                    ' Example: "14074" with kHz gives 14074000. "3000" with MHz overflows Integer
                    ' and is reported as a bad format by the catch. With neither unit button
                    ' checked, the value is taken as Hz.
                    iFreq *= 1000
                ElseIf rbMHz.Checked Then
                    iFreq *= 1000000
                End If
            End If
            ' The accepted range is 30000 to 470000000 Hz, the same bounds ExecQSY applies to book
            ' rows.
            If iFreq >= 30000 And iFreq <= 470000000 Then
                nudVFOA.Value = iFreq
            Else
                MsgBox("周波数の値が不適切です")
            End If
        Catch ex As Exception
            MsgBox("周波数の表現方法が不適切です")
        End Try

    End Sub

    Private Sub btnZin_Click(sender As Object, e As EventArgs) Handles btnZin.Click
        SendPortStr("ZI;")
    End Sub

    Private Sub cbMemory_MouseDown(sender As Object, e As MouseEventArgs) Handles cbMemory.MouseDown
        Try
            ' Left clicks do nothing. A right click clears the text, removes the selected entry
            ' and replaces the context menu with an empty one. Any failure, such as having no
            ' selection, is swallowed.
            Select Case e.Button
                Case MouseButtons.Left
                Case MouseButtons.Right
                    cbMemory.Text = ""
                    cbMemory.Items.RemoveAt(cbMemory.SelectedIndex)
                    cbMemory.ContextMenu = New ContextMenu
            End Select
        Catch ex As Exception

        End Try
    End Sub

    ' STOP
    Private Sub btnSTOP_Click(sender As Object, e As EventArgs) Handles btnSTOP.Click
        SendPortStr("PB00;")
    End Sub

    ' オートノッチのチェックボックス
    Private Sub cbAutoNotch_CheckedChanged(sender As Object, e As EventArgs) Handles cbAutoNotch.CheckedChanged
        ' true  "BC01"
        ' false "BC00"
        SendCmdValue("BC0", cbAutoNotch.Checked, "1", "0")
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer-managed components are released only on an explicit dispose, before the
            ' base form does its own cleanup.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
