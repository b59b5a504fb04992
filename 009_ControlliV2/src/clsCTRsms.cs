/*
 * Checks and decodes one fixed-size message of 140 bytes into one of several typed result objects.
 * decode first compares a checksum of bytes 0 to 137 with the two bytes that follow. It then
 * splits out the header fields and compares a second checksum, computed over the 128-byte payload,
 * with the header's _cpa bytes. The _funct and _struct header bytes choose a table, an event array
 * or a trace. For a trace, the object id inside the payload then picks an hourly or a daily series
 * decoder. The header fields are instance state written by decode and read by the is..._voluntary
 * tests, and every failure path ends in a null result.
 */
using System;
using System.Collections;

namespace ControlliV2
{
    /// <summary>
    /// 1 descrive struttura formata riservata alla
    /// comunicazione con il concentratore, protocollo cte.
    /// 2 s(trace c) definisce la traccia c di una scheda
    /// concentratore che può rappresentare voci diverse a
    /// secondo di una propria tecnica, anche inerenti misure
    /// di parametri, estratti con opportuni intervalli
    /// temporali. su queste ultime deformazioni di p, t ecc.
    /// </summary>
    public class clsCTRsms
    {        
        #region "campi messaggio"
        /// <summary>
        /// Header bytes that decode fills from message positions 3 to 7, in declaration order.
        /// _funct and _struct later choose which payload decoder runs.
        /// </summary>
        public byte _profi;
        public byte _funct;
        public byte _aleo;
        public byte _struct;
        public byte _chan;
        /// <summary>
        /// Receives message bytes 0 to 2.
        /// </summary>
        public byte[] _add = new byte[3];
        /// <summary>
        /// Receives message bytes 8 and 9, which must match the checksum computed over the 128
        /// payload bytes.
        /// </summary>
        public byte[] _cpa = new byte[2];
        /// <summary>
        /// The payload, message bytes 10 to 137. Every nested decoder reads from this array at
        /// position 0, not from the original message buffer.
        /// </summary>
        public byte[] _dati = new byte[128];
        /// <summary>
        /// Receives message bytes 138 and 139, which must match the checksum of bytes 0 to 137.
        /// </summary>
        public byte[] _crc = new byte[2];
        #endregion

        #region "helpers"
        /// <summary>
        /// Copies len bytes forward, one at a time, from src at offset_src into dst at offset_dst.
        /// A len of zero or less copies nothing. An index past the end of either array throws
        /// IndexOutOfRangeException, which the catch in decode turns into a null result.
        /// </summary>
        public static void copyByte(byte[] src,
                                    byte[] dst,
                                    int offset_src,
                                    int offset_dst,
                                    int len)
        {
            for (int i = 0,
                     idx_s = offset_src,
                     idx_d = offset_dst;
                 i < len;
                 i++, idx_s++, idx_d++)
            {
                dst[idx_d] = src[idx_s];
            }
        }

        /// <summary>
        /// Copies the first len bytes of src into the start of dst.
        /// </summary>
        public static void copyByte(byte[] src,
                                    byte[] dst,
                                    int len)
        {
            copyByte(src, dst, 0, 0, len);
        }

        /// <summary>
        /// Copies len bytes of src, starting at offset_src, into the start of dst. This is how a
        /// fixed-width field is lifted out of a larger buffer.
        /// </summary>
        public static void copyByte(byte[] src,
                                    byte[] dst,
                                    int offset_src,
                                    int len)
        {
            copyByte(src, dst, offset_src, 0, len);
        }        
        #endregion

        #region "metodi pubblici"

        #region "classe di comunicazione"
        #region "classe base"
        /// <summary>
        /// Empty common base for every decoded result, so that decode can return any of them
        /// through one type. Callers tell the results apart by their runtime type.
        /// </summary>
        public class clsCTRsms_voluntary
        {
        }
        #endregion

