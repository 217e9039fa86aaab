' Declares Form1's designer-side members: menu items, context menus, buttons, check boxes, labels,
' text boxes, a combo box named Toguru, a web browser and other controls. Three arrays group
' channel combo boxes, channel labels and grids so that code can reach them by index once the
' arrays are filled. Native entry points in HVTT100.dll and HVTBT200.dll set a tuner's power and
' channel by a unit number. USB_IR_Library.dll sends a learned infrared code passed as a string.
' Each native function returns an Integer rather than throwing, so any failure the library reports
' shows up only in that value.
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO.MemoryMappedFiles
Imports System.Threading
Imports Microsoft.Win32.SafeHandles
Imports System.Runtime.InteropServices.ComTypes
Imports System.Security.Cryptography
Imports System.Net.Sockets
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses; assigning a new control to one of
    ''' these fields moves those handlers to the new object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents 高画質モードでiEPG予約する As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Googleで検索するToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents キーワード自動予約ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Toguru As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents インポートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents エクスポートToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents インポートToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents エクスポートToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

    ''' <summary>
    ''' These arrays start as Nothing; indexing one before it is assigned throws
    ''' NullReferenceException, so any lookup by channel position must run after the arrays are
    ''' built.
    ''' </summary>
    Dim Ch_Set As ComboBox()
    Dim Ch_No As Label()
    Dim iEPG_Mode As DataGridView()

    ''' <summary>
    ''' These are Public Const, so other code reads them through the class name without an instance;
    ''' a Short widens implicitly wherever an Integer is expected.
    ''' </summary>
    Public Const HVTBT200_NETWORK_DTT As Short = -2           '地上波
    Public Const HVTBT200_NETWORK_BS As Short = -3            'BS

    '変数設定＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝＝

    '---メインメニューから参照するＣＨ---
    Dim GetNo2 As Int16

    ''' <summary>
    ''' As a Byte it holds 0 to 255; with VB's default overflow checking, adding past 255 throws
    ''' OverflowException rather than wrapping to 0.
    ''' </summary>
    Dim watasi As Byte

    '---ドラッグ＆ドロップの配列---

    '---ＩＲがあるか調べる---

    '---URL用の変数---
    Dim myURL As Uri

    '---無名関数用変数---
    Dim WatasiByte As Byte

    '--上書き後に再生する---

    '--ＢＳで使用--
    Public Declare Function HVTT100_SetPower Lib "HVTT100.dll" (ByVal iNumber As Integer, ByVal bPower As Boolean) As Integer
    '--ＢＳで使用--
    Public Declare Function HVTBT200_SetPower Lib "HVTBT200.dll" (ByVal iNumber As Integer, ByVal bPower As Boolean) As Integer
    '--ＢＳ、ＴＩ用--
    Public Declare Function HVTT100_SetChannel Lib "HVTT100.dll" (ByVal iNumber As Integer, ByVal iChannel As Integer) As Integer
    '--ＢＳ、ＴＩ用--
    Public Declare Function HVTBT200_SetChannel Lib "HVTBT200.dll" (ByVal iNumber As Integer, ByVal iChannel As Integer) As Integer
    '--USB赤外線リモコン用（学習したコードを送信）--
    Public Declare Function USB_IR_Send Lib "USB_IR_Library.dll" (ByVal sCode As String) As Integer

End Class
