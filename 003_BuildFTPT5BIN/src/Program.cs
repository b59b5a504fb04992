using System;
using System.Windows.Forms;

namespace BuildFTP_T5BIN
{
    static class Program
    {
        /// <summary>
        /// Punto di ingresso: apre la finestra di conversione.
        /// </summary>
        [STAThread]
        static void Main()
        {
            Application.Run(new Form1());
        }
    }
}
