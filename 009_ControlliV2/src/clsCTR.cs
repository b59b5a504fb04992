/*
 * Encodes and decodes the binary fields exchanged with a remote telemetry module. These are
 * big-endian unsigned integers of 1 to 4 bytes, 2-byte object identifiers, a DNP-style CRC-16, and
 * a qualifier byte that packs validity, daylight-saving time, tariff band and a decimal scale.
 * Callers fill the small public field classes from a received buffer with their init methods, or
 * set val directly, and then read calculated values such as getDecimalValue, getDT or getEvento.
 * Most measurement classes derive from clsOBJ_gen, so they share its qualifier decoding and
 * multiplier, and the many empty subclasses differ only by name. Stored events are 17-byte records
 * whose code byte decides, in getEvento, which typed event object the two 4-byte additional fields
 * are unpacked into.
 */
using System;

namespace ControlliV2
{
    //-----------------------------------------------------------------------
    // Descrizione: classe per la gestione del modulo di Telecontrollo
    //
    // Modif:       gestione DNP
    //
    // Modif:       gestione supercondominio CONTINUO
    //
    //-----------------------------------------------------------------------
    public class clsCTR
    {
        #region ----------------- FUNZIONI DI CONVERSIONE -------------------
        //--------------------------------------------------
        // converte un numero decimale da trasmettere via telecontrollo
        // in stringa di bytes equivalente
        //--------------------------------------------------
        public static void convertDecimalToByteArray(decimal d, byte[] buf, int offset, int len)
        {
            // Writes d into buf[offset .. offset+len-1] as an unsigned big-endian integer of
            // exactly len bytes, most significant first; it is the inverse of
            // convertByteArrayToDecimal. buf_no starts at 256^(len-1) and is divided by 256 after
            // each byte, so each step takes the whole quotient as the next byte and keeps the
            // remainder. Example with d = 300 and len = 2: buf_no = 256, x = 1 so buf[offset] = 1,
            // d becomes 44, and the last byte is 44, giving 0x01 0x2C.
            int i;
            decimal buf_no = new decimal(1);

            // calcola il buf_no in unita' di 256
            for (i = 0; i < (len-1); i++)
            {
                // After this loop buf_no is the weight of the first byte. len must be at least 1.
                // With len = 1 buf_no stays 1 and both loops are skipped, so only the final
                // assignment writes.
                buf_no = buf_no * 256;
            }

            for (i = 0; i < (len-1); i++, buf_no = buf_no/256)
            {
                // Truncate drops any fraction of the quotient. The explicit decimal-to-byte cast
                // below throws OverflowException if the quotient is above 255 (d does not fit in
                // len bytes) or negative.
                decimal x = decimal.Truncate(d / buf_no);

                buf[offset + i] = (byte)x;

                // Keeping only the remainder means the next, lower weight always sees a value
                // below the current buf_no, so each following quotient fits in one byte.
                d = d - (x * buf_no);
            }

            // By now buf_no has been divided down to 1, so the remainder is the least significant
            // byte. Any fractional part of d is dropped by the cast.
            buf[offset + len - 1] = (byte)d;
        }

        //--------------------------------------------------
        // converte un array di bytes in un numero decimale 
        //--------------------------------------------------
        public static decimal convertByteArrayToDecimal(byte[] num, int offset, int len)
        {
            // Reads len bytes from offset as an unsigned big-endian integer, multiplying the
            // running total by 256 before adding each next byte. Example: bytes 0x00 0x30 0x39
            // give 0, then 48, then 48*256+57 = 12345. The first byte is read before the loop, so
            // a len of 0 still returns num[offset], and a len of 1 returns that byte alone. No
            // scaling is applied; callers multiply by getMolt where a qualifier applies.
            int i;
            decimal d;

            int indice = offset;

            d = (decimal)num[indice++];

            for (i = 1; i < len; i++, indice++)
            {
                d *= 256;

                d += (decimal)num[indice];
            }

            return d;

        }

        //--------------------------------------------------
        // converte un array di bytes in un numero decimale 
        //--------------------------------------------------
        public static decimal convertByteArrayToDecimal(byte[] num)
        {
            // Uses the whole array. An empty array makes the read of num[0] throw
            // IndexOutOfRangeException, and a 4-byte array such as 0xFF 0xFF 0xFF 0xFF gives
            // 4294967295.
            return convertByteArrayToDecimal(num, 0, num.Length);
        }

        #endregion
        /***************************************************/


        #region ----------------- FUNZIONI DI UTILITY PER ARRAY DI BYTE -------------------

        //--------------------------------------------------
        // confronta 2 porzioni di array di byte
        //--------------------------------------------------
        public static bool isSameByteArray(byte[] srg, int offset_srg, int len, byte[] dst, int offset_dst)
        {
            // Compares len bytes of srg starting at offset_srg with dst starting at offset_dst,
            // returning false at the first difference. Only those len bytes are examined, so extra
            // bytes in either array are ignored. Reading past the end of either array throws
            // IndexOutOfRangeException. A len of 0 returns true.
            for (int i = 0, j = offset_srg, k = offset_dst; i < len; i++, j++, k++)
            {
                if (srg[j] != dst[k])
                    return false;
            }
            return true;
        }
        //--------------------------------------------------
        // confronta 2 porzioni di array di byte
        //--------------------------------------------------
        public static bool isSameByteArray(byte[] srg, int offset_srg, int len, byte[] dst)
        {
            // Same comparison with dst read from its first byte.
            return isSameByteArray(srg, offset_srg, len, dst, 0);
        }
        //--------------------------------------------------
        // confronta 2 porzioni di array di byte
        //--------------------------------------------------
        public static bool isSameByteArray(byte[] srg, int len, byte[] dst)
        {
            // Compares the first len bytes of both arrays from their starts.
            return isSameByteArray(srg, 0, len, dst, 0);
        }
        //--------------------------------------------------
        // confronta 2 porzioni di array di byte
        //--------------------------------------------------
        public static bool isSameByteArray(byte[] srg, byte[] dst)
        {
            // The length comes from srg only. A longer dst still counts as the same if its first
            // srg.Length bytes match, a shorter dst throws, and an empty srg matches anything.
            return isSameByteArray(srg, 0, srg.Length, dst, 0);
        }

        //--------------------------------------------------
        // Calcolo CRC-DNP
        //
        // dato un array di caratteri calcola e restituisce il CRC secondo il protocollo DNP
        //
        // Input
        // 	buf:	array di bytes su cui calcolare il CRC
        //	    len:	lunghezza del messaggio buf
        // Output
        //	array di 2 bytes che contiene il crc calcolato
        //--------------------------------------------------
        public static byte[] crc_dnp(byte[] buf, int offset, int len)
        {
            // Computes the 16-bit CRC of the DNP3 link layer in its bit-reflected form. It starts
            // from 0 and folds each byte into the low bits. It then shifts right eight times,
            // XORing the reflected polynomial whenever a 1 bit falls out. The result is inverted
            // and returned low byte first, so it can be compared byte by byte with a received pair
            // through isCrcValid.
            ushort sys, data;
            ushort crc = 0;
            ushort k, l;
            // m indexes buf as a ushort, so offset and offset + len must fit in 0..65535 for the
            // loop to read the intended bytes. Reading past the end of buf throws
            // IndexOutOfRangeException.
            ushort m = (ushort)offset;
            ushort n;


            for (k = 0; k < len; k++, m++)
            {
                // data starts each byte from the CRC accumulated so far; crc is only updated after
                // all eight bit steps are done.
                data = crc;

                l = (ushort)buf[m];


                // The new byte is XORed into the low 8 bits of the running value, so the eight
                // shifts that follow consume its bits least significant first.
                data ^= l;

                for (n = 0; n < 8; n++)
                {
                    sys = data;
                    // Clearing bit 0 before halving makes this a logical right shift by one. sys
                    // keeps the value from before the shift, so the bit that fell out can still be
                    // tested.
                    data = (ushort)((data & 0xfffe) / 2);
                    if ((sys & 0x01) != 0)
                    {
                        // 0xA6BC is the bit-reversed form of the DNP polynomial 0x3D65, as a
                        // right-shifting loop requires.
                        data ^= 0xA6BC;
                    }
                }

                crc = data;
            }

            // Final inversion of all 16 bits, as the DNP CRC defines it. An empty message (len 0)
            // therefore gives 0xFFFF, returned as 0xFF 0xFF.
            crc ^= 0xffff;

            byte[] ret = new byte[2];

            // Low byte goes in ret[0] and high byte in ret[1]. For a CRC value of 0x1234 the array
            // is 0x34 0x12.
            ret[0] = (byte)(crc & 0xff);
            ret[1] = (byte)((crc >> 8));

            return ret;
        }

