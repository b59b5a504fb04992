/*
 * Extends SerialPort with write, read and DTR/RTS setters that also log each operation when a log
 * is set. Data is logged as a hex dump plus a printable view in which each byte gives one
 * character.
 */
using System;
using System.IO.Ports;

namespace ControlliV2 {
	// clsSeriale
	public class clsSeriale : SerialPort {
		private clsLogging mLog = null;
		private void addMsgLog(string s) {
			if (mLog != null) mLog.addMessage(s);
		} //  addMsgLog
		
		/// <summary>
		/// Bytes from space to 127 are decoded one at a time and all others become a space, so the
		/// text lines up byte for byte with the hex dump.
		/// </summary>
		private string getASCIIstr (byte[] buf, int offset, int len) {
			string aux = "";
			for (int i = 0, j = offset; i < len; i++, j++) {
				if ( (buf[j] >= (byte)' ') &&
					   (buf[j] <= (byte)127)) {
					   aux += System.Text.Encoding.UTF8.GetString (buf, j, 1);
				}
				else {
					aux += " ";
				}
			}
			return aux;			
		} // end getASCIIstr
		
		
		// serial with logging
		public void setLogging(clsLogging log) {
			mLog = log;
		} // end setLogging
		
		public void WriteWithLog(byte[] buf, int offset, int count) {
			string s = String.Format("clsSeriale.Write ({0}) : {1} # {2}",
				count, clsLogging.byteArrayToStringHex(buf, offset, count),
				getASCIIstr (buf, offset, count));
			addMsgLog(s);	
			this.Write(buf, offset, count);
		} // end WriteWithLog
		
		public void WriteWithLog(string s) {
			byte[] buf = System.Text.Encoding.UTF8.GetBytes(s);
			WriteWithLog(buf, 0, buf.Length);
		} // end WriteWithLog
		
		public int ReadWithLog(byte[] buf, int offset, int count) {
			// Reads first and logs afterwards, so a read that times out throws before anything is
			// logged.
			int numread = this.Read(buf, offset, count);
			string s = String.Format("clsSeriale.Read ({0}) : {1} # {2}",
				numread, 
				clsLogging.byteArrayToStringHex(buf, offset, numread),
				getASCIIstr (buf, offset, count));
			addMsgLog(s);
			return numread;			
		} // end ReadWithLog
		
		/// <summary>
		/// Sets the base property and logs the value read back.
		/// </summary>
		public bool DtrEnableWithLog {
			get {return base.DtrEnable;}
			set {
				this.DtrEnable = value;
				string s = String.Format("clsSeriale.Dtr : {0}", this.DtrEnable);
				addMsgLog(s);							
			} // end set 
		} // end sets/set
		
		public bool RtsEnableWithLog {
			get {return base.RtsEnable;}
			set {
				this.RtsEnable = value;
				string s = String.Format("clsSeriale.Rts : {0}", this.RtsEnable);
				addMsgLog(s);							
			} // end set 
		} // end sets/set

	} // end clsSeriale
	
} // end Namespace
