/*
 * xUnit tests drive the color adjustment window through the shared default Form1. Open fills
 * Form1's path boxes and clicks its button, then the tests work on the newest Form2, press its
 * controls and check images, files and values. Drop and the first test call private handlers by
 * name through reflection, so renaming those handlers breaks the tests at run time. Each test
 * closes both forms in finally, and closing Form1 rewrites its settings file with the test's
 * values.
 */
using System;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace 録画テスト.Tests
{
    public class Form2Tests
    {
        // 録画テスト の Form1 に ffmpeg と保存フォルダを設定して 色調整 を開く
        static Form2 Open(string folder)
        {
            // The default instance is reused while it is not disposed; closing a shown form
            // disposes it, so each test normally gets a fresh Form1.
            var f1 = My.MyProject.Forms.Form1;
            f1.Show();
            f1.TextBox1.Text = "/usr/bin/ffmpeg";
            f1.TextBox2.Text = folder;
            f1.Button1.PerformClick();
            // Each click adds a new Form2, so the last open one is the window just created.
            return Application.OpenForms.OfType<Form2>().Last();
        }

        static void Drop(Form2 f2, string file)
        {
            var data = new DataObject(DataFormats.FileDrop, new[] { file });
            // Calls the handler directly, skipping DragEnter and any real drag operation.
            typeof(Form2).GetMethod("Form2_DragDrop", BindingFlags.NonPublic | BindingFlags.Instance)
                .Invoke(f2, new object[] { f2, new DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy) });
        }

        [Fact]
        public void ComparisonImages_AreMadeByFfmpegAndFollowTheSlider()
        {
            // A unique temp folder ending in a separator, the same shape TextBox2_DragDrop
            // produces.
            var folder = Path.Combine(Path.GetTempPath(), "rokuga_test_" + Guid.NewGuid().ToString("N")) + "/";
            Directory.CreateDirectory(folder);
            var image = folder + "shot.png";
            using (var bmp = new Bitmap(8, 8)) bmp.Save(image);
            var f2 = Open(folder);
            try
            {
                Drop(f2, image);
                // No comparison image exists before the button is pressed.
                Assert.Null(f2.PictureBox2.BackgroundImage);
                f2.Button1.PerformClick();
                // The button is expected to write 61 temp_ files beside the source image, show
                // one, and then disable itself.
                Assert.Equal(61, Directory.GetFiles(folder, "temp_*_shot.png").Length);
                Assert.NotNull(f2.PictureBox2.BackgroundImage);
                Assert.False(f2.Button1.Enabled);

                f2.TrackBar1.Value = 40;
                // Setting Value does not raise Scroll, so the handler is invoked by hand.
                typeof(Form2).GetMethod("TrackBar1_Scroll", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(f2, new object[] { f2, EventArgs.Empty });
                // Slider position 40 is expected to give brightness 0.10.
                Assert.Equal(0.10m, f2.NumericUpDown13.Value);
                Assert.NotNull(f2.PictureBox2.BackgroundImage);
            }
            finally
            {
                f2.Close();
                My.MyProject.Forms.Form1.Close();
            }
            // Closing Form2 is expected to delete every temp_ file it made.
            Assert.Empty(Directory.GetFiles(folder, "temp_*"));
        }

        [Fact]
        public void WithoutASaveFolder_ASecondPictureIsTakenAndClosingWorks()
        {
            var folder = Path.Combine(Path.GetTempPath(), "rokuga_test_" + Guid.NewGuid().ToString("N")) + "/";
            Directory.CreateDirectory(folder);
            using (var bmp = new Bitmap(8, 8)) { bmp.Save(folder + "a.png"); bmp.Save(folder + "b.png"); }
            // An empty save folder is the case under test; the second drop must still replace the
            // first.
            var f2 = Open("");
            try
            {
                Drop(f2, folder + "a.png");
                Drop(f2, folder + "b.png");
                Assert.Equal(folder + "b.png", f2.TextBox10.Text);
            }
            finally
            {
                f2.Close();
                My.MyProject.Forms.Form1.Close();
            }
        }

        [Fact]
        public void Opening_WithValuesAboveTheOldSliderRange_ShowsThem()
        {
            var f1 = My.MyProject.Forms.Form1;
            f1.Show();
            // Set on Form1 before opening, since Form2 is expected to copy these values when it
            // opens.
            f1.NumericUpDown13.Value = 0.25m;
            f1.NumericUpDown11.Value = 1.25m;
            var f2 = Open(Path.GetTempPath());
            try
            {
                Assert.Equal(new[] { 0.25m, 1.25m }, new[] { f2.NumericUpDown13.Value, f2.NumericUpDown11.Value });
                // Brightness 0.25 and saturation 1.25 are both expected at slider position 55, so
                // switching to saturation leaves the slider where it is.
                Assert.Equal(55, f2.TrackBar1.Value);
                f2.RadioButton2.PerformClick();
                Assert.Equal(55, f2.TrackBar1.Value);
            }
            finally
            {
                f2.Close();
                f1.Close();
            }
        }

        [Fact]
        public void SettingsReflect_CopiesTheFourValuesIntoForm1()
        {
            var f2 = Open(Path.GetTempPath());
            try
            {
                // Each radio button is clicked before its matching value is set.
                f2.RadioButton1.PerformClick(); f2.NumericUpDown13.Value = -0.2m;
                f2.RadioButton2.PerformClick(); f2.NumericUpDown11.Value = 1.1m;
                f2.RadioButton3.PerformClick(); f2.NumericUpDown12.Value = 0.9m;
                f2.RadioButton4.PerformClick(); f2.NumericUpDown10.Value = 1.25m;
                // Button2 is expected to copy all four values back into Form1.
                f2.Button2.PerformClick();
                var f1 = My.MyProject.Forms.Form1;
                Assert.Equal(new[] { -0.2m, 1.1m, 0.9m, 1.25m }, new[] { f1.NumericUpDown13.Value, f1.NumericUpDown11.Value, f1.NumericUpDown12.Value, f1.NumericUpDown10.Value });
            }
            finally
            {
                f2.Close();
                My.MyProject.Forms.Form1.Close();
            }
        }
    }
}