        //--------------------------------------------------
        // verifica la validita' di un crc comparandolo
        // con quello calcolato dal messaggio
        //--------------------------------------------------
        public static bool isCrcValid(byte[] crcv, byte[] crc_calc)
        {
            // Compares crcv.Length bytes. With the 2-byte array from crc_dnp as crc_calc, a crcv
            // longer than 2 bytes throws, and a 1-byte crcv is checked against the low byte only.
            return isSameByteArray(crcv, crc_calc);
        }
        #endregion
        /***************************************************/

        #region ------------------- CLASSI DI BASE STRUTTURE DATI TLC ---------------------
        //--------------------------------------------------
        // numero corrispondente a 2 bytes 
        //--------------------------------------------------
        public class clsNum2bin
        {
            /// <summary>
            /// Raw 2-byte big-endian value that init loads from buf at offset through
            /// clsCTRsms.copyByte. Two bytes of 0xFF are the pattern isDatoNonEsistente tests for.
            /// </summary>
            public byte[] val = new byte[2];

            public void init(byte[] buf, int offset)
            {
                clsCTRsms.copyByte(buf, this.val, offset, 2);
            }

            public bool isDatoNonEsistente()
            {
                // True only when both bytes are 0xFF. The classes built on this combine it with
                // the invalid state of qlf to tell a missing value from a measurement error.
                if ((val[0] == 0xff) && (val[1] == 0xff))
                    return true;
                else
                    return false;
            }


        }

        //--------------------------------------------------
        // numero corrispondente a 3 bytes 
        //--------------------------------------------------
        public class clsNum3bin
        {
            /// <summary>
            /// Same pattern as clsNum2bin with 3 bytes. The all-0xFF test requires all three bytes,
            /// so 0xFF 0xFF 0xFE is an ordinary value of 16777214.
            /// </summary>
            public byte[] val = new byte[3];

            public void init(byte[] buf, int offset)
            {
                clsCTRsms.copyByte(buf, this.val, offset, 3);
            }


            public bool isDatoNonEsistente()
            {
                if ((val[0] == 0xff) && (val[1] == 0xff) && (val[2] == 0xff))
                    return true;
                else
                    return false;
            }

        }

        //--------------------------------------------------
        // numero corrispondente a 4 bytes 
        //--------------------------------------------------
        public class clsNum4bin
        {
            /// <summary>
            /// 4-byte variant. 0xFF 0xFF 0xFF 0xFF (4294967295) is the pattern checked by
            /// isDatoNonEsistente.
            /// </summary>
            public byte[] val = new byte[4];

            public void init(byte[] buf, int offset)
            {
                clsCTRsms.copyByte(buf, this.val, offset, 4);
            }


            public bool isDatoNonEsistente()
            {
                if ((val[0] == 0xff) && (val[1] == 0xff) && (val[2] == 0xff) && (val[3] == 0xff))
                    return true;
                else
                    return false;
            }

        }

        //--------------------------------------------------
        // id obj 
        //--------------------------------------------------
        public class clsID
        {
            /// <summary>
            /// Object identifier packed into two bytes. For example, the bytes 0x01 0xA3 decode to
            /// categoria 1, specializzazione 10 and dettaglio 3.
            /// </summary>
            public int categoria;           // MSB
            public int specializzazione;    // LSB - nibble superiore
            public int dettaglio;           // LSB - nibble inferiore 

            //--------------------------------------------------
            // costruttore a partire dalle 3 componenti
            //--------------------------------------------------
            public clsID(int c, int s, int d)
            {
                // No range check is made. Only categoria 0..255 and the other two fields in 0..15
                // survive a round trip through getArrayBytes.
                categoria = c;
                specializzazione = s;
                dettaglio = d;
            }

            //--------------------------------------------------
            // costruttore a partire dalle 2 byte dell'array
            //--------------------------------------------------
            public clsID(byte[] buf, int offset)
            {
                categoria = (int)buf[offset];
                // Shifting right by 4 and masking isolates the high nibble. The mask on the next
                // line keeps the low nibble for dettaglio.
                specializzazione = (buf[offset + 1] >> 4) & 0xf;
                dettaglio = buf[offset + 1] & 0xf;
             }

            //--------------------------------------------------
            // restituisci vettore dei 2 byte associato all'id
            //--------------------------------------------------
            public byte[] getArrayBytes()
            {
                byte[] b = new byte[2];

                b[0] = (byte)categoria;
                // Multiplying by 16 puts specializzazione back in the high nibble: (1, 10, 3)
                // gives 160 + 3 = 163 = 0xA3, so the pair is 0x01 0xA3. A dettaglio above 15 would
                // spill into the specializzazione nibble.
                b[1] = (byte)((specializzazione * 16) + dettaglio);

               return b;
            }
        }

        //--------------------------------------------------
        // rappresenta gli id corrispondenti ad un oggetto telecontrollo 
        //--------------------------------------------------
        public class clsOBJid : clsNum2bin
        {
            //--------------------------------------------------
            // verifica se l'id corrisponde a quello indicato
            //--------------------------------------------------
            public bool isCode(clsID id)
            {
                // val must equal the packed form of id exactly. Because val is the first argument,
                // both of its 2 bytes are compared against the freshly built 2-byte array.
                return isSameByteArray(val, id.getArrayBytes());
            }

            // id telecontrollo hardware per accesso a potenza attiva
            static public clsID P_h_id = new clsID(4, 0, 2);        //  0402h - TLC

            // id telecontrollo hardware per accesso a temperatura
            static public clsID T_h_id = new clsID(7, 0, 2);        //  0702h - TLC
            
            // id telecontrollo hardware per accesso a portata istantanea acqua
            static public clsID Qm_h_id = new clsID(1, 0, 2);       //  0102h - TLC

            // id telecontrollo hardware per accesso a portata istantanea aria
            static public clsID Qb_h_id = new clsID(1, 2, 2);       //  0122h - TLC

            // id telecontrollo gateway per accesso a volume misurato su acqua di un determinato conduttore
            static public clsID Vm_g_id = new clsID(1, 1, 3);       //  0113h - ADG

            // id telecontrollo gateway per accesso a volume misurato su aria di un determinato conduttore
            static public clsID Vb_g_id = new clsID(1, 3, 3);       //  0133h - ADG

            // id telecontrollo gateway per accesso a volume totale misurato su acqua
            static public clsID Tot_Vm_g_id = new clsID(2, 0, 3);   //  0203h - GC
            
            // id telecontrollo gateway per accesso a volume totale misurato su aria
            static public clsID Tot_Vb_g_id = new clsID(2, 1, 3);   //  0213h - GC
            
            // id telecontrollo gateway per accesso a volume totale misurato
            static public clsID Tot_Vme_g_id = new clsID(2, 3, 3);  //  0233h - GC

