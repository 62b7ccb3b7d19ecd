using System;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using CADEngine.NET;
using Xunit;

namespace Engine.Tests
{
    public class PrintTests : CadTestBase
    {
        /// <summary>
        /// Plays the user at the print dialog: once the preview is up it points the print job at a
        /// file, presses Print, answers OK and Yes to the dialogs that follow, then closes.
        /// </summary>
        private sealed class PrintUser
        {
            private readonly string m_File;
            private readonly Timer m_Timer = new Timer();
            private bool m_Printed;
            private int m_Ticks;
            public bool Closed;

            public PrintUser(string file)
            {
                m_File = file;
                m_Timer.Interval = 300;
                m_Timer.Tick += OnTick;
                m_Timer.Start();
            }

            private void OnTick(object sender, EventArgs e)
            {
                Console.WriteLine("tick " + string.Join(",", Application.OpenForms.Cast<Form>().Select(x => x.GetType().Name + ":" + x.Modal + ":" + x.Visible)));
                foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
                {
                    PrintDlg dlg = f as PrintDlg;
                    if (dlg == null)
                    {
                        if (f.Modal)
                            f.DialogResult = f.GetType().Name.Contains("MessageBox") ? DialogResult.Yes : DialogResult.OK;
                    }
                    else if (!m_Printed && dlg.Visible && ++m_Ticks > 3)
                    {
                        m_Printed = true;
                        dlg.printDocument.PrinterSettings.PrintToFile = true;
                        dlg.printDocument.PrinterSettings.PrintFileName = m_File;
                        ToolStripButton print = (ToolStripButton)typeof(PrintDlg)
                            .GetField("PrintButton", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(dlg);
                        // clicked after this tick, so the timer goes on answering the dialogs
                        dlg.BeginInvoke((MethodInvoker)delegate
                        {
                            try { var bmp = new System.Drawing.Bitmap(800, 600); var g = System.Drawing.Graphics.FromImage(bmp); typeof(PrintDlg).GetMethod("PictureBox1_Paint", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(dlg, new object[] { null, new PaintEventArgs(g, new System.Drawing.Rectangle(0,0,800,600)) }); } catch (Exception ex) { Console.WriteLine(ex); }
                            Console.WriteLine("tiles " + dlg.m_DB.m_TileMgr.m_TileStore.Count + " ents " + dlg.m_DB.GetEntityCount() + " bounds " + dlg.m_DB.GetBounds().LL().x + "," + dlg.m_DB.GetBounds().UR().x);
                            print.PerformClick();
                            m_Timer.Stop();
                            Closed = true;
                            dlg.Close();
                        });
                    }
                }
            }
        }

        [Fact]
        public void DrawingIsPrintedThroughThePrintDialogToAFile()
        {
            Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "printing needs a CUPS printer (see README)");
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddCircle(2, 2, 3, 2);
            string las = Path.Combine(Dir, "piece.las");
            CAD.SaveLAS(las);
            string ps = Path.Combine(Dir, "piece.ps");

            CAD.SetPrintSetup(false);
            CAD.SetRestorePrintFolder(string.Empty);
            PrintUser user = new PrintUser(ps);
            CAD.PrintFile(las);

            Assert.True(user.Closed);
            Assert.True(File.Exists(ps));
            File.Copy(ps, "/tmp/eng/last.ps", true);
            string text = File.ReadAllText(ps);
            Assert.StartsWith("%!PS", text);
            Assert.Contains("%%Pages: 1", text);
        }
    }
}
