/*
 * Builds LOB operation requests and reads the server's replies for the BLOB and BFILE subclasses.
 * Each operation follows the same order. initializeLobdef clears the shared request fields, and
 * the method then sets the locator, operation code and flags. marshalFunHeader and marshalOlobops
 * write the request, and receiveReply reads messages until a status or error arrives. Along the
 * way, unmarshalTTIRPA copies the returned values back into those same fields, which the method
 * then returns from. Because all of this is instance state, two overlapping calls on one object
 * would overwrite each other's fields.
 */
using System;

#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	using Datum = oracle.sql.Datum;
	using Connection = java.sql.Connection;
	abstract internal class T4C8TTILob:T4CTTIfun
	{
		/// <summary>
		/// Resets every request field except rowsProcessed and lobd, so values left by a previous
		/// operation do not reach the next request or the reply parsing.
		/// </summary>
		virtual internal void  initializeLobdef()
		{
			sourceLobLocator = null;
			destinationLobLocator = null;
			sourceOffset = 0;
			destinationOffset = 0;
			destinationLength = 0;
			characterSet = 0;
			lobamt = 0;
			lobnull = false;
			lobops = 0;
			lobscn = null;
			lobscnl = 0;
			inBuffer = null;
			outBuffer = null;
			nullO2U = false;
			sendLobamt = false;
			varWidthChar = false;
			littleEndianClob = false;
			lobBytesRead = 0;
		}
		
		/// <summary>
		/// Writes a fixed list of pointer-or-null markers and lengths first, then the data for each
		/// present pointer in the same order. Below version 10000, offsets and the amount go as
		/// UB4. From 10000 on, the UB4 offset slots carry 0, 64-bit offsets follow lobscnl, and the
		/// amount is written last as SB8.
		/// </summary>
		internal virtual void  marshalOlobops()
		{
			
			bool shouldMarshall = (sendLobamt == true);
			int len = 0;
			
			if (sourceLobLocator != null)
			{
				len = sourceLobLocator.Length;
				meg.marshalPTR();
			}
			else
				meg.marshalNULLPTR();
			
			// The source length is 0 when there is no source locator.
			meg.marshalSB4(len);
			
			if (destinationLobLocator != null)
			{
				// destinationLength is recomputed only when a destination locator exists.
				// Otherwise it keeps its current value.
				destinationLength = destinationLobLocator.Length;
				meg.marshalPTR();
			}
			else
				meg.marshalNULLPTR();
			
			meg.marshalSB4(destinationLength);
			if (meg.versionNumber >= 10000)
				meg.marshalUB4(0);
			else
				meg.marshalUB4(sourceOffset);
			if (meg.versionNumber >= 10000)
				meg.marshalUB4(0);
			else
				meg.marshalUB4(destinationOffset);
			
			if (characterSet != 0)
				meg.marshalPTR();
			else
				meg.marshalNULLPTR();
			// Older servers get the amount marker here. From version 10000 it is sent after the
			// 64-bit offsets instead.
			if (shouldMarshall && meg.versionNumber < 10000)
				meg.marshalPTR();
			else
				meg.marshalNULLPTR();
			if (nullO2U == true)
				meg.marshalPTR();
			else
				meg.marshalNULLPTR();
			
			meg.marshalUB4(lobops);
			
			if (lobscnl != 0)
				meg.marshalPTR();
			else
				meg.marshalNULLPTR();
			meg.marshalSB4(lobscnl);
			if (meg.versionNumber >= 10000)
			{
				meg.marshalSB8(sourceOffset);
				meg.marshalSB8(destinationOffset);
				if (shouldMarshall)
					meg.marshalPTR();
				else
					meg.marshalNULLPTR();
			}
			
			
			// Payloads follow in the same order as their markers above, so a marker and its
			// payload must be changed together.
			if (sourceLobLocator != null)
			{
				meg.marshalB1Array(sourceLobLocator);
			}
			
			if (destinationLobLocator != null)
			{
				meg.marshalB1Array(destinationLobLocator);
			}
			
			if (characterSet != 0)
				meg.marshalUB2(characterSet);
			
			if (shouldMarshall && meg.versionNumber < 10000)
				meg.marshalUB4(lobamt);
			
			if (lobscnl != 0)
			{
				for (int loop = 0; loop < lobscnl; loop++)
					meg.marshalUB4(lobscn[loop]);
			}
			
			if (shouldMarshall && meg.versionNumber >= 10000)
				meg.marshalSB8(lobamt);
		}
		
		/// <summary>
		/// Reads one message code at a time until an error (4) or status (9) message ends the
		/// reply. An RPA message (8) refills the request fields. A LOB data message (14) copies
		/// data into outBuffer and records the count in lobBytesRead.
		/// </summary>
		internal virtual void  receiveReply()
		{
			bool read = true;
			
			// try to read the packet type
			while (read)
			{
				// parse out the protocol wrapping
				try
				{
					// A BreakNetException from any read inside the loop is swallowed, and reading
					// resumes with the next message code.
					int msg = meg.unmarshalSB1();
					
					// handle the packet according to its type
					switch (msg)
					{
						
						case 4: // error
							oer.init();
							oer.unmarshal();
							rowsProcessed = oer.getCurRowNumber();
							// Return code 1403 is not raised, but the reply still ends here.
							if (oer.getRetCode() != 1403)
								oer.processError();
							read = false;
							break;
						
						case 8: // RPA
							unmarshalTTIRPA();
							// Get the LOB data here if available
							break;
						
						case 9: // status
							read = false;
							break;
						
						case 14: // LOB data
							// Variable-width character data uses unmarshalClobUB2 only below
							// version 10101. Otherwise it uses the same reader as binary data.
							if ( varWidthChar == true && meg.versionNumber >= 10101)
								lobBytesRead = lobd.unmarshalLobData( outBuffer);
							else if (varWidthChar == true) 
								lobBytesRead = lobd.unmarshalClobUB2( outBuffer);
							else
								lobBytesRead = lobd.unmarshalLobData( outBuffer);
							break;
						
						default: 
							DatabaseError.throwSqlException(401);
							read = false;
							break;
						
					}
				}
				catch (oracle.net.ns.BreakNetException)
				{
				}
			}
		}
		
		/// <summary>
		/// Reads the RPA values in the order marshalOlobops declared them. The source locator is
		/// overwritten in place at its fixed length, while the destination comes back with a 2-byte
		/// length prefix. The character set, the amount (SB8 from version 10000, UB4 before) and
		/// the null indicator follow.
		/// </summary>
		virtual internal void  unmarshalTTIRPA()
		{
			int len;
			bool shouldUnmarshall = (sendLobamt == true);
			// Get LOB Locator -- not including length bytes -> fixed length
			if (sourceLobLocator != null)
			{
				len = sourceLobLocator.Length;
				meg.getNBytes(sourceLobLocator, 0, len);
			}
			
			// Get Destination LOB Locator -- including length bytes
			if (destinationLobLocator != null)
			{
				len = meg.unmarshalSB2();
				destinationLobLocator = meg.unmarshalNBytes(len);
			}
			if (characterSet != 0)
				characterSet = meg.unmarshalSB2();
			if (shouldUnmarshall == true)
			{
				if (meg.versionNumber >= 10000)
					lobamt = meg.unmarshalSB8();
				else
					lobamt = meg.unmarshalUB4();
			}
			if (nullO2U == true)
			{
				len = meg.unmarshalSB2();
				// This only ever sets lobnull and never clears it, so it relies on
				// initializeLobdef having reset it.
				if (len != 0)
					lobnull = true;
			}
		}
		
		/// <summary>
		/// Passes the fixed codes 3, 0 and 96 to the function header base. It then attaches the
		/// marshaling engine and error handler, and creates the LOB data helper on the same engine.
		/// </summary>
		internal T4C8TTILob(T4CMAREngine mar, T4CTTIoer err):base(3, 0, 96)
		{
			sourceLobLocator = null;
			destinationLobLocator = null;
			sourceOffset = 0;
			destinationOffset = 0;
			destinationLength = 0;
			characterSet = 0;
			lobamt = 0;
			lobnull = false;
			lobops = 0;
			lobscn = null;
			lobscnl = 0;
			nullO2U = false;
			sendLobamt = false;
			inBuffer = null;
			outBuffer = null;
			rowsProcessed = 0;
			lobBytesRead = 0;
			varWidthChar = false;
			littleEndianClob = false;
			lobd = null;
			
			setMarshalingEngine(mar);
			
			oer = err;
			lobd = new T4C8TTILobd(mar);
		}

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		/* Function Codes */
		internal const int KPLOB_READ = 2;
		internal const int KPLOB_WRITE = 64;
		internal const int KPLOB_WRITE_APPEND = 8192;
		internal const int KPLOB_PAGE_SIZE = 16384;
		internal const int KPLOB_FILE_OPEN = 256;
		internal const int KPLOB_FILE_ISOPEN = 1024;
		internal const int KPLOB_FILE_EXISTS = 2048;
		internal const int KPLOB_FILE_CLOSE = 512;
		internal const int KPLOB_OPEN = 32768;
		internal const int KPLOB_CLOSE = 65536;
		internal const int KPLOB_ISOPEN = 69632;
		internal const int KPLOB_TMP_CREATE = 272;
		internal const int KPLOB_TMP_FREE = 273;
		internal const int KPLOB_GET_LEN = 1;
		internal const int KPLOB_TRIM = 32;

		/* File Access Modes */
		internal const int KOKL_ORDONLY = 1;
		internal const int KOKL_ORDWR = 2;

		/* Backend File Access Mode */
		internal const int KOLF_ORDONLY = 11;

		/* Lob Locator flags */
		internal const byte KOLBLOPEN = 8;
		internal const byte KOLBLTMP = 1;
		internal const byte KOLBLRDWR = 16;
		internal const byte KOLBLABS = 64;
		internal const byte ALLFLAGS = 255;

		/* Lob Infomation flags */
		internal const byte KOLBLFLGB = 4;

		internal const byte KOLLFLG = KOLBLFLGB;
		internal const byte KOLL3FLG = 7;

		internal const byte KOLBLVLE = 64;

		/* Lob column types */
		internal const int DTYCLOB = 112;
		internal const int DTYBLOB = 113;

		internal byte[] sourceLobLocator;
		internal byte[] destinationLobLocator;
		internal long sourceOffset;
		internal long destinationOffset;
		internal int destinationLength;
		internal short characterSet;
		internal long lobamt;
		internal bool lobnull;
		internal long lobops;
		/// <summary>
		/// Extra UB4 values written at the end of the request. lobscnl is how many of them are
		/// sent.
		/// </summary>
		internal int[] lobscn;
		internal int lobscnl;
		internal bool nullO2U;
		/// <summary>
		/// When set, the amount is written into the request and read back from the RPA into lobamt.
		/// </summary>
		internal bool sendLobamt;
		internal byte[] inBuffer;
		internal byte[] outBuffer;
		internal int rowsProcessed;
		internal long lobBytesRead;
		
		/**
		* To identify UTF16 clobs
		*/
		internal bool varWidthChar;

		internal bool littleEndianClob;

		internal T4C8TTILobd lobd;

		internal abstract Datum createTemporaryLob(Connection conn, bool CacheLobs, int duration);
		
		internal abstract bool open(byte[] locator, int mode);
		
		internal abstract bool close(byte[] locator);
		
		internal abstract bool isOpen(byte[] locator);
		
		/// <summary>
		/// The requested amount goes out in lobamt. Data from the LOB data message lands in the
		/// caller's buffer, and the count actually received is returned.
		/// </summary>
		internal virtual long read(byte[] locator, long offset, long bytes_to_read, byte[] data)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_READ;
			
			sourceLobLocator = locator;
			sourceOffset = offset;
			lobamt = bytes_to_read;
			sendLobamt = true;
			
			outBuffer = data;
			
			marshalFunHeader();
			
			marshalOlobops();
			
			receiveReply();
			
			return lobBytesRead;
		}
		
		/// <summary>
		/// Sends len bytes starting at buf_offset after the arguments. The result is the amount
		/// from the reply's RPA, or len itself if no RPA arrives.
		/// </summary>
		internal virtual long write(byte[] locator, long offset, byte[] data, long buf_offset, long len)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_WRITE;
			
			sourceLobLocator = locator;
			sourceOffset = offset;
			lobamt = len;
			sendLobamt = true;
			
			inBuffer = data;
			
			marshalFunHeader();
			
			marshalOlobops();
			
			lobd.marshalLobData( data, buf_offset, len);
			
			receiveReply();
			
			return lobamt;
		}
		
		/// <summary>
		/// The length comes back in lobamt through the RPA because sendLobamt is set.
		/// </summary>
		internal virtual long getLength(byte[] locator)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_GET_LEN;
			
			sourceLobLocator = locator;
			
			sendLobamt = true;
			
			marshalFunHeader();
			
			marshalOlobops();
			
			receiveReply();
			
			return lobamt;
		}
		
		internal virtual long getChunkSize(byte[] locator)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_PAGE_SIZE;
			
			sourceLobLocator = locator;
			
			marshalFunHeader();
			
			// Setting the flag after the header is fine, because marshalOlobops is the first code
			// that reads it.
			sendLobamt = true;
			
			marshalOlobops();
			
			receiveReply();
			
			return lobamt;
		}
		
		internal virtual long trim(byte[] locator, long newlen)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_TRIM;
			
			sourceLobLocator = locator;
			// newlen is sent as the amount, and the value returned is whatever the reply leaves in
			// lobamt.
			lobamt = newlen;
			
			sendLobamt = true;
			
			marshalFunHeader();
			
			marshalOlobops();
			
			receiveReply();
			
			return lobamt;
		}
		
		internal virtual void freeTemporaryLob(byte[] locator)
		{
			
			initializeLobdef();
			
			lobops = KPLOB_TMP_FREE;
			
			sourceLobLocator = locator;
			
			marshalFunHeader();
			
			marshalOlobops();
			
			receiveReply();
		}

		/// <summary>
		/// Temporary locators, and those with the KPLOB_WRITE bit in byte 4, are opened locally by
		/// setting flag bits in byte 7 without a round trip. For example, byte 7 = 1 with mode 2
		/// becomes 1|8|16 = 25. Other locators send optyp with the mode as the amount, and success
		/// means a nonzero returned amount.
		/// </summary>
		internal virtual bool _open(byte[] locator, int mode, int optyp)
		{
			int ret = 0;
			if (((locator[7] & KOLBLTMP) == KOLBLTMP) || ((locator[4] & KPLOB_WRITE) == KPLOB_WRITE))
			{
				if ((locator[7] & KOLBLOPEN) == KOLBLOPEN)
				{
					// Opening a local locator that is already open raises error 445.
					DatabaseError.throwSqlException(445);
				}
				else
				{
					locator[7] = (byte) (locator[7] | KOLBLOPEN);
					if (mode == 2)
					{
						locator[7] = (byte) (locator[7] | KOLBLRDWR);
					}
					ret = 1;
				}
			}
			else
			{
				initializeLobdef();
				sourceLobLocator = locator;
				lobops = optyp;
				lobamt = mode;
				sendLobamt = true;
				
				marshalFunHeader();
				marshalOlobops();
				receiveReply();
				if (lobamt != 0)
				{
					ret = 1;
				}
			}
			return ret != 0;
		}
		
		/// <summary>
		/// Local locators are closed by clearing KOLBLOPEN and KOLBLRDWR, so 25 becomes 25 &amp;
		/// ~24 = 1. If the locator is not open, error 446 is raised. Other locators send optyp to
		/// the server. The result is true whenever no error is raised.
		/// </summary>
		internal virtual bool _close(byte[] locator, int optyp)
		{
			int ret = 1;
			// If temporary blob/file
			if (((locator[7] & KOLBLTMP) == KOLBLTMP) || ((locator[4] & KPLOB_WRITE) == KPLOB_WRITE))
			{
				if ((locator[7] & KOLBLOPEN) != KOLBLOPEN)
				{
					DatabaseError.throwSqlException(446);
				}
				else
					locator[7] = (byte) (locator[7] & ~(KOLBLOPEN | KOLBLRDWR));
			}
			else
			{
				initializeLobdef();
				sourceLobLocator = locator;
				lobops = optyp;
				
				marshalFunHeader();
				marshalOlobops();
				receiveReply();
			}
			return ret != 0;
		}
		
		/// <summary>
		/// Local locators report the KOLBLOPEN bit of byte 7. Other locators ask the server with
		/// nullO2U set, and a nonzero indicator length in the reply counts as open.
		/// </summary>
		internal virtual bool _isOpen(byte[] locator, int optyp)
		{
			int ret = 0;
			if (((locator[7] & KOLBLTMP) == KOLBLTMP) || ((locator[4] & KPLOB_WRITE) == KPLOB_WRITE))
			{
				if ((locator[7] & KOLBLOPEN) == KOLBLOPEN)
				{
					ret=1;
				}
			}
			else
			{
				initializeLobdef();
				sourceLobLocator = locator;
				lobops = optyp;
				nullO2U = true;
				marshalFunHeader();
				marshalOlobops();
				receiveReply();
				ret = (lobnull)?1:0;
			}
			return ret != 0;
		}
		
		private static readonly String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