            // id telecontrollo gateway per il calcolo del ordinativo in acqua tramite stima dai consumi aria
            static public clsID Qcb_max_g_id = new clsID(1, 10, 3);   // 01A3h - ADG

            // id telecontrollo gateway per l'accesso al diagnostico RS dei conduttori
            static public clsID DiagnRS_g_id = new clsID(12, 6, 3);

        }

        //--------------------------------------------------
        // rappresenta parametri generici comuni a code_data
        //--------------------------------------------------
        public class clsOBJ_gen
        {
            /// <summary>
            /// Common header of every telemetry object: the 2-byte identifier, the qualifier byte
            /// qlf and an access byte. access is not interpreted here. As decoded below, qlf bits
            /// 0-2 are a decimal exponent, bits 3-4 a validity state, bit 5 daylight-saving time
            /// and bits 6-7 the tariff band.
            /// </summary>
            public clsOBJid id = new clsOBJid();
            public byte qlf;
            public byte access;
            //---------------------computed field-------------

            //--------------------------------------------------
            // ritorna se la misura č valida oppure no
            //--------------------------------------------------
            public bool isMisuraValid()
            {
                // Tests only bit 4 (0x10). A qualifier in the maintenance state (bit 3 set, bit 4
                // clear) still counts as valid. qlf 0x18 is neither valid, invalid nor in
                // maintenance according to these three methods.
                byte c = (byte)(qlf & 0x10);
                if (c == 0x00)
                    return true;
                else
                    return false;
            }

            //--------------------------------------------------
            // ritorna se la misura č in manutenzione oppure no
            //--------------------------------------------------
            public bool isMisuraInManutenzione()
            {
                // Bits 3-4 must read 01 (0x08). For example, qlf 0x0A is in maintenance, valid per
                // isMisuraValid, and has a multiplier of 0.01.
                byte c = (byte)(qlf & 0x18);
                if (c == 0x08)
                    return true;
                else
                    return false;
            }


            //--------------------------------------------------
            // ritorna se la misura č invalida oppure no
            //--------------------------------------------------
            public bool isMisuraInvalid()
            {
                // Bits 3-4 must read 10 (0x10). The isDatoNonEsistente and isDatoMisuraInErrore
                // methods of the derived classes both start from this test.
                byte c = (byte)(qlf & 0x18);
                if (c == 0x10)
                    return true;
                else
                    return false;
            }


            //--------------------------------------------------
            // ritorna se la misura č in ora legale oppure no
            //--------------------------------------------------
            public bool isMisuraInOraLegale()
            {
                // Bit 5 alone, independent of the validity and band bits. qlf 0x20 is valid, in
                // daylight-saving time, with no band and multiplier 1.
                byte c = (byte)(qlf & 0x20);
                if (c == 0x20)
                    return true;
                else
                    return false;
            }


            //--------------------------------------------------
            // recupero la fascia PT
            //--------------------------------------------------
            public MISURA_PT getPTfascia()
            {
                byte i;

                // Bits 6-7 map straight onto the enum: 00 none, 01 band 1, 10 band 2, and 11 (the
                // final else) band 3. So qlf 0xC5 gives PT_F3.
                i = (byte)(qlf & 0xC0);

                if (i == 0x00)
                    return MISURA_PT.NO_PT;
                else if (i == 0x40)
                    return MISURA_PT.PT_F1;
                else if (i == 0x80)
                    return MISURA_PT.PT_F2;
                else
                    return MISURA_PT.PT_F3;
            }

            //--------------------------------------------------
            // restituisce il moltiplicatore associato alla misura
            //--------------------------------------------------
            public decimal getMolt()
            {
                decimal molt = new decimal(1);

                // The low 3 bits give v from 0 to 7, and the multiplier is 10^-v. It is built by
                // repeated division so that decimal keeps it exact. qlf 0x03 gives 0.001; with
                // those bits clear the multiplier is 1.
                int v = qlf & 0x07;

                if (v > 0)
                {
                    for (int i = 0; i < v; i++)
                        molt = molt / 10;
                }

                return molt;
            }

            //--------------------------------------------------
            // tipi di misura PT
            //--------------------------------------------------
            public enum MISURA_PT
            {
                /// <summary>
                /// Numeric values follow the order of the bit patterns tested in getPTfascia, so
                /// casting the enum to int gives the value of qlf bits 6-7.
                /// </summary>
                NO_PT = 0,
                PT_F1 = 1,
                PT_F2 = 2,
                PT_F3 = 3,
            }
        }
        #endregion
        /***************************************************/


        #region ------------------- CLASSI PER STRUTTURE DATI TC ---------------------

        //--------------------------------------------------
        // rappresenta il codice PDR dell'unit‡ di misura 
        //--------------------------------------------------
        public class clsPDR : clsOBJ_gen
        {
            /// <summary>
            /// Seven bytes holding 14 packed 4-bit digits. This class has no init of its own, so
            /// val has to be set directly before getString is called.
            /// </summary>
            public byte[] val = new byte[7];

            //--------------------------------------------------
            // restituisce il PDR dell'unit‡
            //--------------------------------------------------
            public String getString()
            {
                // Emits each byte as two characters, high nibble first, giving a 14-character
                // string. For example, 0x1A followed by 0x05 produces "1A05".
                String s = "";

                for (int i = 0; i < 7; i++)
                {
                    byte v = val[i];

                    s += String.Format("{0}{1}", getPDRdigit((byte)((v >> 4) & 0xf)), getPDRdigit((byte)(v & 0xf)));
                }

                return s;
            }

            //--------------------------------------------------
            // restituisce codice alfanumerico PDR di un digit
            //--------------------------------------------------
            private String getPDRdigit(byte b)
            {
                // 0-9 map to '0'-'9' (0x30 + b) and 10-15 map to 'A'-'F' (0x41 + b - 10), which
                // gives uppercase hexadecimal. A nibble never exceeds 15, so the two branches
                // cover every input.
                if (b <= 9)
                    return String.Format("{0}", (char)(0x30 + b));
                else
                    return String.Format("{0}", (char)(0x41 + (b - 10)));
            }
        }


        //--------------------------------------------------
        // struttura dati istantanea utilizzata anche per 
        // la densit‡ invernale
        //--------------------------------------------------
        public class clsData_OraS : clsOBJ_gen
        {
            /// <summary>
            /// Five bytes from offset: year since 2000, month, day, hour and minute. The fields are
            /// kept raw, and only getDT interprets them.
            /// </summary>
            public byte anno;
            public byte mese;
            public byte giorno;
            public byte ore;
            public byte minuti;

            public void init(byte[] buf, int offset)
            {
                anno = buf[offset + 0];
                mese = buf[offset + 1];
                giorno = buf[offset + 2];
                ore = buf[offset + 3];
                minuti = buf[offset + 4];
            }
            //-----------calculated fields--------

            //--------------------------------------------------
            // restituisce il dt in formato DateTime
            //--------------------------------------------------
            public DateTime getDT()
            {
                // An hour of 30 or more is shifted back by 30, and a minute of 60 or more by 60,
                // undoing the daylight-saving encoding that clsEventiS.getDT also recognises. For
                // example, ore 44 and minuti 75 become 14:15. The two corrections are applied
                // independently of each other.
                byte o = ore;
                if (o >= 30)
                {
                    o = (byte)(o - 30);
                }

                byte m = minuti;
                if (m >= 60)
                {
                    m = (byte)(m - 60);
                }


                // The DateTime constructor throws ArgumentOutOfRangeException for a month of 0, an
                // impossible day, or an hour still above 23 after correction (for example ore 25).
                DateTime dt = new DateTime(2000 + anno, mese, giorno, o, m, 0, 0);  
                
                return dt;
            }

        }