        #region "tabella decimazione"
        /// <summary>
        /// Result for the _struct 52 message: a set of named fields, each read from a fixed
        /// position of the payload.
        /// </summary>
        public class clsCTRsms_table_decf
            : clsCTRsms_voluntary
        {
            public clsCTR.clsPDR pdr = new
                clsCTR.clsPDR();

            public clsCTR.clsData_OraS dataoras = new
                clsCTR.clsData_OraS();

            public clsCTR.clsDiagnR diagnr = new
                clsCTR.clsDiagnR();

            public clsCTR.clsNEM nem = new
                clsCTR.clsNEM();

            public clsCTR.clsPT_ID pt_id = new 
                clsCTR.clsPT_ID();

            public clsCTR.clsPT_ID ptpre_id = new
                clsCTR.clsPT_ID();

            public clsCTR.clsTOT_Vb tot_vb = new
                clsCTR.clsTOT_Vb();

            public clsCTR.clsTOT_Vme tot_vme = new
                clsCTR.clsTOT_Vme();

            public clsCTR.clsTOT_Vme_f1 tot_vme_f1 = new
                clsCTR.clsTOT_Vme_f1();

            public clsCTR.clsTOT_Vme_f2 tot_vme_f2 = new
                clsCTR.clsTOT_Vme_f2();

            public clsCTR.clsTOT_Vme_f3 tot_vme_f3 = new
                clsCTR.clsTOT_Vme_f3();

            public clsCTR.clsTOT_Vcor_f1 tot_vcor_f1 = new
                clsCTR.clsTOT_Vcor_f1();

            public clsCTR.clsTOT_Vcor_f2 tot_vcor_f2 = new
                clsCTR.clsTOT_Vcor_f2();

            public clsCTR.clsTOT_Vcor_f3 tot_vcor_f3 = new
                clsCTR.clsTOT_Vcor_f3();

            public clsCTR.clsData_OraP dataOraP = new
                clsCTR.clsData_OraP();

            public clsCTR.clsDiagnRS diagnRS = new
                clsCTR.clsDiagnRS();

            public clsCTR.clsTOT_Vb_pf tot_vb_pf = new
                clsCTR.clsTOT_Vb_pf();

            public clsCTR.clsTOT_Vme_pf tot_vme_pf = new
                clsCTR.clsTOT_Vme_pf();

            public clsCTR.clsTOT_Vme_pf_f1 tot_vme_pf_f1 = new
                clsCTR.clsTOT_Vme_pf_f1();

            public clsCTR.clsTOT_Vme_pf_f2 tot_vme_pf_f2 = new
                clsCTR.clsTOT_Vme_pf_f2();

            public clsCTR.clsTOT_Vme_pf_f3 tot_vme_pf_f3 = new
                clsCTR.clsTOT_Vme_pf_f3();

            public clsCTR.clsTOT_Vpre_f1 tot_vpre_f1 = new
                clsCTR.clsTOT_Vpre_f1();

            public clsCTR.clsTOT_Vpre_f2 tot_vpre_f2 = new
                clsCTR.clsTOT_Vpre_f2();

            public clsCTR.clsTOT_Vpre_f3 tot_vpre_f3 = new
                clsCTR.clsTOT_Vpre_f3();

            /// <summary>
            /// Each field is read at a fixed distance from offset: pdr at 0 (seven bytes), dataoras
            /// at 7, diagnr at 12 (two bytes), nem at 14, pt_id and ptpre_id at 16 and 18. Eight
            /// totals follow, five bytes apart, from 20 to 55. Then come dataOraP at 60, diagnRS at
            /// 66, totals at 68 and 73, and totals again from 83 to 108 in steps of five.
            /// </summary>
            public void decode(byte[] buf, int offset)
            {
                // pdr.val must hold at least seven bytes, or copyByte throws.
                copyByte(buf, pdr.val,
                    offset,
                    7);

                dataoras.init(buf, 
                    7 + offset);

                copyByte(buf, diagnr.val.val, 
                    12 + offset, 
                    2);

                nem.val.init(buf,
                    14 + offset);

                copyByte(buf, pt_id.val,
                    16 + offset,
                    2);

                copyByte(buf, ptpre_id.val,
                    18 + offset,
                    2);

                tot_vb.val.init(buf,
                    20 + offset);

                tot_vme.val.init(buf,
                    25 + offset);

                tot_vme_f1.val.init(buf,
                    30 + offset);

                tot_vme_f2.val.init(buf,
                    35 + offset);

                tot_vme_f3.val.init(buf,
                    40 + offset);

                tot_vcor_f1.val.init(buf,
                    45 + offset);

                tot_vcor_f2.val.init(buf,
                    50 + offset);

                tot_vcor_f3.val.init(buf,
                    55 + offset);

                dataOraP.init(buf,
                    60 + offset);

                copyByte(buf, diagnRS.val.val,
                    66 + offset,
                    2);

                tot_vb_pf.val.init(buf,
                    68 + offset);

                tot_vme_pf.val.init(buf,
                    73 + offset);

                // This total starts ten bytes after tot_vme_pf rather than five, so bytes 78 to 82
                // relative to offset are not read by this method.
                tot_vme_pf_f1.val.init(buf,
                    83 + offset);

                tot_vme_pf_f2.val.init(buf,
                    88 + offset);

                tot_vme_pf_f3.val.init(buf,
                    93 + offset);

                tot_vpre_f1.val.init(buf,
                    98 + offset);

                tot_vpre_f2.val.init(buf,
                    103 + offset);

                tot_vpre_f3.val.init(buf,
                    108 + offset);
            }
        }
        #endregion

