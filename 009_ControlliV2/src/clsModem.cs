/*
 * Drives a serial modem with Hayes AT commands through a background receive thread running a small
 * state machine. start launches the thread, which sends ATV1E1 and reaches idle on an OK line or
 * fault on timeout; commands must wait for that, because the thread creates the completion event
 * they use. Each send_cmd method writes one command, blocks until the thread sees a final result
 * code, a fault or the timeout, and returns the lines between CR LF pairs, result code last.
 * Received bytes pile up in a growable buffer that the thread parses and trims from the front;
 * stop ends the loop and waits.
 */
using System;
using System.Collections;
using System.IO.Ports;
using System.Text;
using System.Threading;

namespace ControlliV2 {
	
	// The Hayes+AT layer
	public class clsModem {
		
		/// <summary>
		/// Timeout in milliseconds handed to every command below; the parser counts it only in 100
		/// ms periods during which no byte arrived.
		/// </summary>
		int tmo = 1000;
		public int timeout {
			get {return tmo;}
			set {tmo = value;}
		}
		
		clsModem.cls_at_parser at_parser;
		
		/// <summary>
		/// The parser needs both the port and the log before start is called, since its thread
		/// writes to the port as soon as it runs.
		/// </summary>
		public clsModem(clsSeriale com, clsLogging log) {
			at_parser = new cls_at_parser();
			at_parser.setCom(com);
			at_parser.setLogging(log);
		}
		
		/// <summary>
		/// Blocks until the receive loop finishes its current pass, which can include one read of
		/// up to 100 ms, and exits.
		/// </summary>
		public void stop() {
			at_parser.stopAT();
		} // end stop
		
