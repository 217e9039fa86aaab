/*
 * Holds the application-wide default instances; Forms.Form1 hands out one shared Form1, creating
 * it on first use and again once the previous one has been disposed.
 */
using Microsoft.VisualBasic.Devices;

namespace 録画テスト.My
{
    // Visual Basic の My.Computer と My.Forms（既定のインスタンス）
    internal static class MyProject
    {
        internal static readonly Computer Computer = new Computer();
        internal static readonly MyForms Forms = new MyForms();

        internal sealed class MyForms
        {
            private Form1 m_Form1;

            public Form1 Form1
            {
                get
                {
                    if (m_Form1 == null || m_Form1.IsDisposed)
                        m_Form1 = new Form1();
                    return m_Form1;
                }
            }
        }
    }
}
