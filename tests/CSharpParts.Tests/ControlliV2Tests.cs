using System;
using System.IO;
using System.Text;
using ControlliV2;
using Xunit;

namespace CSharpParts.Tests
{
    public class ControlliV2Tests : IDisposable
    {
        private readonly string mDir = Path.Combine(Path.GetTempPath(), "cv2_" + Guid.NewGuid().ToString("N"));

        public ControlliV2Tests() { Directory.CreateDirectory(mDir); }
        public void Dispose() { Directory.Delete(mDir, true); }

        [Fact]
        public void FileINI_SavesAndLoadsBack()
        {
            DateTime when = new DateTime(2021, 3, 5, 8, 4, 9);
            string file = Path.Combine(mDir, "config.ini");
            clsFileINI ini = new clsFileINI();
            ini.setKey("Seriale", "Porta", "COM3");
            ini.setKey("Seriale", "Baud", clsFileINI.fromInt(9600));
            ini.setKey("Modem", "Attivo", clsFileINI.fromBool(true));
            ini.setKey("Modem", "Ultimo", clsFileINI.fromDateTime(when));
            Assert.True(ini.saveFile(file));
            File.AppendAllText(file, "# commento" + Environment.NewLine + "Timeout = 5 # secondi" + Environment.NewLine);

            clsFileINI back = new clsFileINI();
            Assert.True(back.loadFile(file));

            Assert.Equal("COM3", back.getKey("Seriale", "Porta"));
            Assert.Equal(9600, clsFileINI.toInt(back.getKey("Seriale", "Baud")));
            Assert.True(clsFileINI.toBool(back.getKey("Modem", "Attivo")));
            Assert.Equal(when, clsFileINI.toDateTime(back.getKey("Modem", "Ultimo")));
            Assert.Equal("5", back.getKey("Modem", "Timeout"));
        }

        [Fact]
        public void Logging_RotatesBetweenTwoFiles()
        {
            string log1 = Path.Combine(mDir, "log1.txt"), log2 = Path.Combine(mDir, "log2.txt");
            clsLogging log = new clsLogging();
            log.setFileMaxDim(100);
            log.setFilename(mDir);

            // Each line is about 80 bytes, so every second line fills the active file.
            for (int i = 1; i <= 5; i++)
                log.addMessage("messaggio " + i + " " + new string('x', 40));

            string text1 = File.ReadAllText(log1), text2 = File.ReadAllText(log2);
            Assert.Contains("messaggio 5", text1);
            Assert.DoesNotContain("messaggio 1", text1);
            Assert.Contains("messaggio 3", text2);
            Assert.Contains("messaggio 4", text2);
        }

        [Fact]
        public void CTR_ConvertsDecimalToBytes()
        {
            byte[] buf = new byte[4];

            clsCTR.convertDecimalToByteArray(66051m, buf, 1, 3);

            Assert.Equal(new byte[] { 0x00, 0x01, 0x02, 0x03 }, buf);
        }

        /// <summary>
        /// A decimation table frame (funct 86, struct 52) as its SMS text, the hex of 140 bytes.
        /// </summary>
        private static string TableFrameText(bool breakCrc)
        {
            byte[] dati = new byte[128];
            byte[] pdr = { 0x12, 0x34, 0x56, 0x78, 0x90, 0x12, 0x34 };
            Array.Copy(pdr, dati, 7);
            byte[] dataOraS = { 21, 3, 5, 8, 4 };
            Array.Copy(dataOraS, 0, dati, 7, 5);
            byte[] totVb = { 0x00, 0x01, 0x86, 0xA0 };
            Array.Copy(totVb, 0, dati, 20, 4);
            byte[] dataOraP = { 2, 21, 3, 6, 9, 30 };
            Array.Copy(dataOraP, 0, dati, 60, 6);

            byte[] frame = new byte[140];
            frame[0] = 0x01; frame[1] = 0x02; frame[2] = 0x03;
            frame[4] = 86;
            frame[6] = 52;
            Array.Copy(clsCTR.crc_dnp(dati, 0, 128), 0, frame, 8, 2);
            Array.Copy(dati, 0, frame, 10, 128);
            Array.Copy(clsCTR.crc_dnp(frame, 0, 138), 0, frame, 138, 2);
            if (breakCrc)
                frame[139] ^= 0x01;

            return clsLogging.byteArrayToStringHex(frame, 0, frame.Length).Replace(" ", "");
        }

        [Fact]
        public void CTRsms_DecodesDecimationTableFromSmsText()
        {
            byte[] sms = clsLogging.stringHexToByteArray(TableFrameText(false));

            clsCTRsms.clsCTRsms_table_decf td = Assert.IsType<clsCTRsms.clsCTRsms_table_decf>(new clsCTRsms().decode(sms, 0));

            Assert.Equal("12345678901234", td.pdr.getString());
            Assert.Equal(new DateTime(2021, 3, 5, 8, 4, 0), td.dataoras.getDT());
            Assert.Equal(100000m, td.tot_vb.getDecimalValue());
            Assert.Equal(new byte[] { 2, 21, 3, 6, 9, 30 },
                new[] { td.dataOraP.motivo, td.dataOraP.anno, td.dataOraP.mese, td.dataOraP.giorno, td.dataOraP.ore, td.dataOraP.minuti });
        }

        [Fact]
        public void CTRsms_RefusesFrameWithWrongCrc()
        {
            byte[] sms = clsLogging.stringHexToByteArray(TableFrameText(true));

            Assert.Null(new clsCTRsms().decode(sms, 0));
        }
    }
}
