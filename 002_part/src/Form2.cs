/*
 * Previews ffmpeg's eq filter (brightness, saturation, contrast, gamma) on a still image dropped
 * onto the form, and renders one output image per slider step. The radio buttons pick which of the
 * four values the trackbar drives. Button1_Click runs ffmpeg 61 times to write the step images
 * into douga_path. gazou_go and botan_loc find those images again by rebuilding the same file name
 * from the four values, so the three name-building expressions must stay identical. The images are
 * deleted when the form closes or a new source is dropped, and Button2 copies the four values back
 * to Form1.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace 録画テスト
{
    public partial class Form2
    {
        /// <summary>
        /// Handlers are attached and load_hantei is cleared before InitializeComponent. While the
        /// designer sets the initial values, the NumericUpDown handlers move the trackbar, but
        /// TrackBar1_Scroll does not write back.
        /// </summary>
        public Form2()
        {
            FormClosed += new FormClosedEventHandler(Form2_FormClosed);
            DragEnter += new DragEventHandler(Form2_DragEnter);
            DragDrop += new DragEventHandler(Form2_DragDrop);
            Load += new EventHandler(Form2_Load);
            // Both paths are read once, when the form is built. Later edits on Form1 are not seen
            // until a new Form2 is created.
            ffmpeg_path = My.MyProject.Forms.Form1.TextBox1.Text;
            douga_path = My.MyProject.Forms.Form1.TextBox2.Text;
            load_hantei = false;
            InitializeComponent();
        }

        private string ffmpeg_path;
        private string douga_path;
        private bool load_hantei;

        private void Form2_Load(object sender, EventArgs e)
        {
            // Each assignment fires its ValueChanged handler, which moves the trackbar. Because
            // load_hantei is still false, nothing is written back and no preview is loaded yet.
            NumericUpDown13.Value = My.MyProject.Forms.Form1.NumericUpDown13.Value;
            NumericUpDown11.Value = My.MyProject.Forms.Form1.NumericUpDown11.Value;
            NumericUpDown12.Value = My.MyProject.Forms.Form1.NumericUpDown12.Value;
            NumericUpDown10.Value = My.MyProject.Forms.Form1.NumericUpDown10.Value;
            load_hantei = true;
            // PerformClick checks RadioButton1 and raises Click, which is the event wired to
            // RadioButton1_CheckedChanged. That sets the initial slider, the enabled box, the
            // preview and the state of Button1.
            RadioButton1.PerformClick();
        }



        /// <summary>
        /// Shared Click handler for all four radio buttons. Only the selected parameter's box stays
        /// editable, and the trackbar is set to that value's step. Setting TrackBar1.Value can
        /// itself call TrackBar1_Scroll when the value changes.
        /// </summary>
        private void RadioButton1_CheckedChanged(object sender, EventArgs e)
        {
            if (RadioButton1.Checked)
            {
                TrackBar1.Minimum = 0;
                TrackBar1.Maximum = 60;
                // Brightness runs from -0.30 to 0.30 in steps of 0.01, mapped onto 0..60; for
                // example 0.05 / 0.01 + 30 = 35.
                TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown13.Value) / 0.01d + 30);
                NumericUpDown13.Enabled = true;
                NumericUpDown11.Enabled = false;
                NumericUpDown12.Enabled = false;
                NumericUpDown10.Enabled = false;
            }
            else if (RadioButton2.Checked)
            {
                TrackBar1.Minimum = 0;
                TrackBar1.Maximum = 60;
                // The other three values run from 0.70 to 1.30, mapped onto 0..60; for example
                // 1.00 / 0.01 - 70 = 30.
                TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown11.Value) / 0.01d - 70);
                NumericUpDown13.Enabled = false;
                NumericUpDown11.Enabled = true;
                NumericUpDown12.Enabled = false;
                NumericUpDown10.Enabled = false;
            }
            else if (RadioButton3.Checked)
            {
                TrackBar1.Minimum = 0;
                TrackBar1.Maximum = 60;
                TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown12.Value) / 0.01d - 70);
                NumericUpDown13.Enabled = false;
                NumericUpDown11.Enabled = false;
                NumericUpDown12.Enabled = true;
                NumericUpDown10.Enabled = false;
            }
            else if (RadioButton4.Checked)
            {
                TrackBar1.Minimum = 0;
                TrackBar1.Maximum = 60;
                TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown10.Value) / 0.01d - 70);
                NumericUpDown13.Enabled = false;
                NumericUpDown11.Enabled = false;
                NumericUpDown12.Enabled = false;
                NumericUpDown10.Enabled = true;
            }
            gazou_go();
            botan_loc();
        }


        /// <summary>
        /// These four handlers copy a box's value onto the slider. The write-back in
        /// TrackBar1_Scroll ends the loop, because neither control raises ValueChanged again for an
        /// unchanged value.
        /// </summary>
        private void NumericUpDown13_ValueChanged(object sender, EventArgs e)
        {
            TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown13.Value) / 0.01d + 30);
        }

        private void NumericUpDown11_ValueChanged(object sender, EventArgs e)
        {
            TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown11.Value) / 0.01d - 70);
        }

        private void NumericUpDown12_ValueChanged(object sender, EventArgs e)
        {
            TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown12.Value) / 0.01d - 70);
        }

        private void NumericUpDown10_ValueChanged(object sender, EventArgs e)
        {
            TrackBar1.Value = (int)Math.Round(Convert.ToDouble(NumericUpDown10.Value) / 0.01d - 70);
        }

        /// <summary>
        /// Wired to ValueChanged, not Scroll, so it also runs when code sets the value. This is the
        /// inverse of the mappings above: step 35 gives brightness -0.30 + 0.35 = 0.05, and step 30
        /// gives 1.00 for the others.
        /// </summary>
        private void TrackBar1_Scroll(object sender, EventArgs e)
        {
            if (load_hantei)
            {
                if (RadioButton1.Checked)
                    NumericUpDown13.Value = new decimal(-0.30d + 0.01d * TrackBar1.Value);
                else if (RadioButton2.Checked)
                    NumericUpDown11.Value = new decimal(0.70d + 0.01d * TrackBar1.Value);
                else if (RadioButton3.Checked)
                    NumericUpDown12.Value = new decimal(0.70d + 0.01d * TrackBar1.Value);
                else if (RadioButton4.Checked)
                    NumericUpDown10.Value = new decimal(0.70d + 0.01d * TrackBar1.Value);
                // Shows the step image for the new value if Button1_Click has already rendered it.
                gazou_go();
            }
        }

        /// <summary>
        /// Checks run in order, and only the first failing one is reported. Generation refuses to
        /// start while any ffmpeg or ffplay process exists, because completion is detected by
        /// process name below.
        /// </summary>
        private void Button1_Click(object sender, EventArgs e)
        {
            string mozi;
            if (!File.Exists(TextBox10.Text))
                MessageBox.Show(this, "元画像がありません！");
            else if (!File.Exists(ffmpeg_path))
                MessageBox.Show(this, "ffmpeg.exe がありません！（録画テストで設定を）");
            else if (!Directory.Exists(douga_path))
                MessageBox.Show(this, "保存フォルダがありません！（録画テストで設定を）");
            else if (Process.GetProcessesByName("ffmpeg").Length > 0)
                MessageBox.Show(this, "動作中の ffmpeg があります！");
            else if (Process.GetProcessesByName("ffplay").Length > 0)
                MessageBox.Show(this, "動作中の ffplay があります！");
            else
            {
                Cursor = Cursors.WaitCursor;
                // Disabling the form blocks input during the DoEvents calls below, so the settings
                // cannot change mid-run.
                Enabled = false;
                byte hindo_su = 60;
                float brightness = Convert.ToSingle(NumericUpDown13.Value);
                float saturation = Convert.ToSingle(NumericUpDown11.Value);
                float contrast = Convert.ToSingle(NumericUpDown12.Value);
                float gamma = Convert.ToSingle(NumericUpDown10.Value);
                ProgressBar1.Maximum = hindo_su;
                ProgressBar1.Value = 0;
                ProgressBar1.Visible = true;
                mozi = "temp_" + brightness.ToString("0.00") + saturation.ToString("0.00") + contrast.ToString("0.00") + gamma.ToString("0.00") + "_" + Path.GetFileNameWithoutExtension(TextBox10.Text) + Path.GetExtension(TextBox10.Text);
                // i goes 0..60 inclusive, giving 61 files. Only the selected parameter is stepped;
                // the other three keep their current box values.
                for (byte i = 0; i <= hindo_su; i++)
                {
                    ProgressBar1.Value = i;
                    if (RadioButton1.Checked)
                        brightness = (float)(-0.30d + 0.01d * i);
                    else if (RadioButton2.Checked)
                        saturation = (float)(0.70d + 0.01d * i);
                    else if (RadioButton3.Checked)
                        contrast = (float)(0.70d + 0.01d * i);
                    else if (RadioButton4.Checked)
                        gamma = (float)(0.70d + 0.01d * i);
                    // For example brightness 0.05 with the others at 1.00 and source shot.png
                    // gives temp_0.051.001.001.00_shot.png. douga_path is joined without a
                    // separator, so the file lands inside that folder only when the path ends with
                    // one.
                    mozi = "temp_" + brightness.ToString("0.00") + saturation.ToString("0.00") + contrast.ToString("0.00") + gamma.ToString("0.00") + "_" + Path.GetFileNameWithoutExtension(TextBox10.Text) + Path.GetExtension(TextBox10.Text);
                    string ffmpeg_mozi = "-y -i \"" + TextBox10.Text + "\" -vf eq=brightness=" + brightness + ":saturation=" + saturation + ":contrast=" + contrast + ":gamma=" + gamma + " \"" + douga_path + mozi + "\"";
                    // Existing step images are not rendered again, so a second run only fills in
                    // the gaps.
                    if (!File.Exists(douga_path + mozi))
                    {
                        var proStartInfo = new ProcessStartInfo();
                        proStartInfo.FileName = ffmpeg_path;
                        proStartInfo.Arguments = ffmpeg_mozi;
                        proStartInfo.CreateNoWindow = false; // 新しいウィンドウが開く場合の引数。WindowStyle設定時はfalseでうまくいく
                        proStartInfo.WindowStyle = ProcessWindowStyle.Hidden; // コンソール未表示
                        Process.Start(proStartInfo)?.Dispose();
                        // The process handle is released at once. Completion is polled by name
                        // every 333 ms for at most 10 polls, about 3.3 s, before moving to the
                        // next step whether or not ffmpeg has finished.
                        for (byte j = 0; j <= 9; j++)
                        {
                            System.Threading.Thread.Sleep(333);
                            // DoEvents keeps the progress bar and window repainting while this
                            // thread sleeps.
                            Application.DoEvents();
                            if (Process.GetProcessesByName("ffmpeg").Length == 0)
                                break;
                        }
                    }
                }
                ProgressBar1.Value = 0;
                ProgressBar1.Visible = false;
                gazou_go();
                botan_loc();
                My.MyProject.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk);
                Cursor = Cursors.Default;
                Enabled = true;
            }
        }

        /// <summary>
        /// The previous preview is detached and disposed before a new one is loaded. The file name
        /// is built from the decimal box values with the same "0.00" format as in Button1_Click.
        /// </summary>
        private void gazou_go()
        {
            var mae = PictureBox2.BackgroundImage;
            PictureBox2.BackgroundImage = null;
            mae?.Dispose();
            if (File.Exists(TextBox10.Text))
            {
                string hozon_mozi = douga_path + "temp_" + NumericUpDown13.Value.ToString("0.00") + NumericUpDown11.Value.ToString("0.00") + NumericUpDown12.Value.ToString("0.00") + NumericUpDown10.Value.ToString("0.00") + "_" + Path.GetFileNameWithoutExtension(TextBox10.Text) + Path.GetExtension(TextBox10.Text);
                if (File.Exists(hozon_mozi))
                {
                    var gazou = Image.FromFile(hozon_mozi);
                    // The image is copied into a new Bitmap and the loaded one disposed, which
                    // releases the lock Image.FromFile holds on the file. This lets gazou_kesu
                    // delete it later.
                    PictureBox2.BackgroundImage = new Bitmap(gazou);
                    gazou.Dispose();
                }
            }
        }

        /// <summary>
        /// Button1 is enabled as soon as any of the 61 step images for the selected parameter is
        /// missing, and disabled only when all exist. The names are rebuilt exactly as in
        /// Button1_Click.
        /// </summary>
        private void botan_loc()
        {
            byte hindo_su = 60;
            float brightness = Convert.ToSingle(NumericUpDown13.Value);
            float saturation = Convert.ToSingle(NumericUpDown11.Value);
            float contrast = Convert.ToSingle(NumericUpDown12.Value);
            float gamma = Convert.ToSingle(NumericUpDown10.Value);
            string hozon_mozi;
            for (byte i = 0; i <= hindo_su; i++)
            {
                if (RadioButton1.Checked)
                    brightness = (float)(-0.30d + 0.01d * i);
                else if (RadioButton2.Checked)
                    saturation = (float)(0.70d + 0.01d * i);
                else if (RadioButton3.Checked)
                    contrast = (float)(0.70d + 0.01d * i);
                else if (RadioButton4.Checked)
                    gamma = (float)(0.70d + 0.01d * i);
                hozon_mozi = "temp_" + brightness.ToString("0.00") + saturation.ToString("0.00") + contrast.ToString("0.00") + gamma.ToString("0.00") + "_" + Path.GetFileNameWithoutExtension(TextBox10.Text) + Path.GetExtension(TextBox10.Text);
                if (!File.Exists(douga_path + hozon_mozi))
                {
                    Button1.Enabled = true;
                    return;
                }
            }
            Button1.Enabled = false;
        }

        private void Form2_FormClosed(object sender, FormClosedEventArgs e)
        {
            gazou_kesu();
        }

        /// <summary>
        /// Deletes every temp_*_&lt;name&gt;&lt;ext&gt; file for the current source in douga_path.
        /// It does nothing if the source file or the folder is gone.
        /// </summary>
        private void gazou_kesu()
        {
            if (File.Exists(TextBox10.Text) && Directory.Exists(douga_path))
            {
                // The pattern also matches step images of other sources that share the same file
                // name.
                foreach (string gazou_path in Directory.GetFiles(douga_path, "temp_*_" + Path.GetFileNameWithoutExtension(TextBox10.Text) + Path.GetExtension(TextBox10.Text)))
                    File.Delete(gazou_path);
            }
        }

        private void Form2_DragEnter(object sender, DragEventArgs e)
        {
            if (e.Data.GetDataPresent(DataFormats.FileDrop))
                e.Effect = DragDropEffects.Copy;
            else
            {
                e.Effect = DragDropEffects.None;
            }
        }

        /// <summary>
        /// Only the first dropped path is used; a path that is not an existing file just refreshes
        /// the preview and button.
        /// </summary>
        private void Form2_DragDrop(object sender, DragEventArgs e)
        {
            try
            {
                var dobo = (string[])e.Data.GetData(DataFormats.FileDrop, false);
                if (File.Exists(dobo[0]))
                {
                    // Must run before TextBox10 changes, because the delete pattern is built from
                    // the old source name.
                    gazou_kesu();
                    TextBox10.Text = dobo[0];
                    Button1.Enabled = true;
                    // If the file is not a loadable image this throws. The message box shows the
                    // error, while TextBox10 keeps the new path and its old step images are
                    // already deleted.
                    var gazou = Image.FromFile(dobo[0]);
                    PictureBox1.BackgroundImage = new Bitmap(gazou);
                    gazou.Dispose();
                }
                gazou_go();
                botan_loc();
            }
            catch (Exception ex)
            {
                MessageBox.Show(this, ex.Message);
            }
        }

        /// <summary>
        /// Writes the four values into Form1's boxes. Nothing else is sent, and the form stays
        /// open.
        /// </summary>
        private void Button2_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.Form1.NumericUpDown13.Value = NumericUpDown13.Value;
            My.MyProject.Forms.Form1.NumericUpDown11.Value = NumericUpDown11.Value;
            My.MyProject.Forms.Form1.NumericUpDown12.Value = NumericUpDown12.Value;
            My.MyProject.Forms.Form1.NumericUpDown10.Value = NumericUpDown10.Value;
        }
    }
}