        //--------------------------------------------------
        // diagnostico remoto spot 
        //--------------------------------------------------
        public class clsDiagnR : clsOBJ_gen
        {
            /// <summary>
            /// Holds only the raw 2-byte value next to the common header; no decoding of it is
            /// provided here.
            /// </summary>
            public clsNum2bin val = new clsNum2bin();
        }


        //--------------------------------------------------
        // numero evento memoria
        //--------------------------------------------------
        public class clsNEM : clsOBJ_gen
        {
            public clsNum2bin val = new clsNum2bin();
        }

        //--------------------------------------------------
        // identificativo programma tariffario
        //--------------------------------------------------
        public class clsPT_ID : clsNum2bin
        {
        }

        //--------------------------------------------------
        // programma tariffario
        //--------------------------------------------------
        public class clsPT : clsOBJ_gen
        {
            /// <summary>
            /// 73 raw bytes stored without any decoding or init method.
            /// </summary>
            public byte[] val = new byte[73];
        }

        //--------------------------------------------------
        // template per un oggetto contenente un
        // numero di 2 bytes 
        //--------------------------------------------------
        public class clsOBJ_2bin : clsOBJ_gen
        {
            /// <summary>
            /// The value is the raw big-endian bytes of val.val, scaled by the qualifier
            /// multiplier.
            /// </summary>
            public clsNum2bin val = new clsNum2bin();

            //-----------calculated fields--------

            //--------------------------------------------------
            // ritorna il valore decimal corrispondente
            //--------------------------------------------------
            public decimal getDecimalValue()
            {
                // Example: val 0x04 0xD2 (1234) with qlf low bits 1 gives 123.4.
                decimal d = convertByteArrayToDecimal(val.val) * getMolt();
                return d;
            }
        }

        //--------------------------------------------------
        // template per un oggetto contenente un
        // numero di 3 bytes 
        //--------------------------------------------------
        public class clsOBJ_3bin : clsOBJ_gen
        {

            /// <summary>
            /// 3-byte measurement. getDecimalValue checks neither missing nor error state, so a
            /// missing 0xFFFFFF still yields 16777215 times the multiplier.
            /// </summary>
            public clsNum3bin val = new clsNum3bin();

            //-----------calculated fields--------