		/// <summary>
		/// Blocks until the ATV1E1 handshake gets OK; if the modem faults instead, this returns
		/// once the parser is in fault.
		/// </summary>
		public void start() {
			at_parser.startAT();
			while (!at_parser.isIdle() && !at_parser.isFault())	Thread.Sleep(100);
		} // end start
		
								
		/// <summary>
		/// Each send_cmd method returns the response list, or null when the command faulted or
		/// timed out; the final result code is last, any information lines precede it, and the echo
		/// is never included.
		/// </summary>
		public ArrayList send_cmd_at() {
        	at_parser.at_send_cmd_type_rsp("AT\r", tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at
		
		public enum charSet {GSM, UCS2, IRA, HEX, PCCP, PCDN, ISO_8859_1};
		
		/// <summary>
		/// All seven charSet values map to a quoted name, with ISO_8859_1 sent as 8859-1; only an
		/// out-of-range cast value would leave the parameter empty.
		/// </summary>
		public ArrayList send_cmd_at_cscs(charSet cs) {
			string s = "";
			if (cs == charSet.GSM) s = "\"GSM\"";
			else if (cs == charSet.UCS2) s = "\"UCS2\"";
			else if (cs == charSet.HEX) s = "\"HEX\"";
			else if (cs == charSet.IRA) s = "\"IRA\"";
			else if (cs == charSet.ISO_8859_1) s = "\"8859-1\"";
			else if (cs == charSet.PCCP) s = "\"PCCP\"";
			else if (cs == charSet.PCDN) s = "\"PCDN\"";
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CSCS={0}\r", s), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_cscs
		
		/// <summary>
		/// AT+CMGF selects the message format: 0 for PDU, 1 for text.
		/// </summary>
		public ArrayList send_cmd_at_cmgf(int mode) {
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CMGF={0}\r", mode), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_cmgf
		
		public ArrayList send_cmd_at_csdh(int mode) {
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CSDH={0}\r", mode), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_csdh
		
		public ArrayList send_cmd_at_cpms_query() {
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CPMS?\r"), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_cpms_query
		
		/// <summary>
		/// For AT+CMGR the list holds the header line first and the message text second, which is
		/// how getFirstSMS reads it.
		/// </summary>
		public ArrayList send_cmd_at_cmgr(int pos, int mode) {
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CMGR={0},{1}\r", pos, mode), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_cmgr

		public ArrayList send_cmd_at_cmgd(int pos, int delflag) {
			at_parser.at_send_cmd_type_rsp(String.Format("AT+CMGD={0},{1}\r", pos, delflag), tmo);
        	return at_parser.at_send_cmd_type_rsp_get_rsps();
		} // end send_cmd_at_cmgd
		
		/// <summary>
		/// A non-null list built by the parser has at least one entry, because the final result
		/// code is added before the list is published.
		/// </summary>
		public static byte[] getLastRsp(ArrayList rsp) {
			if (rsp == null) return null;
			return (byte[])rsp[rsp.Count - 1];
		} // end getLastRsp
		
		/// <summary>
		/// True only for an exact OK line; ERROR, +CME ERROR, +CMS ERROR and a null list all give
		/// false.
		/// </summary>
		public static bool isLastRspOk(ArrayList rsp) {
			byte[] last = getLastRsp(rsp);
			return last != null && cls_at_parser.is_resultcode_ok(last);
		} // end isLastRspOk

		/// <summary>
		/// Callers reach it only through startAT, stopAT, the send methods, the response getter and
		/// the two state queries; everything else runs on the receive thread.
		/// </summary>
		class cls_at_parser {
			
			// ==============================================================
			
			enum stato {
				/// <summary>
				/// OFF until the thread sends ATV1E1; INIT_ECHO waits for its OK; IDLE files
				/// unsolicited lines; the two WAIT states first expect the command echo and then
				/// the lines up to a final result code; FAULT has no handler in the loop, so
				/// parsing stops there.
				/// </summary>
				STATO_OFF,
				STATO_FAULT, STATO_INIT_ECHO, STATO_IDLE,
				STATO_WAIT_AT_ECHO_TYPE_RSP,  
                STATO_WAIT_AT_RSP_END_TYPE_RSP
			}; // end enum stato

			/// <summary>
			/// Milliseconds counted against at_cmd_tmo; it grows by at_rx_tmo only when a read
			/// times out, so bytes arriving more often than every 100 ms keep it from advancing.
			/// </summary>
			int at_cmd_timer;
			int at_cmd_tmo;
			
			
			// ==============================================================
			
			// result codes

			static byte[] rspOk = new byte[] {(byte)'O',(byte)'K'};

			static byte[] rspError = new byte[] {
				(byte)'E',(byte)'R',(byte)'R',(byte)'O',(byte)'R'};

			static byte[] rspCmeError = new byte[] {
				(byte)'+',(byte)'C',(byte)'M',(byte)'E',(byte)' ',
				(byte)'E',(byte)'R',(byte)'R',(byte)'O',(byte)'R'};

			static byte[] rspCmsError = new byte[] {
				(byte)'+',(byte)'C',(byte)'M',(byte)'S',(byte)' ',
				(byte)'E',(byte)'R',(byte)'R',(byte)'O',(byte)'R'};

			/// <summary>
			/// Exact match, so a line with anything after OK is not OK.
			/// </summary>
			public static bool is_resultcode_ok(byte[] rc) {
				return isSameByteArray(rc, rspOk);
			} // end is_resultcode_ok
			
			public static bool is_resultcode_error(byte[] rc) {
				return isSameByteArray(rc, rspError);
			} // end is_resultcode_error
			
			/// <summary>
			/// Prefix match, so +CME ERROR followed by a code counts as well as the bare text.
			/// </summary>
			public static bool is_resultcode_cme_error(byte[] rc) {
				return isSameStartByteArray(rc, rspCmeError);
			} // end is_resultcode_cme_error
			
			public static bool is_resultcode_cms_error(byte[] rc) {
				return isSameStartByteArray(rc, rspCmsError);
			} // end is_resultcode_cms_error
			
			/// <summary>
			/// These four final result codes end a command; any other line is kept as part of the
			/// response.
			/// </summary>
			public static bool is_resultcode_cmd_with_rsp(byte[] rc) {
				if (is_resultcode_ok(rc) || is_resultcode_error(rc) ||
					is_resultcode_cme_error(rc) || is_resultcode_cms_error(rc)) return true;
				else return false;
			} // end is_resultcode_cmd_with_rsp
			
			
			// ==============================================================
			
			Thread atrx_thrd = null;
			
			clsSeriale mCom = null;
			clsLogging mLog = null;
			/// <summary>
			/// Set by the thread as its last act; stopAT replaces it with a fresh event before
			/// raising the flag, so it waits on the very event the thread will signal.
			/// </summary>
			ManualResetEvent atrx_closed = null;
			bool atrx_start_closing = false;
			
			/// <summary>
			/// Bytes received and not yet consumed; parsing always starts at offset 0 and trims
			/// consumed lines from the front.
			/// </summary>
			clsQueueRx bufrx = null;

			stato at_stato = stato.STATO_OFF;		
			/// <summary>
			/// Read timeout per loop pass in milliseconds, and the step by which at_cmd_timer
			/// advances.
			/// </summary>
			int at_rx_tmo = 100;

			ArrayList urcs = null;
			/// <summary>
			/// Lines of the last completed command; null while a command runs and after a fault or
			/// timeout.
			/// </summary>
			ArrayList rsps = null;
					
							
				
			
			public void setLogging(clsLogging log) {mLog = log;}
			
			public void setCom(clsSeriale com) {mCom = com;}
							
				
			/// <summary>
			/// Must run before any send: the thread creates at_cmd_ended, bufrx and urcs, and the
			/// send methods use at_cmd_ended at once; clsModem.start waits for idle, which
			/// guarantees they exist.
			/// </summary>
			public void startAT() {
				atrx_thrd = new Thread(this.atrx_handler);
				atrx_thrd.Start();
			} // end startAT

			/// <summary>
			/// Only raises the flag; the loop checks it at the end of each pass.
			/// </summary>
			public void stopAT() {
				atrx_closed = new ManualResetEvent(false);
				atrx_start_closing = true;
				atrx_closed.WaitOne();
			} // end stop		
			
			ManualResetEvent at_cmd_ended = null;

			/// <summary>
			/// The event is reset and rsps cleared before writing, so a fault leaves null behind.
			/// The state is set after the write, and the caller then blocks until the thread
			/// signals at_cmd_ended from one of the two wait states, on success, fault or timeout.
			/// </summary>
			public void at_send_cmd_type_rsp(byte[] cmd, int offset, int len, int tmo) {
				at_cmd_ended.Reset();
				rsps = null;
				at_cmd_timer_reset();
				at_cmd_set_tmo(tmo);
				mCom.WriteWithLog(cmd, offset, len);
				at_set_stato(stato.STATO_WAIT_AT_ECHO_TYPE_RSP);
				at_cmd_ended.WaitOne();
			} // end at_send_cmd_type_rsp

			public void at_send_cmd_type_rsp(byte[] cmd, int tmo) {
				this.at_send_cmd_type_rsp(cmd, 0, cmd.Length, tmo);
			} // end at_send_cmd_type_rsp
			
			public void at_send_cmd_type_rsp(string cmd, int tmo) {
				byte[] buf = Encoding.UTF8.GetBytes(cmd);
				this.at_send_cmd_type_rsp(buf, 0, cmd.Length, tmo);
			} // end at_send_cmd_type_rsp
			
			/// <summary>
			/// Returns the list from the last command that completed; after a fault or timeout it
			/// is null.
			/// </summary>
			public ArrayList at_send_cmd_type_rsp_get_rsps() {
				return rsps;
			} // end at_send_cmd_type_rsp_get_rsps
			
			public bool isIdle() {
				if (at_stato == stato.STATO_IDLE) return true;
				else return false;
			} // end isIdle
			
			public bool isFault() {
				return at_stato == stato.STATO_FAULT;
			} // end isFault
			
			
			// ==============================================================
		    // --------------------------------------------------------------
			
			void addMsgLog(string s) {
				if (mLog != null) mLog.addMessage(s);
			} //  addMsgLog
			
			string at_get_stato_str(stato st) {
				if (st == stato.STATO_OFF) return "STATO_OFF";
				else if (st == stato.STATO_FAULT) return "STATO_FAULT";
				else if (st == stato.STATO_INIT_ECHO) return "STATO_INIT_ECHO";
				else if (st == stato.STATO_IDLE) return "STATO_IDLE";
				else if (st == stato.STATO_WAIT_AT_ECHO_TYPE_RSP) return "STATO_WAIT_AT_ECHO_TYPE_RSP";
				else if (st == stato.STATO_WAIT_AT_RSP_END_TYPE_RSP) return "STATO_WAIT_AT_RSP_END_TYPE_RSP";
				else return "NOT_DEFINED";
			} // end at_get_stato_str
			
			
			//==============================================================
			// some utilities...
			static bool isSameByteArray (byte[] buf1, byte[] buf2) {
				if (buf1.Length == buf2.Length) {
					for (int i=0; i<buf1.Length; i++) {
						if (buf1[i] != buf2[i]) return false;
					}
					return true;
				}
				else return false;
			} // end isSameByteArray
			
			/// <summary>
			/// Compares only the first buf2.Length bytes of buf1; a shorter buf1 is never a match.
			/// </summary>
			static bool isSameStartByteArray (byte[] buf1, byte[] buf2) {
				if (buf1.Length < buf2.Length) return false;
				byte[] buf = new byte[buf2.Length];
				for (int i=0; i<buf.Length; i++) buf[i] = buf1[i];
				return isSameByteArray(buf, buf2);
			} // end isSameStartByteArray			

					
			// =============================================================
			// =============================================================
			// =============================================================
			// =============================================================
			void atrx_handler() {
				// The events, buffer and list are created here on the thread, so nothing can use
				// them until the thread has started.
				atrx_closed = new ManualResetEvent(false);
				at_cmd_ended = new ManualResetEvent(false);
				bufrx = new clsQueueRx(512);
				urcs = new ArrayList(8);
				
				
				// ATV1E1 asks for verbose result codes and echo, which the echo check in the wait
				// states relies on.
				at_send_init_echo();
				do {
					// First drain whatever the port already holds, so the state handlers see it in
					// this pass.
					int len = mCom.BytesToRead;
					
					if (len > 0) {
						byte[] buf = new byte[len];
						int tot = mCom.ReadWithLog(buf, 0, len);
						bufrx.insert(buf, 0, tot);
					}
						
					// Exactly one state handler runs per pass; in FAULT and OFF bytes keep
					// arriving in bufrx but are never parsed.
					if (at_stato == stato.STATO_INIT_ECHO) {
						if (at_init_echo_is_ok_rsp()) {
							at_to_idle();
						}
						else if (at_cmd_is_tmo()) {
							at_set_fault();
						}
					}
					else if (at_stato == stato.STATO_IDLE) {
						at_parse_idle_rxed();
					}
					else if (at_stato == stato.STATO_WAIT_AT_ECHO_TYPE_RSP) {
						at_parse_wait_at_echo_type_rsp();
					}
					else if (at_stato == stato.STATO_WAIT_AT_RSP_END_TYPE_RSP) {
						at_parse_wait_at_rsp_end_type_rsp();
					}
						
					// rx for at_rx_tmo ms
					try {
        	 			// This read waits up to at_rx_tmo ms and paces the loop; only a timeout
        	 			// advances at_cmd_timer. With tmo 1000, at_cmd_timer > at_cmd_tmo first
        	 			// holds after eleven silent reads, about 1100 ms.
        	 			mCom.ReadTimeout = at_rx_tmo;
						byte[] buf = new byte[64];
						int tot = mCom.ReadWithLog(buf, 0, 64);
						if (tot > 0) bufrx.insert(buf, 0, tot);
					} catch (TimeoutException) {
						at_cmd_timer += at_rx_tmo;
					}

				} while (!atrx_start_closing);
				// Signals whichever event stopAT stored last.
				atrx_closed.Set();				
			} // end atrx_handler
			
			
			// ==============================================================
			// ==============================================================
			
			void at_set_stato(stato st) {
				addMsgLog(String.Format("AT : STATO : {0} -> {1}", 
					at_get_stato_str(at_stato), at_get_stato_str(st)));
				at_stato = st;
			}
			
			void at_generic_send (string s, int tmo, stato ns) {
				byte[] data = Encoding.UTF8.GetBytes(s);
				at_generic_send(data, tmo, ns);
			} // end at_generic_send
			
			/// <summary>
			/// Called only for the ATV1E1 handshake; unlike at_send_cmd_type_rsp it neither blocks
			/// nor touches at_cmd_ended.
			/// </summary>
			void at_generic_send (byte[] cmd, int offset, int len, int tmo, stato ns) {
				at_cmd_tmo = tmo;
				at_cmd_timer_reset();
				mCom.WriteWithLog(cmd, offset, len);
				at_set_stato(ns);	
			} // end at_generic_send

			void at_generic_send (byte[] cmd, int tmo, stato ns) {
				this.at_generic_send(cmd, 0, cmd.Length, tmo, ns);
			} // end at_generic_send

			void at_cmd_timer_reset() {at_cmd_timer = 0;}
			/// <summary>
			/// Strictly greater, so reaching the limit exactly is not yet a timeout.
			/// </summary>
			bool at_cmd_is_tmo() {
				if (at_cmd_timer > at_cmd_tmo) return true;
				else return false;
			}
			
			void at_cmd_set_tmo (int tmo) {at_cmd_tmo = tmo;}
			
			// ==============================================================
			
			void at_send_init_echo() {
				at_generic_send ("ATV1E1\r", 1000, stato.STATO_INIT_ECHO);
			} // end at_send_init_echo
			
			void at_to_idle() {
				at_set_stato(stato.STATO_IDLE);
			}
									
			bool at_init_echo_is_ok_rsp() {
				// Pairs are taken two entries at a time, (0,1), (2,3) and so on. On OK everything
				// up to its closing CR LF is dropped, echo included; otherwise nothing is removed
				// and the same bytes are scanned again next pass. ATV1E1, CR, CR LF, OK, CR LF
				// puts CR LF at 7 and 11, the line is OK, and 13 bytes are removed.
				ArrayList ncrlf = bufrx.searchAll(clsQueueRx.crlf);
	        	while (ncrlf.Count > 1) {
					byte[] urc = at_get_urc(ncrlf);
					
					if (is_resultcode_ok(urc)) {
						int pos2 = (int)ncrlf[1] + 2;
						bufrx.remove(pos2);
						return true;
					} 
					else at_go_next_urc(ncrlf);
				}
				return false;
			} // end at_init_echo_is_ok_rsp
			
			void at_set_fault() {
				at_set_stato(stato.STATO_FAULT);
			} // end at_set_fault
			
			// ==============================================================			
			
			byte[] at_get_urc(ArrayList ncrlf) {
				// Each entry of ncrlf is the offset of a CR LF; entries 0 and 1 bracket one line.
				int pos1 = (int)ncrlf[0];
				int pos2 = (int)ncrlf[1];
				
				byte[] urc = bufrx.getURC(pos1, pos2);
				return urc;
			} // end at_get_urc
			
			void at_go_next_urc(ArrayList ncrlf) {
				ncrlf.RemoveAt(0);
				ncrlf.RemoveAt(0);
			} // end at_go_next_urc
			
			void at_add_new_urc(byte[] urc) {urcs.Add(urc);}
			
			/// <summary>
			/// pos2 is read before the two entries are dropped, since dropping shifts the list; the
			/// bytes through the closing CR LF then leave the buffer, which makes any remaining
			/// ncrlf offsets stale.
			/// </summary>
			void at_add_new_urc(ArrayList ncrlf) {
				int pos2 = (int)ncrlf[1] + 2;
				at_add_new_urc(at_get_urc(ncrlf));
				at_go_next_urc(ncrlf);
				bufrx.remove(pos2);
			} // end at_add_new_urc
			
			
			// ==============================================================			
			
			void at_parse_idle_rxed() {
				// Handles at most one line per pass. A line must start right at offset 0 with CR
				// LF; any other bytes ahead of two CR LFs put the parser in fault.
				ArrayList ncrlf = bufrx.searchAll(clsQueueRx.crlf);
				if (ncrlf.Count > 1) {
					int start_pos = (int)ncrlf[0];
					if (start_pos == 0) {
						at_add_new_urc(ncrlf);
					} // any endline before message token
					else at_set_fault();
				} // end if
			} // end at_parse_idle_rxed

			/// <summary>
			/// Unsolicited lines in front of the echo are filed first, rescanning after each
			/// because removal shifts the offsets.
			/// </summary>
			void at_parse_wait_at_echo_type_rsp() {
				ArrayList ncrlf = bufrx.searchAll(clsQueueRx.crlf);
		
				while (ncrlf.Count > 1) {
					int start_pos = (int)ncrlf[0];
					
					if (start_pos == 0) {
						at_add_new_urc(ncrlf);
						ncrlf = bufrx.searchAll(clsQueueRx.crlf);
					} // any endline before message token
					else {
						break;
					}
				}
				
				// Two bytes are needed before isStartAT can look at them. Anything but A then T,
				// in either case, ends the command as a fault; with one byte or none, only the
				// timeout can end it.
				if (bufrx.getLen() > 1) {
					if (bufrx.isStartAT()) {
						at_set_stato(stato.STATO_WAIT_AT_RSP_END_TYPE_RSP);
					}
					else {
						at_cmd_ended.Set();
						at_set_fault();
					} // end not AT
				} // end if {len() > 1}
				else if (at_cmd_is_tmo()) {
					at_cmd_ended.Set();
					at_set_fault();
				}
			} // end at_parse_wait_at_echo_type_rsp
			
			void at_parse_wait_at_rsp_end_type_rsp() {
				ArrayList ncrlf = bufrx.searchAll(clsQueueRx.crlf);
				// Lines are gathered here and published only when a final result code arrives, so
				// the caller never sees a partial list.
				ArrayList rspsaux = new ArrayList();
		
				// This walks adjacent pairs one entry at a time, since a line's closing CR LF also
				// opens the next; the echo has no CR LF in front, so it never becomes a line. AT,
				// CR, CR LF, OK, CR LF gives CR LF at 3 and 7, line OK, and remove(9) empties the
				// buffer.
				while (ncrlf.Count > 1) {
					byte[] urc = at_get_urc(ncrlf);
					
					// Two adjacent CR LFs, as before a final OK, give null and are skipped.
					if (urc != null) {
						rspsaux.Add(urc);
						if (is_resultcode_cmd_with_rsp(urc)) {
							int pos2 = (int)ncrlf[1] + 2;
							bufrx.remove(pos2);
							rsps = rspsaux;
							at_cmd_ended.Set();
							at_to_idle();
							return;
						} // resultcode is OK or ERROR or ...
						else {
							ncrlf.RemoveAt(0);
							continue;
						}
					} // at least one urc
					else {
						ncrlf.RemoveAt(0);
					}
				} // end while {use cr-lf}
				
				if (at_cmd_is_tmo()) {
					// On timeout all buffered bytes are discarded, so a late reply is not parsed
					// as the answer to the next command.
					bufrx.remove(bufrx.getLen());
					at_cmd_ended.Set();
					at_set_fault();
				}
			} // end at_parse_wait_at_rsp_end_type_rsp
			
			
			// ==============================================================
			// ==============================================================
			private class clsQueueRx {
				
				/// <summary>
				/// Only ever grows; buflen marks how much of it holds data.
				/// </summary>
				byte[] buf;
				int buflen;
				
				public clsQueueRx(int dim) {
					if (dim < 1) dim = 1;
					buf = new byte[dim];
					buflen = 0;
				} // end constructor
				
				public int getLen() {return buflen;}
				
				/// <summary>
				/// Reads buf[0] and buf[1] regardless of buflen, so callers check getLen() &gt; 1
				/// first.
				/// </summary>
				public bool isStartAT() {
					byte ch1 = this.buf[0];
					byte ch2 = this.buf[1];
					
					if (ch1 == 'A' || ch1 == 'a') {
						if (ch2 == 'T' || ch2 == 't') {
							return true;
						}
					}
					return false;					
				} // end isStartAT
				
				public static byte[] crlf = new byte[2] {13, 10};
				
				public void insert (byte[] dati, int offset, int num) {
					ridimensiona(num);
					int i;
					int s1 = offset;
					int d1 = buflen;
					for (i=0; i<num; i++, s1++, d1++) {
						buf[d1] = dati[s1];
					}
					buflen = d1;					
				} // end insert
				
				/// <summary>
				/// Returns the first offset where token matches, or -1; a token longer than the
				/// data never matches.
				/// </summary>
				public int search (byte[] token, int offset, int len) {
					int len1 = buflen;
					
					if (len1 >= len) {
						len1 -= len;
						len1++;
						for (int i=0; i<len1; i++) {
							int j;
							int k = offset;					
							for (j=0; j<len; j++, k++) {
								if (token[k] != this.buf[i + j]) break;
							} // end for {j}
							if (j == len) return i;						
						} // end for {i}
					}
					return -1;
				} // end search
				
				public int search (byte[] token) {
					return search(token, 0, token.Length);
				} // end search

				
				/// <summary>
				/// Returns every offset where token starts, in rising order.
				/// </summary>
				public ArrayList searchAll (byte[] token, int offset, int len) {
					ArrayList v = new ArrayList(8);
					int len1 = buflen;
					
					if (len1 >= len) {
						len1 -= len;
						len1++;
						
						for (int i=0; i<len1; i++) {
							int j;
							int k = offset;					
							int m = i;
							
							for (j=0; j<len; j++, k++, m++ ) {
								if (token[k] != this.buf[m]) break;
							} // end for {j}
							
							if (j == len) v.Add(i);						
						} // end for {i}
					}
					return v;
				} // end searchAll

				public ArrayList searchAll (byte[] token) {
					return searchAll(token, 0, token.Length);
				} // end searchAll

				/// <summary>
				/// Drops the first pos bytes and moves the rest to the front; buflen 12 with pos 9
				/// leaves the last 3 bytes at offsets 0 to 2.
				/// </summary>
				public void remove (int pos) {
					int iMax = buflen - pos;
					int s1, d1;
					for (s1=0, d1=pos; s1 < iMax; s1++, d1++) {
						buf[s1] = buf[d1];
					}
					buflen = iMax;					
				} // end remove
				
				/// <summary>
				/// pos1 and pos2 are offsets of two CR LFs; the line is the bytes after the first
				/// and before the second. 3 and 7 give offsets 5 and 6, length 2; adjacent CR LFs
				/// give length 0 and null.
				/// </summary>
				public byte[] getURC (int pos1, int pos2) {
					int s1 = pos1 + 2;
					int len = pos2 - pos1 - 2;
					
					if (len > 0) {
						byte[] urc = new byte[len];
					
						for (int d1=0; d1<len; s1++, d1++) {
							urc[d1] = buf[s1];
						}
						return urc;
					} // end len > 0
					else return null;

				} // end getURC
				
				public byte this [int index] {
					get { return buf[index];}
					set { buf[index] = value;}
				} // end sets/set
				
				/// <summary>
				/// The new size is exactly buflen plus numToAdd, with no spare room, so every
				/// insert that overflows copies the whole buffer again.
				/// </summary>
				void ridimensiona(int numToAdd) {
					int newlen = buflen + numToAdd;
					if (newlen > buf.Length) {
						byte[] tmpbuf = new byte[newlen];
						for (int i=0; i<buf.Length; i++) tmpbuf[i] = buf[i];
						buf = tmpbuf;
					}
				}
			} // end cls_at_parser.clsQueueRx			
		} // end cls_at_parser		
	} // end Class
	
} // end Namespace
