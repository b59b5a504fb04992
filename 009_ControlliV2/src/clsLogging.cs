/*
 * Writes timestamped log messages to two files, log1.txt and log2.txt, used in turn so that disk
 * use stays near twice the size limit. Each message is also passed to an optional callback.
 * setFilename picks the starting file from the current sizes, so setFileMaxDim must be called
 * before it for a new limit to affect that choice. addMessage switches files and deletes the other
 * one whenever the active file grows past the limit. Two static helpers convert bytes to and from
 * hex text.
 */
using System;
using System.IO;

namespace ControlliV2
{
    public class clsLogging
    {

        private String mFile1 = "";
        private String mFile2 = "";
        /// <summary>
        /// true means log1.txt receives new messages, and false means log2.txt.
        /// </summary>
        private Boolean mFile1used = true;
        public delegate void logCallback(String msg);
        logCallback mCallBack = null;

        #region file & filters
        /// <summary>
        /// Size limit in bytes for the active file.
        /// </summary>
        private long maxFileDim = 10000000;

        public void setFileMaxDim(long maxdim)
        {
            maxFileDim = maxdim;
        }


        public void setFilename(String filepath)
        {
            mFile1 = Path.Combine(filepath, "log1.txt");
            mFile2 = Path.Combine(filepath, "log2.txt");
            long dimway1, dimway2;
            dimway1 = getFileDim(mFile1);
            if (dimway1 > maxFileDim)
            {
                //se il file1 è più grande di quanto permesso, verifico se lo è anche il file2 
                //e, in caso, ne sovrascriverò uno qualsiasi
                dimway2 = getFileDim(mFile2);
                if (dimway2 > maxFileDim)
                {
                    // When both files are over the limit, the more recently written one is deleted
                    // and becomes the active file, and the older one is kept.
                    if (isFileWriteRecent(mFile1, mFile2))
                    {
                        mFile1used = false;
                        File.Delete(mFile2);
                    }
                    else
                    {
                        mFile1used = true;
                        File.Delete(mFile1);
                    }
                }
                else
                {
                    //se il file2 non è più grande, ci scrivo io
                    mFile1used = false;
                }
            }
            else
            {
                //se il file1 non è più grande, ci scrivo io
                mFile1used = true;
            }
        }

        public void setCallback(logCallback f_call_back)
        {
            mCallBack = f_call_back;
        }

        public void addMessage(String msg)
        {
            String fullmsg;

            //svuoto il file 2 quando il file 1 si riempie e viceversa

            DateTime dt = DateTime.Now;

            // Produces text such as "[dd/MM/yyyy HH:mm:ss.045] : msg" followed by a newline. The
            // callback receives the same text.
            fullmsg = String.Format("[{0}.{1:d3}] : {2}{3}",
                    dt.ToString("dd/MM/yyyy HH:mm:ss"),
                    dt.Millisecond,
                    msg,
                    Environment.NewLine);

            if (mCallBack != null)
                mCallBack(fullmsg);

            // Until setFilename has been called, mFile1 is empty and messages only reach the
            // callback.
            if (mFile1.Length > 0)
            {

                if (mFile1used)
                {
                    File.AppendAllText(mFile1, fullmsg);

                    // The size is checked after appending, so a file can pass the limit by up to
                    // one message before logging switches. The other file is deleted and recreated
                    // by the next AppendAllText.
                    long dimfile = getFileDim(mFile1);
                    if (dimfile > maxFileDim)
                    {
                        mFile1used = false;
                        clearFile(mFile2);
                    }
                }
                else
                {
                    File.AppendAllText(mFile2, fullmsg);

                    long dimfile = getFileDim(mFile2);
                    if (dimfile > maxFileDim)
                    {
                        mFile1used = true;
                        clearFile(mFile1);
                    }
                }
            }
        }

        /// <summary>
        /// Bytes {0x0A, 0xFF} with offset 0 and count 2 give "0A FF", with the trailing space
        /// removed. A count of 0 gives "".
        /// </summary>
        public static String byteArrayToStringHex(byte[] buf, int offset, int count)
        {
            int pos, conta;
            String sret = "";

            pos = 0;
            conta = offset;
            while (pos < count)
            {
                sret += String.Format("{0:X2} ", buf[conta]);
                pos++;
                conta++;
            }
            if (sret.Length == 0)
                return sret;
            return sret.Substring(0, sret.Length - 1);
        }

        /// <summary>
        /// Expects hex digits with no separators: "0AFF" gives {0x0A, 0xFF}. Odd-length text
        /// returns null, so the spaced output of byteArrayToStringHex, such as "0A FF" with length
        /// 5, is not accepted.
        /// </summary>
        public static byte[] stringHexToByteArray(String s)
        {
            if (s.Length % 2 == 0)
            {
                int dimbuf = s.Length / 2;

                byte[] buf = new byte[dimbuf];

                for (int i = 0; i < dimbuf; i++)
                {
                    String sb = s.Substring(i * 2, 2);
                    buf[i] = Byte.Parse(sb, System.Globalization.NumberStyles.HexNumber);
                }
                return buf;
            }
            else
            {
                return null;
            }
        }

        #endregion

        #region private functions
        /// <summary>
        /// Returns -1 for a missing file, so a missing file never counts as over the limit.
        /// </summary>
        private long getFileDim(String filename)
        {
            if (File.Exists(filename))
            {
                long retval;
                FileStream fs;
                fs = File.Open(filename, FileMode.Open, FileAccess.Read);
                retval = fs.Length;
                fs.Close();
                return retval;
            }
            else
                return -1;
        }

        /// <summary>
        /// Equal write times give false.
        /// </summary>
        private Boolean isFileWriteRecent(String f1, String f2)
        {
            //restituisce true quando il secondo file ha scrittura più recente
            if (File.GetLastWriteTime(f1) < File.GetLastWriteTime(f2))
                return true;
            else
                return false;
        }

        private void clearFile(String filename)
        {
            if (File.Exists(filename))
                File.Delete(filename);
        }

        #endregion

    }
}