            //--------------------------------------------------
            // ritorna il valore decimal corrispondente
            //--------------------------------------------------
            public decimal getDecimalValue()
            {
                // Example: bytes 0x00 0x30 0x39 read as 12345; with qlf low bits 2 the result is
                // 123.45.
                decimal d = convertByteArrayToDecimal(val.val) * getMolt();
                return d;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta una misura valida
            //--------------------------------------------------
            public Boolean isDatoNonEsistente()
            {
                // A missing value needs both the invalid state in qlf and all three bytes at 0xFF.
                // With a valid qualifier the same bytes are ordinary data, and this returns false.
                if (isMisuraInvalid() && val.isDatoNonEsistente())
                    return true;
                else
                    return false;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta una misura valida
            //--------------------------------------------------
            public Boolean isDatoMisuraInErrore()
            {
                // Complement of isDatoNonEsistente within the invalid state: the qualifier is
                // invalid but the bytes are not the marker. When the qualifier is not invalid,
                // both methods return false.
                if (isMisuraInvalid() && (!val.isDatoNonEsistente()))
                    return true;
                else
                    return false;
            }



        }

        //--------------------------------------------------
        // template per un oggetto contenente un
        // numero di 4 bytes 
        //--------------------------------------------------
        public class clsOBJ_4bin : clsOBJ_gen
        {
            /// <summary>
            /// 4-byte totals with the same decoding and states as clsOBJ_3bin. Every empty subclass
            /// below inherits them unchanged and adds nothing.
            /// </summary>
            public clsNum4bin val = new clsNum4bin();

            //-----------calculated fields--------

            //--------------------------------------------------
            // ritorna il valore decimal corrispondente
            //--------------------------------------------------
            public decimal getDecimalValue()
            {
                // Example: 0x00 0x01 0x86 0xA0 is 100000; with qlf low bits 3 the value is
                // 100.000.
                decimal d = convertByteArrayToDecimal(val.val) * getMolt();
                return d;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta una misura valida
            //--------------------------------------------------
            public Boolean isDatoNonEsistente()
            {
                // Same rule as the 3-byte class, with the marker 0xFFFFFFFF.
                if (isMisuraInvalid() && val.isDatoNonEsistente())
                    return true;
                else
                    return false;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta una misura valida
            //--------------------------------------------------
            public Boolean isDatoMisuraInErrore()
            {
                // True for an invalid qualifier whose four bytes are not all 0xFF.
                if (isMisuraInvalid() && (!val.isDatoNonEsistente()))
                    return true;
                else
                    return false;
            }


        }

        //--------------------------------------------------
        // volume misurato totale su certo conduttore
        //--------------------------------------------------
        public class clsTOT_Vm : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume temperato totale su certo conduttore
        //--------------------------------------------------
        public class clsTOT_Vb : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume totale misurato energetico su scaletta oraria
        //--------------------------------------------------
        public class clsTOT_Vme : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume totale misurato energetico su scaletta oraria fascia PT 1
        //--------------------------------------------------
        public class clsTOT_Vme_f1 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume totale misurato energetico su scaletta oraria fascia PT 2
        //--------------------------------------------------
        public class clsTOT_Vme_f2 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume totale misurato energetico su scaletta oraria fascia PT 3
        //--------------------------------------------------
        public class clsTOT_Vme_f3 : clsOBJ_4bin
        {
        }

        /// <summary>
        /// Another named 4-byte total with no members of its own; its decoding, scaling and states
        /// all come from clsOBJ_4bin.
        /// </summary>
        public class clsTOT_Vcor_f1 : clsOBJ_4bin
        {
        }

        /// <summary>
        /// Same as the class above; only the type name differs.
        /// </summary>
        public class clsTOT_Vcor_f2 : clsOBJ_4bin
        {
        }

        /// <summary>
        /// Same as the two classes above; only the type name differs.
        /// </summary>
        public class clsTOT_Vcor_f3 : clsOBJ_4bin
        {
        }


        //--------------------------------------------------
        // struttura dati per registrazione eventi 
        //--------------------------------------------------
        public class clsData_OraP : clsOBJ_gen
        {
            /// <summary>
            /// Six bytes from offset: motivo first, then year since 2000, month, day, hour and
            /// minute. Unlike clsData_OraS there is no getDT, so only the raw bytes are available.
            /// </summary>
            public byte motivo;

            public byte anno;
            public byte mese;
            public byte giorno;
            public byte ore;
            public byte minuti;

            //--------------------------------------------------
            // inizializza dallla stringa di bytes
            //--------------------------------------------------
            public void init(byte[] buf, int offset)
            {
                motivo = buf[offset + 0];
                anno = buf[offset + 1];
                mese = buf[offset + 2];
                giorno = buf[offset + 3];
                ore = buf[offset + 4];
                minuti = buf[offset + 5];
            }

        }

        //--------------------------------------------------
        // diagnostico rilevazione segnale RS remoto 
        //--------------------------------------------------
        public class clsDiagnRS : clsOBJ_gen
        {
            /// <summary>
            /// 2-byte diagnostic value with the same missing and error states as the measurement
            /// classes.
            /// </summary>
            public clsNum2bin val = new clsNum2bin();

            //-----------calculated fields--------

            //--------------------------------------------------
            // ritorna il valore decimal corrispondente
            //--------------------------------------------------
            public decimal getDecimalValue()
            {
                // Unlike clsOBJ_2bin, there is no getMolt scaling here; qlf only contributes the
                // validity bits.
                decimal d = convertByteArrayToDecimal(val.val);
                return d;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta un dato valido
            //--------------------------------------------------
            public Boolean isDatoNonEsistente()
            {
                // Same rule as clsOBJ_3bin, with the 2-byte marker 0xFFFF.
                if (isMisuraInvalid() && val.isDatoNonEsistente())
                    return true;
                else
                    return false;
            }

            //--------------------------------------------------
            // ritorna se il valore rapprsenta un dato valido
            //--------------------------------------------------
            public Boolean isDatoMisuraInErrore()
            {
                // True for an invalid qualifier whose two bytes are not both 0xFF.
                if (isMisuraInvalid() && (!val.isDatoNonEsistente()))
                    return true;
                else
                    return false;
            }

        }

        //--------------------------------------------------
        // volume misurato totale somma dei volumi su 
        // tutti i conduttori in acqua 
        //--------------------------------------------------
        public class clsTOT_Vm_g : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume temperato totale somma dei volumi su 
        // tutti i conduttori in acqua 
        //--------------------------------------------------
        public class clsTOT_Vb_g : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume misurato totale energetico su scaletta oraria
        //--------------------------------------------------
        public class clsTOT_Vme_g : clsOBJ_4bin
        {
        }


        //--------------------------------------------------
        // volume temperato totale somma dei volumi su 
        // tutti i conduttori in aria 
        //--------------------------------------------------
        public class clsTOT_Vb_pf : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume totale misurato energetic su scaletta oraria
        //--------------------------------------------------
        public class clsTOT_Vme_pf : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume misurato totale fascia 1
        //--------------------------------------------------
        public class clsTOT_Vme_pf_f1 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume misurato totale fascia 2
        //--------------------------------------------------
        public class clsTOT_Vme_pf_f2 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume misurato totale fascia 3
        //--------------------------------------------------
        public class clsTOT_Vme_pf_f3 : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // volume preacquisito fascia 1
        //--------------------------------------------------
        public class clsTOT_Vpre_f1 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume preacquisito fascia 2
        //--------------------------------------------------
        public class clsTOT_Vpre_f2 : clsOBJ_4bin
        {
        }
        //--------------------------------------------------
        // volume preacquisito fascia 3
        //--------------------------------------------------
        public class clsTOT_Vpre_f3 : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // frode
        //--------------------------------------------------
        public class clsT_antif : clsOBJ_4bin
        {
        }

        //--------------------------------------------------
        // sigillo generico
        //--------------------------------------------------
        public class clsSigillo
        {
            // tipo di sigillo
            public enum SIGILLI
            {
                /// <summary>
                /// Numbered 0 to 10. Each member from 1 up has a matching boolean flag below;
                /// generico has no enum member, and nothing in this class converts between the enum
                /// and the flags.
                /// </summary>
                SIGILLO_NESSUNO = 0,
                SIGILLO_RESET_REGISTRO_EVENTI = 1,
                SIGILLO_RESET_DATABASE = 2,
                SIGILLO_RIPRISTINO_PSW_DEFAULT = 3,
                SIGILLO_CAMBIO_DI_STATO = 4,
                SIGILLO_PRIMA_INSTALLAZIONE = 5,
                SIGILLO_PRIMA_ATTIVAZIONE = 6,
                SIGILLO_TELECONFIGURAZIONE = 7,
                SIGILLO_TELECONFIGURAZIONE_DATA_ORA = 8,
                SIGILLO_TELECONFIGURAZIONE_PARAM_CORREZIONE = 9,
                SIGILLO_TELECONFIGURAZIONE_PARAM_ANALISI = 10,

            };

            // tipo di sigillo
            public bool generico = false;
            /// <summary>
            /// Each flag is an independent boolean that defaults to false, so several can be true
            /// at once.
            /// </summary>
            public bool reset_registro_eventi = false;
            public bool reset_database = false;
            public bool ripristino_psw_default = false;
            public bool cambio_di_stato = false;
            public bool prima_installazione = false;
            public bool prima_attivazione = false;
            public bool teleconfigurazione = false;
            public bool teleconfigurazione_data_ora = false;
            public bool teleconfigurazione_param_correzione = false;
            public bool teleconfigurazione_param_analisi = false;
        }

        //--------------------------------------------------
        // numero progressivo evento in memoria
        //--------------------------------------------------
        public class clsIndex_A
        {
            /// <summary>
            /// Raw 2-byte number with no qualifier header, unlike most classes here.
            /// </summary>
            public clsNum2bin val = new clsNum2bin();
        }


        //--------------------------------------------------
        // contiene un evento interno al modulo TLC
        //--------------------------------------------------
        public class clsEventiS : clsOBJ_gen
        {
            // data ora
            public byte anno;
            /// <summary>
            /// Event record decoded by init: date and time, a 2-byte sequence number, type, code,
            /// and two 4-byte additional fields whose meaning depends on codice.
            /// </summary>
            public byte mese;
            public byte giorno;
            public byte ore;
            public byte minuti;

            // evento
            public clsNum2bin num_progressivo = new clsNum2bin();
            /// <summary>
            /// getEvento does not read type; only codice selects how the additional fields are
            /// decoded.
            /// </summary>
            public byte type;
            public byte codice;
            /// <summary>
            /// add_field1 and add_field3 are generic 4-byte payloads. getEvento reads them as a
            /// big-endian number, as single bytes or as packed date parts, depending on the code.
            /// </summary>
            public clsNum4bin add_field1 = new clsNum4bin();
            public clsNum4bin add_field3 = new clsNum4bin();

            //--------------------------------------------------
            // ritorna data e ora
            //--------------------------------------------------
            public DateTime getDT()
            {
                // An hour of 0-23 with a minute of 0-59 is solar time. An hour of 30-53 with a
                // minute of 60-119 is daylight-saving time stored with +30 hours and +60 minutes,
                // so ore 44 and minuti 75 mean 14:15. Any other pair, including a mix of the two
                // encodings such as ore 10 with minuti 70, falls through to the fixed placeholder
                // built at the end.
                DateTime dt;

                // se l'evento appartiene all'ora solare
                if ((ore >= 0) && (ore < 24) && (minuti >= 0) && (minuti < 60))
                {
                    // Only hour and minute are range-checked first; an impossible month or day
                    // still makes the DateTime constructor throw ArgumentOutOfRangeException.
                    dt = new DateTime(2000 + anno, mese, giorno, ore, minuti, 0);
                    return dt;
                }

                // se l'evento appartiene all'ora legale
                if ((ore >= 30) && (ore < 54) && (minuti >= 60) && (minuti < 120))
                {
                    // Both offsets are removed together here, so the result is always a valid hour
                    // 0-23 and minute 0-59.
                    dt = new DateTime(2000 + anno, mese, giorno, ore - 30, minuti - 60, 0);
                    return dt;
                }

                // assurdo
                dt = new DateTime(2000, 01, 01, 00, 00, 00);

                return dt;
            }

            //--------------------------------------------------
            // inizializza a partire dalla stringa di bytes
            //--------------------------------------------------
            public void init(byte[] buf, int offset)
            {
                // Layout from offset: bytes 0-4 date and time, 5-6 sequence number, 7 type, 8
                // code, 9-12 add_field1, 13-16 add_field3. buf must therefore hold 17 bytes from
                // offset.
                anno = buf[offset + 0];
                mese = buf[offset + 1];
                giorno = buf[offset + 2];
                ore = buf[offset + 3];
                minuti = buf[offset + 4];

                // The sequence number occupies bytes offset+5 and offset+6, which is why type is
                // read from offset+7.
                num_progressivo.init(buf, offset + 5);

                type = buf[offset + 7];
                codice = buf[offset + 8];
                add_field1.init(buf, offset + 9);
                // offset + 9 + 4 is offset + 13, immediately after the four bytes of add_field1.
                add_field3.init(buf, offset + 9 + 4);
            }

            //--------------------------------------------------
            // ritorna l'evento spacchettato
            //--------------------------------------------------
            public clsEventiS_evento getEvento()
            {
                // dato generico
                if (codice == (byte)CODICI_EVENTI.EVENTO_GENERICO)
                {
                    // Dispatches on codice with one test per supported code and builds a new typed
                    // event on each call, from add_field1 and add_field3 only. For the generic
                    // event the total is the big-endian value of add_field1 and the subcode is the
                    // last byte of add_field3.
                    clsEventiS_generico e = new clsEventiS_generico();
                    // tot_vm example: add_field1 0x00 0x00 0x27 0x10 gives 10000. No qualifier
                    // multiplier is applied to event totals.
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    e.sub_code = add_field3.val[3];
                    return e;
                }

                // allarme vm
                if (codice == (byte)CODICI_EVENTI.EVENTO_FUORI_LIMITE)
                {
                    clsEventiS_fuori_limite e = new clsEventiS_fuori_limite();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // The object id comes from bytes 2 and 3 of add_field3 (categoria, then the
                    // nibble pair); bytes 0 and 1 are not read.
                    e.obj_id = new clsID(add_field3.val, 2);
                    return e;
                }

                // allarme vm fuori range
                if (codice == (byte)CODICI_EVENTI.EVENTO_FUORI_RANGE)
                {
                    clsEventiS_fuori_range e = new clsEventiS_fuori_range();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // Same layout as the out-of-limit event above.
                    e.obj_id = new clsID(add_field3.val, 2);
                    return e;
                }

                // allarme programmazione
                if (codice == (byte)CODICI_EVENTI.EVENTO_PROGRAMMAZIONE)
                {
                    clsEventiS_programmazione e = new clsEventiS_programmazione();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // The profile is the last byte of add_field3, whereas the failed-programming
                    // event further down reads it from the first byte.
                    e.profilo = add_field3.val[3];
                    return e;
                }

                // modifica di un parametro
                if (codice == (byte)CODICI_EVENTI.EVENTO_MODIFICA_DI_UN_PARAMETRO)
                {
                    clsEventiS_modifica_di_un_parametro e = new clsEventiS_modifica_di_un_parametro();
                    // In this event add_field1 carries no total: bytes 0-1 are the changed
                    // object's id, byte 2 is attb, and byte 3 is not read.
                    e.obj_id = new clsID(add_field1.val, 0);
                    e.attb = add_field1.val[2];
                    // val_prec refers to the same array as add_field3.val rather than a copy, so
                    // any later write to that array is visible through the event.
                    e.val_prec = add_field3.val;
                    return e;
                }

                // allarme guasto generico
                if (codice == (byte)CODICI_EVENTI.EVENTO_GUASTO_GENERICO)
                {
                    clsEventiS_guasto_generico e = new clsEventiS_guasto_generico();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // The fault code is the last byte of add_field3; bytes 0-2 are not read.
                    e.code = add_field3.val[3];
                    return e;
                }

                // allarme alimentazione primaria off
                if (codice == (byte)CODICI_EVENTI.EVENTO_ALIM_PRIMARIA_OFF)
                {
                    clsEventiS_alim_primaria_off e = new clsEventiS_alim_primaria_off();
                    // Only the total is carried; add_field3 is not read for this code.
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    return e;
                }

                // allarme battery low
                if (codice == (byte)CODICI_EVENTI.EVENTO_BATTERY_LOW)
                {
                    clsEventiS_battery_low e = new clsEventiS_battery_low();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // tresBat uses all four bytes of add_field3 as one big-endian number, without
                    // scaling.
                    e.tresBat = convertByteArrayToDecimal(add_field3.val);
                    return e;
                }

                // allarme date e ora
                if (codice == (byte)CODICI_EVENTI.EVENTO_MODIFICA_DATA_E_ORA)
                {
                    clsEventiS_modifica_data_ora e = new clsEventiS_modifica_data_ora();

                    // Year, month and day come from add_field1 bytes 0-2, and hour, minute and
                    // second from add_field3 bytes 0-2. An impossible value makes DateTime throw
                    // ArgumentOutOfRangeException, so one corrupt record aborts the whole
                    // getEvento call.
                    e.dt = new DateTime(2000 + add_field1.val[0], add_field1.val[1], add_field1.val[2],
                                        add_field3.val[0], add_field3.val[1], add_field3.val[2]);

                    // Byte 3 of each field is kept raw as week_day and gmt and is not checked
                    // against dt.
                    e.week_day = add_field1.val[3];
                    e.gmt = add_field3.val[3];
                    return e;
                }

                // errore nel calcolo
                if (codice == (byte)CODICI_EVENTI.EVENTO_ERRORE_NEL_CALCOLO)
                {
                    clsEventiS_errore_nel_calcolo e = new clsEventiS_errore_nel_calcolo();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // subcode keeps all four bytes of add_field3 by reference, as does sigillo in
                    // the seal event.
                    e.subcode = add_field3.val;
                    return e;
                }

                // memorie resettate a seguito di riavvio
                if (codice == (byte)CODICI_EVENTI.EVENTO_MEMORIE_RESETTATE_A_SEGUITO_RIAVVIO)
                {
                    clsEventiS_memorie_resettate_a_seguito_riavvio e = new clsEventiS_memorie_resettate_a_seguito_riavvio();
                    // Only the total is carried; add_field3 is not read for this code.
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    return e;
                }

                // sigillo disattivato
                if (codice == (byte)CODICI_EVENTI.EVENTO_SIGILLO_DISATTIVATO)
                {
                    clsEventiS_sigillo_disattivato e = new clsEventiS_sigillo_disattivato();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    e.sigillo = add_field3.val;
                    return e;
                }

                // errore di sincronismo
                if (codice == (byte)CODICI_EVENTI.EVENTO_ERRORE_SINCRONISMO)
                {
                    clsEventiS_errore_sincronismo e = new clsEventiS_errore_sincronismo();

                    // Same packing as the date and time change event, with the same exception on
                    // an impossible date.
                    e.dt = new DateTime(2000 + add_field1.val[0], add_field1.val[1], add_field1.val[2],
                                        add_field3.val[0], add_field3.val[1], add_field3.val[2]);

                    e.week_day = add_field1.val[3];
                    e.gmt = add_field3.val[3];
                    return e;
                }

                // programmazione ora legale
                if (codice == (byte)CODICI_EVENTI.EVENTO_PROGRAMMAZIONE_ORA_LEGALE)
                {
                    clsEventiS_programmazione_ora_legale e = new clsEventiS_programmazione_ora_legale();

                    
                    // Any nonzero first byte of add_field1 means enabled; its other three bytes
                    // are ignored.
                    if (add_field1.val[0] != 0)
                        e.abilitata = true;
                    else
                        e.abilitata = false;
                    

                    // Start and end are month/day pairs from add_field3 bytes 0-1 and 2-3. The
                    // year is fixed at 2000, which is a leap year, so a 29 February boundary is
                    // accepted; only month and day are meaningful.
                    e.inizio = new DateTime(2000, add_field3.val[0], add_field3.val[1]);
                    e.fine = new DateTime(2000, add_field3.val[2], add_field3.val[3]);

                    return e;
                }

                // buffer eventi pieno
                if (codice == (byte)CODICI_EVENTI.EVENTO_BUFFER_EVENTI_PIENO)
                {
                    clsEventiS_buffer_eventi_pieno e = new clsEventiS_buffer_eventi_pieno();
                    // All four bytes form the size. The decimal-to-int cast throws
                    // OverflowException when the first byte is 0x80 or more, because the value
                    // then exceeds int.MaxValue.
                    e.size = (int)convertByteArrayToDecimal(add_field1.val);
                    e.codici = add_field3.val;
                    return e;
                }

                // configurazione programma tariffario
                if (codice == (byte)CODICI_EVENTI.EVENTO_CONFIGURAZIONE_PROGFRAMMA_TARIFFARIO)
                {
                    clsEventiS_configurazione_programma_tariffario e = new clsEventiS_configurazione_programma_tariffario();

                    // apt is set by any nonzero add_field1 byte 0, and byte 3 is ignored.
                    if (add_field1.val[0] != 0)
                        e.apt = true;
                    else
                        e.apt = false;

                    // id_pt is bytes 1-2 of add_field1, big-endian, so 0x01 0x2C gives 300. It
                    // ranges from 0 to 65535.
                    e.id_pt = (int)convertByteArrayToDecimal(add_field1.val, 1, 2);

                    // dev is the year, month and day from add_field3 bytes 0-2 at midnight; byte 3
                    // is not read.
                    e.dev = new DateTime(2000 + add_field3.val[0], add_field3.val[1], add_field3.val[2]);

                    return e;
                }

                // entrata in vigore nuovo programma tariffario
                if (codice == (byte)CODICI_EVENTI.EVENTO_ENTRATA_IN_VIGORE_NUOVO_PT)
                {
                    clsEventiS_entrata_in_vigore_nuovo_programma_tariffario e = new clsEventiS_entrata_in_vigore_nuovo_programma_tariffario();

                    if (add_field1.val[0] != 0)
                        e.apt = true;
                    else
                        e.apt = false;

                    // Same decoding as the tariff program configuration event above.
                    e.id_pt = (int)convertByteArrayToDecimal(add_field1.val, 1, 2);

                    e.dev = new DateTime(2000 + add_field3.val[0], add_field3.val[1], add_field3.val[2]);

                    return e;
                }

                // configurazione nuovo software
                if (codice == (byte)CODICI_EVENTI.EVENTO_CONFIGURAZIONE_NUOVO_SOFTWARE)
                {
                    clsEventiS_configurazione_nuovo_software e = new clsEventiS_configurazione_nuovo_software();

                    // id_sw is the add_field1 array itself, not a copy. The date that follows
                    // comes from add_field3 bytes 0-2.
                    e.id_sw = add_field1.val;

                    e.dt = new DateTime(2000 + add_field3.val[0], add_field3.val[1], add_field3.val[2]);

                    return e;
                }

                // entrata in vigore nuovo software
                if (codice == (byte)CODICI_EVENTI.EVENTO_ENTRATA_IN_VIGORE_NUOVO_SOFTWARE)
                {
                    clsEventiS_entrata_in_vigore_nuovo_software e = new clsEventiS_entrata_in_vigore_nuovo_software();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // The roles of the fields are swapped compared with the configuration event:
                    // add_field1 is the total and add_field3 holds id_sw by reference.
                    e.id_sw = add_field3.val;

                    return e;
                }

                // chiusura periodo per switch
                if (codice == (byte)CODICI_EVENTI.EVENTO_CHIUSURA_PERIODO_PER_SWITCH)
                {
                    clsEventiS_chiusura_periodo_per_switch e = new clsEventiS_chiusura_periodo_per_switch();
                    // Only the total is carried; add_field3 is not read for this code.
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    return e;
                }

                // tentativo di frode
                if (codice == (byte)CODICI_EVENTI.EVENTO_TENTATIVO_DI_FRODE)
                {
                    clsEventiS_tentativo_di_frode e = new clsEventiS_tentativo_di_frode();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // Only the last byte of add_field3 is kept as the code.
                    e.codice = add_field3.val[3];
                    return e;
                }

                // cambio di stato del telecontrollo
                if (codice == (byte)CODICI_EVENTI.EVENTO_CAMBIO_DI_STATO)
                {
                    clsEventiS_cambio_di_stato e = new clsEventiS_cambio_di_stato();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // The old state is in byte 0 and the new state in byte 1 of add_field3; bytes
                    // 2-3 are not read.
                    e.stato_old = add_field3.val[0];
                    e.stato_new = add_field3.val[1];
                    return e;
                }

                // programmazione fallita
                if (codice == (byte)CODICI_EVENTI.EVENTO_PROGRAMMAZIONE_FALLITA)
                {
                    clsEventiS_programmazione_fallita e = new clsEventiS_programmazione_fallita();
                    e.tot_vm = convertByteArrayToDecimal(add_field1.val);
                    // Unlike EVENTO_PROGRAMMAZIONE, the profile here is byte 0 of add_field3.
                    e.profilo = add_field3.val[0];
                    return e;
                }

                // Reached for any codice without a branch above, including
                // EVENTO_RESET_CODA_EVENTI (0x3E) and 0x39, which has no enum member. Callers must
                // handle a null result.
                return null;
            }

            #region ----------------- classi di tipo clsEventiS_evento -------------------
            // eventi di tipo evento
            public class clsEventiS_evento
            {
            }

            // tipi di eventi
            public class clsEventiS_generico : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte sub_code;
            }

            // tipi di eventi
            public class clsEventiS_fuori_limite : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                /// <summary>
                /// Built with the clsID(byte[], int) constructor, so getArrayBytes on it reproduces
                /// add_field3 bytes 2-3.
                /// </summary>
                public clsID obj_id;
            }

            // tipi di eventi
            public class clsEventiS_fuori_range : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public clsID obj_id;
            }

            // tipi di eventi
            public class clsEventiS_programmazione : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte profilo;
            }

            // tipi di eventi
            public class clsEventiS_modifica_di_un_parametro : clsEventiS_evento
            {
                // parametri
                public clsID obj_id;
                public byte attb;
                /// <summary>
                /// Holds the four bytes of add_field3 as stored, not converted to a number.
                /// </summary>
                public byte[] val_prec;
            }

            // tipi di eventi
            public class clsEventiS_guasto_generico : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte code;
            }

