/*
 * Keeps the ffmpeg path and save folder in two text boxes that persist between runs. Load reads
 * them from a key::value text file, FormClosed writes them back, and drag-and-drop fills them from
 * dropped paths. The constructor wires every handler. The button opens a separate color adjustment
 * window.
 */
using System;
using System.IO;
using System.Text;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace 録画テスト
{
    public partial class Form1
    {
        /// <summary>
        /// Read on load and overwritten on close; its directory is created on close if it is
        /// absent.
        /// </summary>
        private string SetFile = Application.StartupPath + @"\data\TEST1.txt";

        public Form1()
        {
            InitializeComponent();
            Load += new EventHandler(Form1_Load);
            FormClosed += new FormClosedEventHandler(Form1_FormClosed);
            TextBox1.DragEnter += new DragEventHandler(TextBox_DragEnter);
            TextBox2.DragEnter += new DragEventHandler(TextBox_DragEnter);
            TextBox1.DragDrop += new DragEventHandler(TextBox1_DragDrop);
            TextBox2.DragDrop += new DragEventHandler(TextBox2_DragDrop);
            Button1.Click += new EventHandler(Button1_Click);
        }

        // ffmpegパス、保存フォルダを読み込む（本体と共用）
        private void Form1_Load(object sender, EventArgs e)
        {
            if (!File.Exists(SetFile))
                return;
            foreach (string AllLine in File.ReadAllLines(SetFile))
            {
                // A line without "::" yields one element and matches no case, so index 1 is read
                // only for the two known keys; a repeated key keeps its last value.
                switch (Strings.Split(AllLine, "::")[0])
                {
                    case "ffmpegパス":
                        TextBox1.Text = Strings.Split(AllLine, "::")[1];
                        break;
                    case "保存フォルダ":
                        TextBox2.Text = Strings.Split(AllLine, "::")[1];
                        break;
                }
            }
        }

        private void Form1_FormClosed(object sender, FormClosedEventArgs e)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(SetFile));
            // Overwrites the whole file as UTF-8 without a byte order mark, using the same key
            // names Load matches; the numeric values are not saved.
            File.WriteAllText(SetFile, "ffmpegパス::" + TextBox1.Text + "\r\n" + "保存フォルダ::" + TextBox2.Text + "\r\n", new UTF8Encoding(false));
        }

        private void TextBox_DragEnter(object sender, DragEventArgs e)
        {
            // Setting None for anything but files keeps DragDrop from firing for text or other
            // data.
            if (e.Data.GetDataPresent(DataFormats.FileDrop))
                e.Effect = DragDropEffects.Copy;
            else
                e.Effect = DragDropEffects.None;
        }

        private void TextBox1_DragDrop(object sender, DragEventArgs e)
        {
            var files = (string[])e.Data.GetData(DataFormats.FileDrop, false);
            // Only the first dropped path is used, and only when it is an existing file, so a
            // dropped folder is ignored.
            if (File.Exists(files[0]))
                TextBox1.Text = files[0];
        }

        private void TextBox2_DragDrop(object sender, DragEventArgs e)
        {
            var files = (string[])e.Data.GetData(DataFormats.FileDrop, false);
            // Trailing separators are trimmed and then exactly one is added, e.g. C:\rec\\ and
            // C:\rec both become C:\rec\.
            if (Directory.Exists(files[0]))
                TextBox2.Text = files[0].TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
        }

        // 色調整
        private void Button1_Click(object sender, EventArgs e)
        {
            // Each click creates another non-modal window, so several can be open at once.
            var F2 = new Form2();
            F2.Show();
        }
    }
}
