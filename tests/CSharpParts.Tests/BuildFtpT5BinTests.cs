/*
 * Drives Form1 through its own button and file dialog, then checks what the conversion writes next
 * to the chosen file. One test covers a success with a known checksum and the other a cancelled
 * dialog. Each test gets a fresh temporary folder, which Dispose removes.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using BuildFTP_T5BIN;
using Xunit;

namespace CSharpParts.Tests
{
    public class BuildFtpT5BinTests : IDisposable
    {
        private readonly string mDir = Path.Combine(Path.GetTempPath(), "bft_" + Guid.NewGuid().ToString("N"));

        public BuildFtpT5BinTests() { Directory.CreateDirectory(mDir); }
        public void Dispose() { Directory.Delete(mDir, true); }

        /// <summary>
        /// Clicks the form's button and answers the file dialog: with a path it types the path and
        /// presses Open, with null it presses Cancel. Returns the label text afterwards.
        /// </summary>
        private static string ClickConvert(string answer)
        {
            string label = null;
            UiThread.Run(() =>
            {
                Form1 form = new Form1();
                form.Show();
                // The timer is started before the click because PerformClick returns only after
                // the click handler has finished, dialog included. The 200 ms ticks poll for the
                // dialog in the meantime.
                Timer timer = new Timer { Interval = 200 };
                timer.Tick += (s, e) =>
                {
                    Form dialog = null;
                    // Any open form other than Form1 is taken as the file dialog.
                    foreach (Form f in Application.OpenForms)
                        if (f != form) dialog = f;
                    // a button clicks only once its dialog shows; until the dialog closes, each tick answers again
                    if (dialog == null || !dialog.Visible) return;
                    if (answer == null)
                    {
                        ((Button)dialog.CancelButton).PerformClick();
                        return;
                    }
                    // The path goes into every editable combo box; DropDownList ones are skipped
                    // because they only take listed items.
                    foreach (Control c in dialog.Controls)
                        if (c.GetType() == typeof(ComboBox) && ((ComboBox)c).DropDownStyle != ComboBoxStyle.DropDownList)
                            c.Text = answer;
                    ((Button)dialog.AcceptButton).PerformClick();
                };
                timer.Start();
                // btnConvert and LabelText are private fields of Form1, so they are reached
                // through reflection.
                Button btn = (Button)typeof(Form1).GetField("btnConvert", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form);
                btn.PerformClick();
                timer.Dispose();
                label = ((Label)typeof(Form1).GetField("LabelText", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(form)).Text;
                form.Close();
            });
            return label;
        }

        [Fact]
        public void Convert_WritesLengthCrcAndData()
        {
            // A Modbus read request whose CRC is known: 01 03 00 00 00 0A -> C5 CD.
            byte[] data = { 0x01, 0x03, 0x00, 0x00, 0x00, 0x0A };
            string xti = Path.Combine(mDir, "APPLI.XTI");
            File.WriteAllBytes(xti, data);

            string label = ClickConvert(xti);

            string bin = Path.Combine(mDir, "program.bin");
            Assert.StartsWith("Conversion Complete!", label);
            // Expected layout: the data length as four big-endian bytes (6 here), then the two CRC
            // bytes, then the six input bytes unchanged.
            Assert.Equal(new byte[] { 0x00, 0x00, 0x00, 0x06, 0xC5, 0xCD, 0x01, 0x03, 0x00, 0x00, 0x00, 0x0A }, File.ReadAllBytes(bin));
        }

        [Fact]
        public void Convert_CancelWritesNothing()
        {
            File.WriteAllBytes(Path.Combine(mDir, "APPLI.XTI"), new byte[] { 1, 2, 3 });

            string label = ClickConvert(null);

            Assert.False(File.Exists(Path.Combine(mDir, "program.bin")));
            // On Cancel nothing is written, and the label keeps the text it shows before any
            // conversion.
            Assert.Equal("Press Button to continue...", label);
        }
    }
}
