/*
 * Starts the app on the shared default Form1; closing that form ends Run.
 */
using System;
using System.Windows.Forms;

namespace 録画テスト
{
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.Run(My.MyProject.Forms.Form1);
        }
    }
}
