' Edits the exclusion settings in data\v23_jogai.txt, read and written as code page 932. The first
' line holds the Cut selection and the following lines hold the Jogai text.
Imports System.IO

Public Class Form6
    Dim SetFile As String = Application.StartupPath & "\data\v23_jogai.txt"

    Private Sub Form6_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Cut.SelectedIndex = 0
        If File.Exists(SetFile) = True Then
            Dim sr1 As StreamReader = New StreamReader(SetFile, System.Text.Encoding.GetEncoding(932))
            Cut.SelectedItem = sr1.ReadLine()
            Jogai.Text = sr1.ReadToEnd()
            sr1.Close()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim sw = New StreamWriter(SetFile, False, System.Text.Encoding.GetEncoding(932))
        sw.WriteLine(Cut.SelectedItem)
        For Each buff As String In Jogai.Lines
            ' Blank lines are dropped on save, so the list reloads without them.
            If buff <> "" Then sw.WriteLine(buff)
        Next
        sw.Close()
        Me.Close()
    End Sub

End Class
