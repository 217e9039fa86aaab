'iEPG補助：キー操作は Form2 にカーソルを乗せると止まり、リセットで消える
Public Class IepgTests
    <Fact>
    Public Sub KeyMacroShowsForm2AndStopsWhenTheMouseIsOverIt_ResetClearsTheGrids()
        Clean()
        ' The key macro is switched on with two second values and a step list whose entries are
        ' separated by full-width spaces and commas.
        Settings("WELLAREL-T100", {"ＮＨＫ総合"}, {}, "[キー操作]:True", "[キー操作秒1]:1", "[キー操作秒2]:0.3", "[iPEG操作1]:ENTER_0　,　TAB_3　,　")
        Reservations(Reservation("地", 1, Tomorrow(10), 30, "番組"))
        Dim f = Start()
        Try
            Dim seen As Form2 = Nothing
            ' A 200 ms timer watches for Form2 while Button8 runs the macro. As soon as Form2
            ' appears, the timer stops itself and moves the mouse over Label1, which must cancel
            ' the macro, dispose Form2 and show the main form again.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   seen = Application.OpenForms.OfType(Of Form2)().FirstOrDefault()
                                   If seen IsNot Nothing Then t.Stop() : Run(seen, "Label1_MouseMove", seen.Label1, New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0))
                               End Sub
            Pick(f, f.YoyakuList, 0)
            t.Start()
            Press(f.Button8)
            Assert.NotNull(seen)
            Assert.True(f.canceled)
            Assert.True(seen.IsDisposed)
            Assert.True(f.Visible)
            ' The grid's first row holds TAB and 3, taken from the saved step list.
            Assert.Equal({"TAB", "3"}, {f.DGrid_hyo(0, 0).Value, f.DGrid_hyo(1, 0).Value})

            '回数が数でないとき：エラーを出し、Form2 を閉じて画面を戻す
            f.DGrid_hyo(1, 0).Value = "x"
            ' OK is queued for the error message that the count "x" causes.
            Answer(DialogResult.OK)
            Pick(f, f.YoyakuList, 0)
            Press(f.Button8)
            Assert.True(f.Visible)
            Assert.Empty(Application.OpenForms.OfType(Of Form2)())

            ' Confirming the reset with Yes turns automatic iEPG off and leaves the grid with a
            ' single row.
            Answer(DialogResult.Yes)
            Press(f.Button9)
            Assert.False(f.iepg_auto.Checked)
            Assert.Equal(1, f.DGrid_hyo.Rows.Count)
        Finally
            Finish(f)
        End Try
    End Sub
End Class
