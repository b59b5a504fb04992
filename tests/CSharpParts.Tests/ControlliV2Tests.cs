/*
 * Checks pieces of ControlliV2: an INI file round trip, log rotation between two files,
 * decimal-to-byte conversion and the decoding of CTR frames given as hex text. FrameText builds
 * every frame input by wrapping a 128-byte data block with the function, the structure and both
 * CRCs. decode must therefore accept these frames unless a CRC byte is altered. Each test works in
 * its own temporary folder, which Dispose deletes.
 */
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
            // A comment line and a key with a trailing comment are appended after the last
            // section. Loading must put Timeout under Modem and strip the comment and the spaces,
            // leaving 5.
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
            // setFilename is given the folder, and log1.txt and log2.txt are expected inside it.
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

            // 66051 is 0x010203, so its three bytes go big-endian into buf[1..3] while buf[0]
            // stays untouched.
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
            // Data block layout as the decoder reads it back: seven digit bytes at 0, five
            // date-time bytes at 7 (seconds read as zero), a four-byte total at 20, and six bytes
            // at 60 starting with the reason code.
            Array.Copy(pdr, dati, 7);
            byte[] dataOraS = { 21, 3, 5, 8, 4 };
            Array.Copy(dataOraS, 0, dati, 7, 5);
            // 0x000186A0 is 100000, the total the test expects back.
            byte[] totVb = { 0x00, 0x01, 0x86, 0xA0 };
            Array.Copy(totVb, 0, dati, 20, 4);
            byte[] dataOraP = { 2, 21, 3, 6, 9, 30 };
            Array.Copy(dataOraP, 0, dati, 60, 6);

            return FrameText(52, dati, breakCrc);
        }

        /// <summary>
        /// A frame of function 86 with the given structure byte around a 128-byte data block, as
        /// its SMS text.
        /// </summary>
        private static string FrameText(byte struttura, byte[] dati, bool breakCrc)
        {
            byte[] frame = new byte[140];
            frame[0] = 0x01; frame[1] = 0x02; frame[2] = 0x03;
            frame[4] = 86;
            frame[6] = struttura;
            // The data CRC goes into bytes 8-9 before the frame CRC is computed, because the frame
            // CRC covers the first 138 bytes, those two included.
            Array.Copy(clsCTR.crc_dnp(dati, 0, 128), 0, frame, 8, 2);
            Array.Copy(dati, 0, frame, 10, 128);
            Array.Copy(clsCTR.crc_dnp(frame, 0, 138), 0, frame, 138, 2);
            // Flipping the low bit of the last byte spoils only the frame CRC, and decode must
            // answer that with null.
            if (breakCrc)
                frame[139] ^= 0x01;

            // Spaces are removed so the string is the plain hex run that stringHexToByteArray
            // reads back into bytes.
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

        /// <summary>
        /// A daily trace (struct 83) of the maximum flow (object 01A3h: qualifier, hour, minute and
        /// a 3-byte value per day) or of the RS diagnostic (object 0C63h: qualifier and a 2-byte
        /// value per day), reference date 15 March 2021 and ofg 6: only the first of the 15 days
        /// holds a value, the others are missing.
        /// </summary>
        [Theory]
        [InlineData(0xA3)]
        [InlineData(0x63)]
        public void CTRsms_DecodesDailyTraceOfMaxFlowAndDiagnostic(byte codice)
        {
            bool qcb = codice == 0xA3;
            int passo = qcb ? 6 : 3;
            byte[] dati = new byte[128];
            // Byte 12 holds ofg, which becomes the hour of the expected item time.
            dati[12] = 6;
            // Bytes 18-19 carry the object code and bytes 20-22 the reference year, month and day;
            // the records start at byte 28.
            dati[18] = qcb ? (byte)0x01 : (byte)0x0C;
            dati[19] = codice;
            dati[20] = 21; dati[21] = 3; dati[22] = 15;
            // Every record is first filled as missing: qualifier 0x10 and all value bytes 0xFF.
            for (int i = 0; i < 15; i++)
            {
                dati[28 + passo * i] = 0x10;
                for (int j = 1; j < passo; j++)
                    dati[28 + passo * i + j] = 0xFF;
            }
            // The first record then gets qualifier 0 and the value 0x012C, which is 300. In the
            // 6-byte form, hour 7 and minute 30 come before the value.
            byte[] primo = qcb ? new byte[] { 0x00, 7, 30, 0x00, 0x01, 0x2C } : new byte[] { 0x00, 0x01, 0x2C };
            Array.Copy(primo, 0, dati, 28, passo);

            byte[] sms = clsLogging.stringHexToByteArray(FrameText(83, dati, false));
            clsCTRsms.clsCTRsms_voluntary v = new clsCTRsms().decode(sms, 0);

            clsCTRsms.clsCTRsms_trace_c.clsObjGiornalieri g = qcb
                ? Assert.IsType<clsCTRsms.clsCTRsms_trace_c_Qcb_max_g>(v).dati
                : Assert.IsType<clsCTRsms.clsCTRsms_trace_c_DiagnRS_g>(v).dati;
            clsCTRsms.clsCTRsms_trace_c.clsObjGiornalieri.clsObjGiornalieriItem item =
                Assert.IsType<clsCTRsms.clsCTRsms_trace_c.clsObjGiornalieri.clsObjGiornalieriItem>(Assert.Single(g.dati_validi));
            // The item time is expected on day 1 of the reference month at the ofg hour, not at
            // the record's own hour and minute.
            Assert.Equal(new DateTime(2021, 3, 1, 6, 0, 0), item.dt);
            Assert.Equal(300m, item.val);
            // Missing records go into neither list.
            Assert.Empty(g.dati_invalidi);
        }
    }
}
