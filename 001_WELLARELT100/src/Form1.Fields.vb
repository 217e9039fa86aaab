' Holds the form's shared state (a version caption, data file paths, a channel number, two
' ten-slot string arrays and flags) and releases designer components on disposal.
Partial Public Class Form1
    Inherits Form

    Private Ver As String = "地デジチューナー WELLAREL-T100 制御ソフト　ver 3.9"

    ''' <summary>
    ''' Every file path below is built from the executable's folder when the form is created.
    ''' </summary>
    Private DefDir As String = Application.StartupPath & "\data"
    Private Cache1 As String = DefDir & "\v25_Cache.txt"
    Private Cache2 As String = DefDir & "\v25_Yoyaku.txt"
    Private SetFile0 As String = DefDir & "\v25_Set.txt"
    Private SetFile1 As String = DefDir & "\v35_Set.txt"

    Private ChNo As Byte = 1

    Private Ken_No1 As String = "23"
    Private Ken_No2 As String = "23"

    ''' <summary>
    ''' (9) is the upper bound, so each array holds ten entries, 0 through 9.
    ''' </summary>
    Public A(9) As String
    Public B(9) As String

    Public canceled As Boolean = False
    Private IR_hantei As Byte = 0
    Private BS_TI As Boolean = False
    Private ffmpeg_hantei As Byte = 0
    Private task_hantei As String = ""
    Private testo As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        ' Finally guarantees the base form is disposed even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