        #region "array eventi"
        /// <summary>
        /// Result for the _struct 86 message: a short header followed by as many 17-byte event
        /// records as nem states, up to six.
        /// </summary>
        public class clsCTRsms_array_eventi
            : clsCTRsms_voluntary
        {
            public clsCTR.clsPDR pdr = new
                clsCTR.clsPDR();

            public clsCTR.clsT_antif t_antif = new
                clsCTR.clsT_antif();

            public clsCTR.clsIndex_A index_a = new
                clsCTR.clsIndex_A();

            public clsCTR.clsNEM nem = new
                clsCTR.clsNEM();

            //6 eventi è max
            public clsCTR.clsEventiS[] eventi =
                new clsCTR.clsEventiS[6];

            /// <summary>
            /// Reads pdr, t_antif, index_a and nem from fixed positions, then uses nem as the count
            /// of event records that follow from position 16.
            /// </summary>
            public void decode(byte[] buf, int offset)
            {
                copyByte(buf, 
                    pdr.val, 
                    offset, 
                    7);

                t_antif.val.init(buf,
                    7 + offset);

                index_a.val.init(buf,
                    12 + offset);

                nem.val.init(buf,
                    14 + offset);

                // The count comes from nem's bytes, turned into a number by
                // clsCTR.convertByteArrayToDecimal and truncated toward zero by the int cast.
                int numev = 
                    (int)clsCTR.convertByteArrayToDecimal(nem.val.val);

                // The cap keeps the records inside the payload. Six records of 17 bytes starting
                // at 16 end at 16 + 102 = 118, within the 128 bytes.
                if (numev > 6)
                    numev = 6;

                // The six-slot array created at construction is replaced by one sized to the
                // count. eventi.Length therefore equals the number of decoded records, and is 0
                // when the count is 0.
                eventi = new clsCTR.clsEventiS[numev];

                for (int i = 0; i < numev; i++)
                {
                    eventi[i] = new clsCTR.clsEventiS();

                    // Record i starts at 16 + 17i. For example, record 5 starts at 16 + 85 = 101.
                    eventi[i].init(buf,
                        16 + (17 * i) + offset);
                }
            }
        }
        #endregion

