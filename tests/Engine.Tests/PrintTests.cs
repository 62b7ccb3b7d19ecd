/*
 * Runs a whole print: the drawing is saved as LAS, PrintFile opens the print dialog, and
 * PrintUser, a WinForms timer on the test thread, acts as the user until the job is written to a
 * PostScript file that the test reads. The file must have the PostScript header, one page, and the
 * 4 inch line stroked 288 points long.
 */
using System;
using System.Drawing.Printing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Text.RegularExpressions;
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
            /// <summary>
            /// A WinForms timer: its ticks run on this thread through whatever message loop is
            /// active, including the dialog's.
            /// </summary>
            private readonly Timer m_Timer = new Timer();
            private bool m_Printed;
            private int m_Ticks;
            /// <summary>
            /// Set inside the click delegate and read by the test after PrintFile returns.
            /// </summary>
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
                // The open forms are copied to a list first, since forms close during the loop.
                foreach (Form f in Application.OpenForms.Cast<Form>().ToList())
                {
                    PrintDlg dlg = f as PrintDlg;
                    if (dlg == null)
                    {
                        // Setting DialogResult on a modal form closes it; message boxes get Yes,
                        // other dialogs OK.
                        if (f.Modal)
                            f.DialogResult = f.GetType().Name.Contains("MessageBox") ? DialogResult.Yes : DialogResult.OK;
                    }
                    else if (!m_Printed && dlg.Visible && ++m_Ticks > 3)
                    {
                        m_Printed = true;
                        // Sends the job to the given file in place of a printer.
                        dlg.printDocument.PrinterSettings.PrintToFile = true;
                        dlg.printDocument.PrinterSettings.PrintFileName = m_File;
                        // PrintButton is a private field of PrintDlg, reached by reflection.
                        ToolStripButton print = (ToolStripButton)typeof(PrintDlg)
                            .GetField("PrintButton", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(dlg);
                        // clicked after this tick, so the timer goes on answering the dialogs
                        dlg.BeginInvoke((MethodInvoker)delegate
                        {
                            print.PerformClick();
                            // Stop comes after PerformClick, so the timer keeps running while the
                            // dialogs the click opens are up.
                            m_Timer.Stop();
                            Closed = true;
                            dlg.Close();
                        });
                    }
                }
            }
        }

        private static double Number(string s)
        {
            // The PostScript numbers use a point as decimal separator whatever the thread culture.
            return double.Parse(s, CultureInfo.InvariantCulture);
        }

        [Fact]
        public void DrawingIsPrintedThroughThePrintDialogToAFile()
        {
            // Fails at once with a message when no printer is installed.
            Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "printing needs a CUPS printer (see README)");
            CAD.AddLine(0, 0, 4, 0);
            CAD.AddCircle(2, 2, 3, 2);
            string las = Path.Combine(Dir, "piece.las");
            CAD.SaveLAS(las);
            string ps = Path.Combine(Dir, "piece.ps");

            CAD.SetPrintSetup(false);
            CAD.SetRestorePrintFolder(string.Empty);
            // The timer starts in the constructor, before PrintFile holds this thread in the
            // dialog.
            PrintUser user = new PrintUser(ps);
            CAD.PrintFile(las);

            Assert.True(user.Closed);
            Assert.True(File.Exists(ps));
            string text = File.ReadAllText(ps);
            Assert.StartsWith("%!PS", text);
            Assert.Contains("%%Pages: 1", text);
            // the 4 inch line at full scale: a stroked path 288 points long
            Match line = Regex.Match(text, @"([\d.]+) ([\d.]+) m ([\d.]+) \2 l S");
            Assert.True(line.Success);
            // 4 inches at 72 points to the inch is 288, compared to one decimal place.
            Assert.Equal(288.0, Number(line.Groups[3].Value) - Number(line.Groups[1].Value), 1);
        }
    }
}
