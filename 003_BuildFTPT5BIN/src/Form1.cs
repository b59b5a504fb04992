/*
 * Reads the chosen file and writes program.bin in the same folder: a 4-byte length, two bytes from
 * clsModbus.crc_modbus, then the input bytes as read. Any failure along the way only shows an
 * error message in the label.
 */
using System;
using System.Windows.Forms;
using System.IO;
using ControlliV2;
namespace BuildFTP_T5BIN
{
    public partial class Form1 : Form
    {
        public Form1()
        {
            InitializeComponent();
            LabelText.Text = "Press Button to continue...";
        }
        private void btnConvert_Click(object sender, EventArgs e)
        {
            try
            {
                OpenFileDialog ofdFiles = new OpenFileDialog();
                ofdFiles.Filter = "StratON Application File|APPLI.XTI";
                ofdFiles.Title = "Select a Cursor File";
                if (ofdFiles.ShowDialog() == System.Windows.Forms.DialogResult.OK)
                {
                    byte[] arrIN = File.ReadAllBytes(ofdFiles.FileName);
                    int totalBytes = arrIN.Length;
                    byte[] arrApplSize = new byte[4];
                    // Splits the length into four bytes, most significant first; for example,
                    // 70000 bytes gives 0, 1, 17, 112.
                    arrApplSize[0] = (byte)(totalBytes / 16777216);
                    arrApplSize[1] = (byte)((totalBytes % 16777216) / 65536);
                    arrApplSize[2] = (byte)((totalBytes % 16777216 % 65536) / 256);
                    arrApplSize[3] = (byte)((totalBytes % 16777216 % 65536 % 256)); 
                    // The checksum covers the whole input, and only its first two bytes are
                    // written below.
                    byte[] arrCrc = clsModbus.crc_modbus(arrIN, 0, totalBytes);
                    string filePathOut = Path.Combine(Path.GetDirectoryName(ofdFiles.FileName), "program.bin");
                    // File.Create replaces any program.bin already in that folder.
                    FileStream fwriter = System.IO.File.Create(filePathOut);
                    fwriter.Write(arrApplSize, 0, 4);
                    fwriter.Write(arrCrc, 0, 2);
                    fwriter.Write(arrIN, 0, totalBytes);
                    fwriter.Close(); //close write file stream

                    LabelText.Text = "Conversion Complete! File \"program.bin\" saved in " + filePathOut;
                }
                    
            }
            catch (Exception)
            {
                LabelText.Text = "Conversion Error!";
            }
        }
    }
}