        #region "trace_c"
        /// <summary>
        /// Header of a trace message, returned for _struct 83. Its object id decides which series
        /// the rest of the payload holds. decodeDatiOrari or decodeDatiGiornalieri then reads that
        /// series, dating the samples from this header's ofg and data_rif.
        /// </summary>
        public class clsCTRsms_trace_c
            : clsCTRsms_voluntary        
        {
            public clsCTR.clsPDR pdr = new
                clsCTR.clsPDR();
            public clsCTR.clsData_OraS dataoras = new 
                clsCTR.clsData_OraS();
            public clsCTR.clsOFG ofg = new
                clsCTR.clsOFG();
            public clsCTR.clsDiagnRS diagnRS = new 
                clsCTR.clsDiagnRS();
            public clsCTR.clsNEM nem = new 
                clsCTR.clsNEM();
            public clsCTR.clsOBJid objid = new 
                clsCTR.clsOBJid();
            public clsCTR.clsDataRif data_rif = new 
                clsCTR.clsDataRif();

            public byte period;

            /// <summary>
            /// Positions are fixed from the start of buf. The only caller passes _dati with offset
            /// 0. Layout: pdr 0 to 6, dataoras from 7, ofg at 12, diagnRS at 13 and 14, nem from
            /// 15, period at 17, objid from 18 and data_rif from 20.
            /// </summary>
            public void decode(byte[] buf, int offset)
            {
                copyByte(buf, pdr.val,
                    7);
                dataoras.init(buf,
                    7);
                // ofg is one byte. The series decoders add it to the reference date as a whole
                // number of hours, from 0 to 255.
                ofg.val = buf[12];
                copyByte(buf, diagnRS.val.val, 
                    13, 2);
                nem.val.init(buf,
                    15);
                period = buf[17];
                objid.init(buf,
                    18);
                // data_rif takes the three bytes up to 22. That is why both series decoders place
                // the total's qualifier at 23, the sum 7+5+1+2+2+1+2+3 of the header field widths.
                data_rif.init(buf,
                    20);
            }

            /// <summary>
            /// Each is_ test compares the object id read by decode with one clsCTR.clsOBJid code,
            /// so decode must run before any of them gives a meaningful answer.
            /// </summary>
            public bool is_P_h()
            {
                if (objid.isCode(clsCTR.clsOBJid.P_h_id))
                    return true;
                else
                    return false;
            }

            public bool is_T_h()
            {
                if (objid.isCode(clsCTR.clsOBJid.T_h_id))
                    return true;
                else
                    return false;
            }

            public bool is_Qb_h()
            {
                if (objid.isCode(clsCTR.clsOBJid.Qb_h_id))
                    return true;
                else
                    return false;
            }

            public bool is_Qm_h()
            {
                if (objid.isCode(clsCTR.clsOBJid.Qm_h_id))
                    return true;
                else
                    return false;
            }

            /// <summary>
            /// The daily ids tested from here on also choose the sample type and width in
            /// decodeDatiGiornalieri.
            /// </summary>
            public bool is_Vm_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Vm_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_Vb_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Vb_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_Tot_Vm_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Tot_Vm_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_Tot_Vb_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Tot_Vb_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_Tot_Vme_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Tot_Vme_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_Qcb_max_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.Qcb_max_g_id))
                    return true;
                else
                    return false;
            }

            public bool is_DiagnRS_g()
            {
                if (objid.isCode(clsCTR.clsOBJid.DiagnRS_g_id))
                    return true;
                else
                    return false;
            }

            #region "decodeObjOrari"
            /// <summary>
            /// Builds the hourly series. It reads the total and 25 samples, each a qualifier byte
            /// plus a three-byte value, then walks them in order, giving each an hour that starts
            /// one day before the reference time. Valid samples go to dati_validi and invalid ones
            /// to dati_invalidi. Non-existent ones are dropped but still take up their hour.
            /// Neighbouring samples whose ora legale flags differ are paired or summed, so the
            /// lists together can hold fewer than 25 items.
            /// </summary>
            public clsObjOrari
                decodeDatiOrari(byte[] buf, int offset)
            {
                clsObjOrari oro = new clsObjOrari();

                // Start time is data_rif + ofg hours - 1 day. For example, if getDT returns noon
                // and ofg is 6, sample 0 is dated 18:00 on the day before the reference date.
                DateTime dtrif = data_rif.getDT();

                dtrif += new TimeSpan((int)ofg.val, 0, 0); //aggiusta offset

                dtrif -= new TimeSpan(1, 0, 0, 0); //un giorno indietro 

                // 25 samples of four bytes starting at 28 end at 28 + 100 = 128, exactly the
                // payload length.
                int num_vals = 25;

                ArrayList letture = new ArrayList();

                //registra totale dopo pdr, data ora, ofg, diagnRS, nem, periodo, objid, data rif
                oro.tot.qlf =
                    buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3];
                // The total's qualifier is at 23 and its four-byte value at 24 to 27, right after
                // the header that decode has already read.
                oro.tot.val.init(buf,
                    offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 1);

                // All samples are read into a list first so that the second pass can look one
                // sample ahead.
                for (int i = 0; i < num_vals; i++)
                {
                    clsCTR.clsOBJ_3bin ors =
                        new clsCTR.clsOBJ_3bin();

                    // Sample i has its qualifier at 28 + 4i and its value at 29 + 4i. For example,
                    // sample 24 has its qualifier at 124 and its value at 125 to 127.
                    ors.qlf =
                        buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + (4 * i)];

                    ors.val.init(buf,
                        offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + 1 + (4 * i));

                    letture.Add(ors);
                }

                //classifica i valori
                for (int i = 0; i < num_vals; i++)
                {
                    clsCTR.clsOBJ_3bin ors =
                        (clsCTR.clsOBJ_3bin)letture[i];

                    // A non-existent sample adds no item, but it still moves the clock one hour so
                    // that later samples keep their own hours.
                    if (ors.isDatoNonEsistente())
                    {
                        dtrif = dtrif + new TimeSpan(1, 0, 0);
                        continue;
                    }

                    if (ors.isMisuraValid())
                    {
                        // The look-ahead needs a successor. The last sample, i = 24, skips it and
                        // is added as valid directly.
                        if (i < num_vals - 1)
                        { //check per ora legale non esclusivo del discorso orario giornaliero
                            clsCTR.clsOBJ_3bin ors1 =
                            (clsCTR.clsOBJ_3bin)letture[i + 1];

                            // Current sample outside ora legale, next inside: the current value is
                            // kept and the next sample is skipped without being stored. The clock
                            // moves two hours. For example, if samples 3 and 4 show this pattern,
                            // sample 3 is dated T and sample 5 is dated T + 2h.
                            if (!ors.isMisuraInOraLegale() &&
                                ors1.isMisuraInOraLegale()) //0 1 rif oa:ma
                            {
                                //stesso dato ora mia:ora
                                oro.dati_validi.Add
                                    (
                                    new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue()
                                        )
                                    );

                                // This increment plus the loop's own increment step past both
                                // samples of the pair.
                                i++;

                                dtrif += new TimeSpan(2, 0, 0);

                                continue;
                            }
                            else if (ors.isMisuraInOraLegale() &&
                                     !ors1.isMisuraInOraLegale()) //1 0 rif ma:oa
                            {
                                //raggruppa si
                                if (ors1.isMisuraValid())
                                {
                                    // Current inside ora legale, next outside, and the next valid:
                                    // both values are summed into one item at the current time.
                                    // For example, 40 and 35 give 75 at T. The clock then moves
                                    // only one hour, so sample i + 2 is dated T + 1h.
                                    oro.dati_validi.Add
                                        (
                                        new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue() + ors1.getDecimalValue()
                                        )
                                        );
                                }
                                else
                                {
                                    // If the partner is not valid, only the current value is kept,
                                    // filed as invalid. The partner is still skipped.
                                    oro.dati_invalidi.Add
                                        (
                                        new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue()
                                        )
                                        );
                                }

                                i++;
                                dtrif += new TimeSpan(1, 0, 0);

                                continue;
                            }
                            else
                            {
                                //aggiunge lo stesso prima rif:a
                                oro.dati_validi.Add
                                    (
                                    new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue()
                                        )
                                    );

                                // No change of ora legale between the two samples: one item and
                                // one hour.
                                dtrif += new TimeSpan(1, 0, 0);

                                continue;
                            }
                        }
                        else
                        {
                            // No clock step follows, since this is the final sample of the series.
                            oro.dati_validi.Add
                                (
                                    new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue()
                                        )
                                );
                        }
                    }
                    else
                    {
                        // An invalid sample is kept in dati_invalidi at its hour and advances the
                        // clock. A sample passing none of the qualifier tests adds no item and
                        // leaves the clock where it is.
                        if (ors.isMisuraInvalid())
                        {
                            oro.dati_invalidi.Add
                                (
                                    new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            ors.getDecimalValue()
                                        )
                                );

                            dtrif += new TimeSpan(1, 0, 0);
                        }
                        else if (ors.isDatoNonEsistente())
                        {
                            dtrif += new TimeSpan(1, 0, 0);
                        }
                    }
                }

                return oro;
            }

            /// <summary>
            /// Builds the daily series. It reads the total and 15 samples whose type and width
            /// follow the object id, then dates sample i at start + i days, where start is data_rif
            /// + ofg hours - 14 days. The last sample, i = 14, therefore falls on the reference
            /// time itself. Valid samples go to dati_validi as clsObjGiornalieriItem and invalid
            /// ones to dati_invalidi as clsObjOrari.clsObjOrariItem. Non-existent ones are dropped.
            /// </summary>
            public clsObjGiornalieri decodeDatiGiornalieri(byte[] buf, int offset)
            {
                clsObjGiornalieri orogg = new clsObjGiornalieri();

                DateTime dtrif = data_rif.getDT();

                dtrif += new TimeSpan((int)ofg.val, 0, 0); //aggiusta offset

                // Fourteen days back with 15 samples makes the series end on the reference day.
                dtrif -= new TimeSpan(14, 0, 0, 0); //2 settimane indietro

                int num_vals = 15;

                ArrayList letture = new ArrayList();

                orogg.tot.qlf =
                    buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3];
                // Same total layout as the hourly series: qualifier at 23 and a four-byte value
                // from 24.
                orogg.tot.val.init(buf,
                    offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 1);

                #region "read value"
                //get samples
                for (int i = 0; i < num_vals; i++)
                {
                    // Daily volumes are 3-byte values with a qualifier, so sample i is at offset +
                    // 28 + 4i. Totals are 4-byte values, so sample i is at offset + 28 + 5i; 15 of
                    // them end at byte 103. A maximum flow is an hour, a minute and a 3-byte value,
                    // at offset + 28 + 6i, and a diagnostic a 2-byte value, at offset + 28 + 3i,
                    // each after its qualifier.
                    if (is_Vm_g() ||
                        is_Vb_g())
                    {
                        clsCTR.clsOBJ_3bin lettura =
                            new clsCTR.clsOBJ_3bin();

                        lettura.qlf =
                            buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + (4 * i)];

                        lettura.val.init(buf,
                            offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + 1 + (4 * i));

                        letture.Add(lettura);
                    }
                    else if (is_Tot_Vm_g() ||
                             is_Tot_Vb_g() ||
                             is_Tot_Vme_g())
                    {
                        clsCTR.clsOBJ_4bin lettura =
                            new clsCTR.clsOBJ_4bin();

                        lettura.qlf =
                            buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + (5 * i)];

                        lettura.val.init(buf,
                            offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + 1 + (5 * i));

                        letture.Add(lettura);
                    }
                    else if (is_Qcb_max_g())
                    {
                        clsCTR.clsQcb_max_g lettura =
                            new clsCTR.clsQcb_max_g();

                        lettura.qlf =
                            buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + (6 * i)];

                        lettura.init(buf,
                            offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + 1 + (6 * i));

                        letture.Add(lettura);
                    }
                    else
                    {
                        // Any object id not matched above, including DiagnRS_g, is read as a
                        // two-byte diagnostic with a three-byte stride. With 15 samples the last
                        // one ends at 28 + 45 = 73.
                        clsCTR.clsDiagnRS lettura =
                            new clsCTR.clsDiagnRS();

                        lettura.qlf =
                            buf[offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + (3 * i)];

                        lettura.val.init(buf,
                            offset + 7 + 5 + 1 + 2 + 2 + 1 + 2 + 3 + 5 + 1 + (3 * i));

                        letture.Add(lettura);
                    }
                }
                #endregion

                #region "test sample"
                // The day step sits in the for header, so it also runs after continue. A
                // non-existent sample therefore still uses up its day.
                for (int i = 0; i < num_vals; i++, 
                                                dtrif += new TimeSpan(1, 0, 0, 0))
                {
                    bool isDatoNonEsistente;
                    bool isMisuraValid;
                    bool isMisuraInvalid;
                    bool isMisuraInOraLegale;
                    decimal dreturn;

                    // This type test repeats the one in the read loop, so each list entry is cast
                    // back to the exact type it was created as. Changing one chain without the
                    // other makes the cast throw, and decode then returns null.
                    if (is_Vm_g() ||
                        is_Vb_g())
                    {
                        clsCTR.clsOBJ_3bin lettura =
                            (clsCTR.clsOBJ_3bin)letture[i];

                        isDatoNonEsistente = lettura.isDatoNonEsistente();
                        isMisuraValid = lettura.isMisuraValid();
                        isMisuraInvalid = lettura.isMisuraInvalid();
                        isMisuraInOraLegale = lettura.isMisuraInOraLegale();
                        dreturn = lettura.getDecimalValue();
                    }
                    else if (is_Tot_Vm_g() ||
                            is_Tot_Vb_g() ||
                            is_Tot_Vme_g())
                    {
                        clsCTR.clsOBJ_4bin lettura = 
                            (clsCTR.clsOBJ_4bin)letture[i];

                        isDatoNonEsistente = lettura.isDatoNonEsistente();
                        isMisuraValid = lettura.isMisuraValid();
                        isMisuraInvalid = lettura.isMisuraInvalid();
                        isMisuraInOraLegale = lettura.isMisuraInOraLegale();
                        dreturn = lettura.getDecimalValue();
                    }
                    else if (is_Qcb_max_g())
                    {
                        clsCTR.clsQcb_max_g lettura =
                            (clsCTR.clsQcb_max_g)letture[i];

                        isDatoNonEsistente = lettura.isDatoNonEsistente();
                        isMisuraValid = lettura.isMisuraValid();
                        isMisuraInvalid = lettura.isMisuraInvalid();
                        isMisuraInOraLegale = lettura.isMisuraInOraLegale();
                        dreturn = lettura.getDecimalValue();
                    }
                    else
                    {
                        clsCTR.clsDiagnRS lettura =
                            (clsCTR.clsDiagnRS)letture[i];

                        isDatoNonEsistente = lettura.isDatoNonEsistente();
                        isMisuraValid = lettura.isMisuraValid();
                        isMisuraInvalid = lettura.isMisuraInvalid();
                        isMisuraInOraLegale = lettura.isMisuraInOraLegale();
                        dreturn = lettura.getDecimalValue();
                    }

                    // Non-existent samples add no item. The date still advances through the loop
                    // header.
                    if (isDatoNonEsistente)
                    {
                        continue;
                    }
                    else
                    {
                        if (isMisuraValid)
                        {
                            orogg.dati_validi.Add
                                (
                                    new clsObjGiornalieri.clsObjGiornalieriItem
                                        (
                                            dtrif,
                                            dreturn
                                        )
                                );
                        }
                        else if (isMisuraInvalid)
                        {
                            // Invalid daily samples are stored with the hourly item type. Both
                            // item types carry dt and val.
                            orogg.dati_invalidi.Add
                                (
                                    new clsObjOrari.clsObjOrariItem
                                        (
                                            dtrif,
                                            dreturn
                                        )
                                );
                        }
                    }
                }
                #endregion

                return orogg;
            }

            /// <summary>
            /// Result of decodeDatiOrari: the total plus two lists of clsObjOrariItem, one for
            /// valid and one for invalid samples. Each item holds a time and a decimal value.
            /// </summary>
            public class clsObjOrari
            {
                public clsCTR.clsOBJ_4bin
                    tot = new clsCTR.clsOBJ_4bin();

                public ArrayList
                    dati_validi = new ArrayList(1);

                public ArrayList
                    dati_invalidi = new ArrayList(1);

                public class clsObjOrariItem
                {
                    public DateTime dt;
                    public decimal val;

                    public clsObjOrariItem(DateTime dtv, decimal d)
                    {
                        dt = dtv;
                        val = d;
                    }
                }
            }

            /// <summary>
            /// Result of decodeDatiGiornalieri. dati_validi holds clsObjGiornalieriItem, while
            /// dati_invalidi is filled with clsObjOrari.clsObjOrariItem, so a reader must cast each
            /// list to its own item type.
            /// </summary>
            public class clsObjGiornalieri
            {
                public clsCTR.clsOBJ_4bin
                    tot = new clsCTR.clsOBJ_4bin();

                public ArrayList
                    dati_validi = new ArrayList(1);

                public ArrayList
                    dati_invalidi = new ArrayList(1);

                public class clsObjGiornalieriItem
                {
                    public DateTime dt;
                    public decimal val;

                    public clsObjGiornalieriItem(DateTime dtv, decimal d)
                    {
                        dt = dtv;
                        val = d;
                    }
                }
            }
            #endregion
        }
        #endregion

        #region "trace c p h" 
        public class clsCTRsms_p_h
        {
            private int ofg_idx;
            private clsCTR.clsP_h p;
        }

        /// <summary>
        /// Result returned for the P_h object id: the trace header together with the hourly series
        /// decoded from the same payload.
        /// </summary>
        public class clsCTRsms_trace_c_p_h
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjOrari dati =
                new clsCTRsms_trace_c.clsObjOrari();

            /// <summary>
            /// Keeps the passed header object itself and asks it to decode the series. The header
            /// must already have been decoded, because decodeDatiOrari reads its ofg and data_rif.
            /// </summary>
            public void decode(byte[] buf, int offset, 
                            clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati = 
                    this.trace_c.decodeDatiOrari(buf, offset);
            }
        }
        #endregion

        #region "trace c t h"
        /// <summary>
        /// Same shape as the P_h result, returned for the T_h object id.
        /// </summary>
        public class clsCTRsms_trace_c_t_h
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjOrari dati =
                new clsCTRsms_trace_c.clsObjOrari();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiOrari(buf, offset);
            }
        }
        #endregion

        #region "trace c qb h"
        /// <summary>
        /// Same shape as the P_h result, returned for the Qb_h object id.
        /// </summary>
        public class clsCTRsms_trace_c_Qb_h
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjOrari dati =
                new clsCTRsms_trace_c.clsObjOrari();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiOrari(buf, offset);
            }
        }
        #endregion

        #region "trace c qm h"
        /// <summary>
        /// Same shape as the P_h result, returned for the Qm_h object id.
        /// </summary>
        public class clsCTRsms_trace_c_Qm_h
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjOrari dati =
                new clsCTRsms_trace_c.clsObjOrari();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiOrari(buf, offset);
            }
        }
        #endregion

        #region "trace c vm g"
        /// <summary>
        /// Daily result returned for the Vm_g object id. dati is built by decodeDatiGiornalieri,
        /// whose sample width follows the id held by the passed header.
        /// </summary>
        public class clsCTRsms_trace_c_Vm_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            /// <summary>
            /// The passed header, already decoded, replaces the default trace_c, so the sample
            /// width and dates come from it.
            /// </summary>
            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c vb g"
        /// <summary>
        /// Daily result for the Vb_g object id. Its samples have the same four-byte stride as Vm_g.
        /// </summary>
        public class clsCTRsms_trace_c_Vb_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c tot_Vm g"
        /// <summary>
        /// Daily result for the Tot_Vm_g object id. Its samples are read with the five-byte stride.
        /// </summary>
        public class clsCTRsms_trace_c_Tot_Vm_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c tot_Vb g"
        /// <summary>
        /// Daily result for the Tot_Vb_g object id, with the five-byte stride.
        /// </summary>
        public class clsCTRsms_trace_c_Tot_Vb_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c tot_vme g"
        /// <summary>
        /// Daily result for the Tot_Vme_g object id, with the five-byte stride.
        /// </summary>
        public class clsCTRsms_trace_c_Tot_Vme_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c qcb_max g"
        /// <summary>
        /// Daily result for the Qcb_max_g object id. Its samples are read with the six-byte stride,
        /// ending at 28 + 90 = 118.
        /// </summary>
        public class clsCTRsms_trace_c_Qcb_max_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion

        #region "trace c diagnRS g"
        /// <summary>
        /// Daily result for the DiagnRS_g object id. Its samples are read with the three-byte
        /// stride of the fallback branch.
        /// </summary>
        public class clsCTRsms_trace_c_DiagnRS_g
            : clsCTRsms_voluntary
        {
            public clsCTRsms_trace_c trace_c = new clsCTRsms_trace_c();
            public clsCTRsms_trace_c.clsObjGiornalieri
                dati = new clsCTRsms_trace_c.clsObjGiornalieri();

            public void decode(byte[] buf, int offset,
                                clsCTRsms_trace_c trace_c)
            {
                this.trace_c = trace_c;

                dati =
                    this.trace_c.decodeDatiGiornalieri(buf, offset);
            }
        }
        #endregion
        #endregion

        #region "decode"
        /// <summary>
        /// Checks and dispatches one message starting at offset in sms. It needs offset + 140
        /// bytes. Returns null on either checksum mismatch, on an unrecognised _funct/_struct pair
        /// or object id, or on any exception.
        /// </summary>
        public clsCTRsms_voluntary decode(byte[] sms, int offset)
        {
            try
            {
                #region "crc test"
                int base_sms = offset;

                // The outer checksum covers message bytes 0 to 137, header and payload together.
                // The two bytes after them hold the expected value.
                byte[] _crcSMS = clsCTR.crc_dnp(sms,
                                                base_sms,
                                                138);

                // Only _crc is written before this check. After a mismatch, the other header
                // fields still hold the values from the previous message.
                copyByte(sms, _crc, base_sms + 138, 2);

                if (!clsCTR.isCrcValid
                        (_crc, _crcSMS))
                {
                    return null;
                }

                #endregion
                // The header fields are split out only after the outer check has passed.
                copyByte(sms, _add,
                    base_sms,
                    3);
                _profi = sms[base_sms + 3];
                _funct = sms[base_sms + 4];
                _aleo = sms[base_sms + 5];
                _struct = sms[base_sms + 6];
                _chan = sms[base_sms + 7];
                copyByte(sms, _cpa,
                    base_sms + 8,
                    2);
                copyByte(sms, _dati,
                    base_sms + 10,
                    128);

                #region "cpa test"
                // The second check covers just the 128 payload bytes at 10, the sum 3+1+1+1+1+1+2
                // of the header widths, and compares them with _cpa.
                byte[] _crcBODY =
                    clsCTR.crc_dnp(sms,
                    base_sms +
                    3 +
                    1 +
                    1 +
                    1 +
                    1 +
                    1 +
                    2,
                    128);

                if (!clsCTR.isCrcValid(_cpa,
                                        _crcBODY))
                {
                    return null;
                }
                #endregion

                #region "decode"
                // Dispatch uses the _funct and _struct values just read. Each branch decodes from
                // _dati at position 0, not from sms.
                if (isTableDecf_voluntary())
                {
                    clsCTRsms_table_decf td =
                        new clsCTRsms_table_decf();

                    td.decode(_dati,
                        0);

                    return td;
                }
                else if (isArrayEventi_voluntary())
                {
                    clsCTRsms_array_eventi ae =
                        new clsCTRsms_array_eventi();

                    ae.decode(_dati,
                        0);

                    return ae;
                }
                else if (isTraceC_voluntary())
                {
                    clsCTRsms_trace_c tc =
                        new clsCTRsms_trace_c();

                    // The trace header is decoded first because the is_ tests read its object id
                    // and the series decoders read its ofg and data_rif.
                    tc.decode(_dati,
                        0);

                    // Each matching branch hands the same tc to the wrapper, which keeps it as its
                    // trace_c. An id matching no branch gives null.
                    if (tc.is_P_h())
                    {
                        clsCTRsms_trace_c_p_h ph =
                            new clsCTRsms_trace_c_p_h();

                        ph.decode(_dati, 
                            0, tc);

                        return ph;
                    }
                    else if (tc.is_T_h())
                    {
                        clsCTRsms_trace_c_t_h th =
                            new clsCTRsms_trace_c_t_h();

                        th.decode(_dati,
                            0, tc);

                        return th;
                    }
                    else if (tc.is_Qm_h())
                    {
                        clsCTRsms_trace_c_Qm_h qmh =
                            new clsCTRsms_trace_c_Qm_h();

                        qmh.decode(_dati,
                            0, tc);

                        return qmh;
                    }
                    else if (tc.is_Qb_h())
                    {
                        clsCTRsms_trace_c_Qb_h qbh =
                            new clsCTRsms_trace_c_Qb_h();

                        qbh.decode(_dati,
                            0, tc);

                        return qbh;
                    }
                    else if (tc.is_Vm_g())
                    {
                        clsCTRsms_trace_c_Vm_g vmg =
                            new clsCTRsms_trace_c_Vm_g();

                        vmg.decode(_dati,
                            0, tc);

                        return vmg;
                    }
                    else if (tc.is_Vb_g())
                    {
                        clsCTRsms_trace_c_Vb_g vbg =
                            new clsCTRsms_trace_c_Vb_g();

                        vbg.decode(_dati,
                            0, tc);

                        return vbg;
                    }
                    else if (tc.is_Tot_Vm_g())
                    {
                        clsCTRsms_trace_c_Tot_Vm_g tvmg =
                            new clsCTRsms_trace_c_Tot_Vm_g();

                        tvmg.decode(_dati,
                            0, tc);

                        return tvmg;
                    }
                    else if (tc.is_Tot_Vb_g())
                    {
                        clsCTRsms_trace_c_Tot_Vb_g tvbg =
                            new clsCTRsms_trace_c_Tot_Vb_g();

                        tvbg.decode(_dati,
                            0, tc);

                        return tvbg;
                    }
                    else if (tc.is_Tot_Vme_g())
                    {
                        clsCTRsms_trace_c_Tot_Vme_g tvmeg =
                            new clsCTRsms_trace_c_Tot_Vme_g();

                        tvmeg.decode(_dati,
                            0, tc);

                        return tvmeg;
                    }
                    else if (tc.is_Qcb_max_g())
                    {
                        clsCTRsms_trace_c_Qcb_max_g tqcb =
                            new clsCTRsms_trace_c_Qcb_max_g();

                        tqcb.decode(_dati,
                            0, tc);

                        return tqcb;
                    }
                    else if (tc.is_DiagnRS_g())
                    {
                        clsCTRsms_trace_c_DiagnRS_g tdiagrs =
                            new clsCTRsms_trace_c_DiagnRS_g();

                        tdiagrs.decode(_dati,
                            0, tc);

                        return tdiagrs;
                    }
                    else return null;
                }
                else
                    return null;
                #endregion
            }
            catch (Exception)
            {
                // Any exception, such as an index past the end of a short sms, is reported as
                // null, the same as a checksum failure.
                return null;
            }
        }

        /// <summary>
        /// The three tests share _funct 86 and differ in _struct: 52, 86 and 83. They read the
        /// fields left by the last successful decode.
        /// </summary>
        public bool isTableDecf_voluntary()
        {
            if (_funct == (byte)86 && _struct == (byte)52)
                return true;
            else
                return false;
        }

        public bool isArrayEventi_voluntary()
        {
            if (_funct == (byte)86 && _struct == (byte)86)
                return true;
            else
                return false;
        }

        public bool isTraceC_voluntary()
        {
            if (_funct == (byte)86 && _struct == (byte)83) //S
                return true;
            else
                return false;
        }
        #endregion
        #endregion
    }
}
