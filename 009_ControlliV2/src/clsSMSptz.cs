/*
 * Reads incoming SMS through clsModem in text mode. sms_setup must run first: it sends AT+CMGF=1,
 * AT+CSDH=0 and AT+CSCS with GSM, then queries storage and keeps the slot count that bounds the
 * scan. getFirstSMS reads slots from index 1 upward, decodes status, sender and timestamp from the
 * +CMGR header, takes the next response line as the body, deletes that slot and returns the
 * message.
 */
using System;
using System.Text;
using System.Collections;

namespace ControlliV2 {

	// The Sms layer : pz custom
	public class clsSMSptz {
		public clsSMSptz(clsModem modem) {
			mModem = modem;
		} // end constructor

		clsModem mModem = null;

		public bool sms_setup() {
			// PDU/Text mode
			ArrayList rsp = mModem.send_cmd_at_cmgf(1);
	        // Any step that does not end in OK, including a null list after a fault, stops setup
	        // with false and leaves numSM unchanged.
	        if (!clsModem.isLastRspOk(rsp)) return false;
			
			// detailed 
			rsp = mModem.send_cmd_at_csdh(0);
	        if (!clsModem.isLastRspOk(rsp)) return false;
			
			// charSet
			rsp = mModem.send_cmd_at_cscs(clsModem.charSet.GSM);
	        if (!clsModem.isLastRspOk(rsp)) return false;
			
			// query storage
			rsp = mModem.send_cmd_at_cpms_query();
	        if (!clsModem.isLastRspOk(rsp)) return false;

			// rsp[0] is the first line after the echo, the +CPMS information line when the modem
			// sends one.
			string last_rsp = Encoding.UTF8.GetString((byte[])rsp[0]);			
			if (last_rsp.StartsWith("+CPMS:")) {
				last_rsp = last_rsp.Substring(6);
				string[] parts = last_rsp.Split(',');
				// Three storages with name, used and total each make nine fields; "SM",3,30
				// repeated three times gives parts[2] = 30. A non-numeric field makes int.Parse
				// throw out of this method.
				if (parts.Length == 9) {
					// The third field is taken as the total number of slots in the first storage,
					// and it bounds the index scan in getFirstSMS.
					numSM = int.Parse(parts[2]);
					return true;
				} // end if { parts.Length == 9 }
				else return false;
			}
			return false;			
		}
		
		int numSM = 0;
		
		// return null if there aren't sms
		public clsSMS getFirstSMS() {
            // With numSM at 0, as before a successful setup, the loop does not run and null is
            // returned; empty slots and headers that fail to decode are skipped.
            for (int i = 1; i <= numSM; i++) {
				
                ArrayList rsp = mModem.send_cmd_at_cmgr(i, 0);
                if (clsModem.isLastRspOk(rsp)) {
                    string last_rsp = Encoding.UTF8.GetString((byte[])rsp[0]);
                    if (last_rsp.StartsWith("+CMGR:")) {
                        last_rsp = last_rsp.Substring(6);
                        string[] parts = last_rsp.Split(',');
                        clsSMS sms = new clsSMS();
                        sms.index = i;
                        if (sms.status.decode(parts[0])) {
                            if (sms.sender.decode(parts[1])) {
                                // The timestamp contains a comma, so Split cut it into parts[3]
                                // and parts[4]; they are joined back before decoding. parts[2] is
                                // not used.
                                if (sms.timestamp.decode(parts[3] + ',' + parts[4])) {
                                    // rsp[1] is the line after the header, the message text.
                                    sms.message = (byte[])rsp[1];
                                    // The slot is deleted before returning and the delete reply is
                                    // not checked.
                                    mModem.send_cmd_at_cmgd(sms.index, 0);
                                    return sms;
                                }
                            }
                        }
                    }
                }
            }
            return null;			
		} // end getFirstSMS


		public class clsSMS {
			
			public class clsSMS_phoneNumber {
				public string number;
				public bool decode(string s) {
					char[] trim = new char [2] { '"', ' ' };
					// Strips quotes and spaces at both ends; always reports success.
					number = s.Trim(trim);
					return true;
				}
			} // end class clsSMS_phoneNumber
			
			public clsSMS_phoneNumber sender = new clsSMS_phoneNumber();
			
			public class clsSMS_timestamp {
				public DateTime dt_local;
				public int gmt;
				public bool decode(string s) {
					try {
						char[] trim = new char [1] { '"' };
						s = s.Trim(trim);
						
						// Expects yy/MM/dd,hh:mm:ss followed by a signed three-character zone such
						// as +04, read here as an integer. Fields come from fixed offsets and the
						// two-digit year gets 2000 added; any parse error or invalid date returns
						// false.
						string plus_minus_gmt = s.Substring(s.Length - 3);
						gmt = int.Parse(plus_minus_gmt);

						int year = int.Parse(s.Substring(0, 2)) + 2000;
						int month = int.Parse(s.Substring(3, 2));
						int day = int.Parse(s.Substring(6, 2));
						int hour = int.Parse(s.Substring(9, 2));
						int minute = int.Parse(s.Substring(12, 2));
						int second = int.Parse(s.Substring(15, 2));
						dt_local = new DateTime(year, month, day, hour, minute, second);
						return true;
					} catch (Exception) {
						return false;
					}
				}
				public string getString() {
					string aux;
					// The sign comes from gmt and the magnitude is padded to two digits, so gmt -8
					// ends in -08 and gmt 4 in +04.
					if (gmt >= 0) {
						aux = String.Format("{0:d4}-{1:d2}-{2:d2}-{3:d2}-{4:d2}-{5:d2}+{6:d2}", 
							dt_local.Year, dt_local.Month, dt_local.Day,
							dt_local.Hour, dt_local.Minute, dt_local.Second,
							gmt);
					} else {
						aux = String.Format("{0:d4}-{1:d2}-{2:d2}-{3:d2}-{4:d2}-{5:d2}-{6:d2}", 
							dt_local.Year, dt_local.Month, dt_local.Day,
							dt_local.Hour, dt_local.Minute, dt_local.Second,
							-gmt);
					} // end if-else
					return aux;
				}
			} // end class clsSMS_timestamp			
			public clsSMS_timestamp timestamp = new clsSMS_timestamp();
			
			public class clsSMS_status {
				public enum stato {REC_UNREAD, REC_READ, STO_UNSENT, STO_SENT, ALL};
				public stato status;
				public bool decode(string s) {
					// The field is still quoted, so each status is found with Contains.
					if (s.Contains("REC UNREAD")) status = stato.REC_UNREAD;
					else if (s.Contains("REC READ")) status = stato.REC_READ;
					else if (s.Contains("STO UNSENT")) status = stato.STO_UNSENT;
					else if (s.Contains("STO SENT")) status = stato.STO_SENT;
					else if (s.Contains("ALL")) status = stato.ALL;
					else return false;
					return true;
				}
			} // end class clsSMS_status
			
			public clsSMS_status status = new clsSMS_status();
			
			public byte[] message;
			public int index;
		} // end class clsSMS
				
		
		
	} // end Class
	
} // end Namespace
