<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Named aliases for True and False, so a Boolean argument can read as Enable or Disable
    ''' instead of a bare literal; both are compile-time constants and cost nothing at run time.
    ''' </summary>
    Private Const Enable As Boolean = True
    Private Const Disable As Boolean = False

    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can bind to this client's events; any
    ''' handler has to be attached with AddHandler, and the Public field can be replaced from
    ''' outside the form.
    ''' </summary>
    Public EventDrivenTcpClient1 As EventDrivenTcpClient ' TCPclient

    ''' <summary>
    ''' Starts as Nothing until first assigned; the &amp; operator treats Nothing as an empty
    ''' string, so appending to it needs no prior initialisation.
    ''' </summary>
    Private RxBufStr As String ' 受信データ
    Private Mode As String ' LSB, USB, FM, CW, AM
    ''' <summary>
    ''' As a 32-bit signed Integer this holds values up to 2,147,483,647, and it cannot keep a
    ''' fraction of its unit.
    ''' </summary>
    Private Frequency As Integer ' 初期周波数　MHz
    ''' <summary>
    ''' A Byte holds only 0 to 255, so any length above 255 cannot be stored here.
    ''' </summary>
    Private TxBufLength As Byte
    ' //////////////////////////////////////////////////////////////////////////////////////
    Private Const InitFileName As String = "\RFP991.ini"
    ' //////////////////////////////////////////////////////////////////////////////////////

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents let handlers in the class bind through Handles clauses;
    ''' assigning a new object to such a field moves those bindings to the new instance.
    ''' </summary>
    Friend WithEvents rbPO As System.Windows.Forms.RadioButton
    Friend WithEvents cbRefresh As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txbRx As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMSG5 As System.Windows.Forms.Button
    Friend WithEvents btnMSG4 As System.Windows.Forms.Button
    Friend WithEvents btnMSG3 As System.Windows.Forms.Button
    Friend WithEvents btnMSG2 As System.Windows.Forms.Button
    Friend WithEvents btnMSG1 As System.Windows.Forms.Button
    Friend WithEvents btnCommandSend As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txbCommand As System.Windows.Forms.TextBox
    Friend WithEvents btnBKIN As System.Windows.Forms.Button
    Friend WithEvents btnQsplit As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so reading it into an Integer or Byte needs a conversion.
    ''' </summary>
    Friend WithEvents nudKS As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbResize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Smeter As System.Windows.Forms.PictureBox
    Friend WithEvents MISCmeter As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents cbBR As ComboBox
    Friend WithEvents FreqBookFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BANDDataBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents btnEnter As Button
    Friend WithEvents rbHz As RadioButton
    Friend WithEvents rbKHz As RadioButton
    Friend WithEvents rbMHz As RadioButton
    Friend WithEvents txbFreq As TextBox
    Friend WithEvents AppendAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditEToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents cbBookSelect As ToolStripComboBox
    Friend WithEvents HelpHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FreqBookBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lblMSG As Label
    Friend WithEvents ReadMetxtRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents HistorytxtHToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ManualpdfMToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnZin As Button
    Friend WithEvents btnSTOP As Button
    Friend WithEvents cbAutoNotch As CheckBox
    Friend WithEvents Label16 As Label

End Class
