using System;

namespace ControlliV2
{
    //-----------------------------------------------------------------------
    // Descrizione: funzioni di supporto al protocollo Modbus RTU
    //-----------------------------------------------------------------------
    public class clsModbus
    {
        //--------------------------------------------------
        // calcola il crc Modbus RTU (CRC-16, polinomio 0xA001
        // riflesso, valore iniziale 0xFFFF) di len bytes a
        // partire da offset; ritorna i 2 bytes nell'ordine in
        // cui viaggiano nella trama: prima il byte basso.
        // Esempio: 01 03 00 00 00 0A da' {0xC5, 0xCD}.
        //--------------------------------------------------
        public static byte[] crc_modbus(byte[] buf, int offset, int len)
        {
            ushort crc = 0xFFFF;

            for (int k = offset; k < offset + len; k++)
            {
                crc ^= buf[k];

                for (int n = 0; n < 8; n++)
                {
                    if ((crc & 0x0001) != 0)
                        crc = (ushort)((crc >> 1) ^ 0xA001);
                    else
                        crc = (ushort)(crc >> 1);
                }
            }

            byte[] ret = new byte[2];

            ret[0] = (byte)(crc & 0xff);
            ret[1] = (byte)(crc >> 8);

            return ret;
        }
    }
}