            // tipi di eventi
            public class clsEventiS_alim_primaria_off : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
            }

            // tipi di eventi
            public class clsEventiS_battery_low : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                /// <summary>
                /// Unscaled big-endian value of all four add_field3 bytes.
                /// </summary>
                public decimal tresBat;
            }

            // tipi di eventi
            public class clsEventiS_modifica_data_ora : clsEventiS_evento
            {
                // parametri
                public DateTime dt;
                /// <summary>
                /// Raw byte 3 of add_field1, not validated as a weekday.
                /// </summary>
                public byte week_day;
                public byte gmt;
            }

            // tipi di eventi
            public class clsEventiS_errore_nel_calcolo : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte[] subcode;
            }

            // tipi di eventi
            public class clsEventiS_memorie_resettate_a_seguito_riavvio : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
            }

            // tipi di eventi
            public class clsEventiS_sigillo_disattivato : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte[] sigillo;
            }

            // tipi di eventi
            public class clsEventiS_errore_sincronismo : clsEventiS_evento
            {
                // parametri
                public DateTime dt;
                public byte week_day;
                public byte gmt;
            }

            // tipi di eventi
            public class clsEventiS_reset_coda_eventi : clsEventiS_evento
            {
                // parametri
                public byte[] nem;
            }

            // tipi di eventi
            public class clsEventiS_programmazione_ora_legale : clsEventiS_evento
            {
                // parametri
                public Boolean abilitata;
                /// <summary>
                /// Only month and day carry information; getEvento always sets the year to 2000.
                /// </summary>
                public DateTime inizio;
                public DateTime fine;
            }

            // tipi di eventi
            public class clsEventiS_buffer_eventi_pieno : clsEventiS_evento
            {
                // parametri
                public int size;
                public byte[] codici;
            }

            // tipi di eventi
            public class clsEventiS_configurazione_programma_tariffario : clsEventiS_evento
            {
                // parametri
                public Boolean apt;
                /// <summary>
                /// Comes from two bytes, so it is always between 0 and 65535.
                /// </summary>
                public int id_pt;
                public DateTime dev;
            }

            // tipi di eventi
            public class clsEventiS_entrata_in_vigore_nuovo_programma_tariffario : clsEventiS_evento
            {
                // parametri
                public Boolean apt;
                public int id_pt;
                public DateTime dev;
            }

            // tipi di eventi
            public class clsEventiS_configurazione_nuovo_software : clsEventiS_evento
            {
                // parametri
                public byte[] id_sw;
                public DateTime dt;
            }

            // tipi di eventi
            public class clsEventiS_entrata_in_vigore_nuovo_software : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte[] id_sw;
            }

            // tipi di eventi
            public class clsEventiS_chiusura_periodo_per_switch : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
            }

            // tipi di eventi
            public class clsEventiS_tentativo_di_frode : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte codice;
            }

            // tipi di eventi
            public class clsEventiS_cambio_di_stato : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte stato_old;
                public byte stato_new;
            }

            // tipi di eventi
            public class clsEventiS_programmazione_fallita : clsEventiS_evento
            {
                // parametri
                public decimal tot_vm;
                public byte profilo;
            }
            #endregion ----------------- classi di tipo clsEventiS_evento -------------------





            // i codici di evento
            public enum CODICI_EVENTI
            {
                /// <summary>
                /// Codes run from 0x30 to 0x48 and are compared with the codice byte in getEvento;
                /// 0x39 has no member.
                /// </summary>
                EVENTO_GENERICO = 0x30,
                EVENTO_FUORI_LIMITE = 0x31,
                EVENTO_FUORI_RANGE = 0x32,
                EVENTO_PROGRAMMAZIONE = 0x33,
                EVENTO_MODIFICA_DI_UN_PARAMETRO = 0x34,
                EVENTO_GUASTO_GENERICO = 0x35,
                EVENTO_ALIM_PRIMARIA_OFF = 0x36,
                EVENTO_BATTERY_LOW = 0x37,
                EVENTO_MODIFICA_DATA_E_ORA = 0x38,
                EVENTO_ERRORE_NEL_CALCOLO = 0x3A,
                EVENTO_MEMORIE_RESETTATE_A_SEGUITO_RIAVVIO = 0x3B,
                EVENTO_SIGILLO_DISATTIVATO = 0x3C,
                EVENTO_ERRORE_SINCRONISMO = 0x3D,
                EVENTO_RESET_CODA_EVENTI = 0x3E,
                EVENTO_PROGRAMMAZIONE_ORA_LEGALE = 0x3F,
                EVENTO_BUFFER_EVENTI_PIENO = 0x40,
                EVENTO_CONFIGURAZIONE_PROGFRAMMA_TARIFFARIO = 0x41,
                EVENTO_ENTRATA_IN_VIGORE_NUOVO_PT = 0x42,
                EVENTO_CONFIGURAZIONE_NUOVO_SOFTWARE = 0x43,
                EVENTO_ENTRATA_IN_VIGORE_NUOVO_SOFTWARE = 0x44,
                EVENTO_CHIUSURA_PERIODO_PER_SWITCH = 0x45,
                EVENTO_TENTATIVO_DI_FRODE = 0x46,
                EVENTO_CAMBIO_DI_STATO = 0x47,
                EVENTO_PROGRAMMAZIONE_FALLITA = 0x48,
            };


            // i tipi di guasto predeterminati
            public enum GUASTO
            {
                /// <summary>
                /// Fault codes; like the event codes, they start at 0x30.
                /// </summary>
                GUASTO_GENERICO = 0x30,
                GUASTO_MODULO_DI_COMUNICAZIONE = 0x31,
                GUASTO_MEMORIA = 0x32,
                GUASTO_MODULO_PRIMARIO_DI_MISURA = 0x33,
                GUASTO_BATTERIE = 0x34,
                GUASTO_STAMPANTE = 0x35,
                GUASTO_MODULO_CONVERTITORE = 0x36,
            };


            // i codici sotto-codice evento generico
            public enum SUBCODE
            {
                SUBCODE_GENERICO = 0x30,
                SUBCODE_ELEVATA_FREQ_IMPULSI = 0x31,
                SUBCODE_EMETTITORE_IMPULSI_NON_COLLEGATO = 0x32,
            };



            // i profili di accesso
            public enum PROFILO
            {
                PROFILO_AMMINISTRATORE = 0,
                PROFILO_1 = 1,
                PROFILO_2 = 2,
                PROFILO_3 = 3,
                PROFILO_4 = 4,
                PROFILO_LOCALE = 5,
            };


            // gli operatori
            public enum OPERATORE
            {
                OPERATORE_0 = 0,
                OPERATORE_1 = 1,
                OPERATORE_2 = 2,
                OPERATORE_3 = 3,
                OPERATORE_4 = 4,
                OPERATORE_5 = 5,
                OPERATORE_6 = 6,
                OPERATORE_7 = 7,
                OPERATORE_8 = 8,
                OPERATORE_9 = 9,
            };

        }

        //--------------------------------------------------
        // offset versione firmware
        //--------------------------------------------------
        public class clsOFG : clsOBJ_gen
        {
            /// <summary>
            /// A single raw byte next to the common header, with no decoding here.
            /// </summary>
            public byte val;
        }

        //--------------------------------------------------
        // data riferimento per registrazioni invernali e pre
        //--------------------------------------------------
        public class clsDataRif : clsNum3bin
        {
            public DateTime getDT()
            {
                // The three bytes are year since 2000, month and day, with the time at midnight.
                // DateTime throws ArgumentOutOfRangeException for a zero month or day, and also
                // for the all-0xFF missing marker, whose month would be 255.
                DateTime dt = new DateTime(2000 + this.val[0], this.val[1], val[2], 0, 0, 0, 0);

                return dt;
            }
        }

        //--------------------------------------------------
        // potenza attiva istantanea
        //--------------------------------------------------
        public class clsP_h : clsOBJ_3bin
        {
        }

        //--------------------------------------------------
        // temperatura istantanea
        //--------------------------------------------------
        public class clsT_h : clsOBJ_3bin
        {
        }


        //--------------------------------------------------
        // portata istantanea acqua
        //--------------------------------------------------
        public class clsQm_h : clsOBJ_3bin
        {
        }

        //--------------------------------------------------
        // portata istantanea aria
        //--------------------------------------------------
        public class clsQb_h : clsOBJ_3bin
        {
        }


        //--------------------------------------------------
        // volume misutato su acqua istantaneo del conduttore
        //--------------------------------------------------
        public class clsVm_g : clsOBJ_3bin
        {
        }

        //--------------------------------------------------
        // volume temperato su aria istantaneo del conduttore
        //--------------------------------------------------
        public class clsVb_g : clsOBJ_3bin
        {
        }

        //--------------------------------------------------
        // portata acqua massima rilevata sul conduttore
        //--------------------------------------------------
        public class clsQcb_max : clsOBJ_3bin
        {
            /// <summary>
            /// Hour and minute are kept raw, without the +30 and +60 daylight-saving decoding used
            /// by the getDT methods.
            /// </summary>
            public byte ora;
            public byte minuti;

            /// <summary>
            /// Layout from offset: hour, minute, then the 3-byte value starting at offset + 2.
            /// </summary>
            public void init(byte[] buf, int offset)
            {
                // init does not set qlf, so the qualifier has to be filled separately before
                // getDecimalValue or the validity checks give meaningful results.
                ora = buf[offset];
                minuti = buf[offset + 1];
                val.init(buf, offset + 2);
            }
        }

        //--------------------------------------------------
        // massima portata globale in acqua calcolata dalle portate in aria ogni 15 minuti
        //--------------------------------------------------
        public class clsQcb_max_g : clsQcb_max
        {
        }


        #endregion
        /***************************************************/

    }

}
