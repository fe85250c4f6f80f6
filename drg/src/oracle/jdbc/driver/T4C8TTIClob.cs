/*
 * Builds character-LOB requests on the marshaling engine inherited from T4C8TTILob: creating a
 * temporary CLOB, reading and writing character ranges, and opening, closing or testing whether a
 * LOB is open. Each data request calls initializeLobdef, fills the shared request fields (lobops,
 * sourceLobLocator, offsets, lobamt), calls marshalFunHeader and marshalOlobops, then
 * receiveReply, and reads fields such as lobamt and lobBytesRead back afterwards. Reads and writes
 * test flag bits in locator bytes 6 and 7 to pick between UTF-16 conversion (UCS-2 for servers
 * below version number 10101) and the CHAR/NCHAR converters. Request and reply state live in
 * instance fields, so an instance carries one request at a time.
 */
using System;
using IKVM.Attributes;
namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	
	
	sealed class T4C8TTIClob:T4C8TTILob
	{
		/// <summary>
		/// One-element array holding the byte count handed to CHARBytesToJavaChars or
		/// NCHARBytesToJavaChars; it is allocated once in the constructor and reused by every read.
		/// </summary>
		internal int[] nBytes;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";
		
		/// <exception cref="java.sql.SQLException"></exception>
		/// <exception cref="java.io.IOException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal oracle.sql.Datum  createTemporaryLob(java.sql.Connection jdbcConnection_Renamed, bool asLongLob, int csLength, short csFlags)
		{
			int csfrm = csFlags;
			
			// csLength is also sent as destinationLength; the value 12 is rejected before any
			// request state is touched.
			if (csLength == 12)
			{
				DatabaseError.throwSqlException(158);
			}
			
			oracle.sql.CLOB temporaryLob = null;
			
			this.initializeLobdef();
			
			// The operation code in lobops tells the server which LOB call this request is.
			lobops = 272L;
			
			sourceLobLocator = new byte[86];
			
			sourceLobLocator[1] = 84; // set # of bytes in the locator field to 84
			
			lobamt = 10;
			sendLobamt = true;
			
			// The character set form travels in sourceOffset, and the character set chosen below
			// follows the same form.
			if (csfrm == 1)
				sourceOffset = 1; // csfrm
			else
				sourceOffset = 2; // ncsfrm
			
			destinationOffset = 112;
			destinationLength = csLength; // length for S2U
			nullO2U = true;
			characterSet = (csfrm != 2) ? meg.conv.getServerCharSetId() : meg.conv.getNCharSetId();
			
			// lobscn is only sent to servers with a version number of at least 9000; its single
			// entry is 1 for asLongLob and 0 otherwise.
			if (meg.versionNumber >= 9000)
			{
				lobscn = new int[1];
				lobscn[0] = (asLongLob == false)?0:1;
				lobscnl = 1;
			}
			
			marshalFunHeader();
			marshalOlobops();
			
			receiveReply();
			
			// If the reply leaves sourceLobLocator null, the method returns null instead of a
			// CLOB.
			if (sourceLobLocator != null)
				temporaryLob = new oracle.sql.CLOB((oracle.jdbc.OracleConnection) jdbcConnection_Renamed, sourceLobLocator);
			
			return temporaryLob;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C8TTIClob(T4CMAREngine param0, T4CTTIoer param1):base(param0, param1)
		{
			nBytes = new int[1];
		}

		/// <exception cref="java.sql.SQLException"></exception>
		/// <exception cref="java.io.IOException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long  read(byte[] inString, long offset, long amount, bool isNCHAR, char[] x)
		{
			int csFm = (isNCHAR)?1:0;
			
			initializeLobdef();
			
			// set the character set form
			if ((inString[6] & 128) == 128)
			{
				varWidthChar = true;
			}
			
			byte[] tmpBuffer;
			// Buffer size is per requested character: amount 100 gives 200 bytes for
			// variable-width data and 300 bytes otherwise.
			if (varWidthChar == true)
			{
				tmpBuffer = new byte[(int) amount * 2];
			}
			else
			{
				tmpBuffer = new byte[(int) amount * 3];
			}
			
			// Bit 64 of locator byte 7 marks little-endian UTF-16 data, which picks the LE
			// converter after the reply.
			if ((inString[7] & 64) > 0)
			{
				littleEndianClob = true;
			}
			lobops = 2L;
			sourceLobLocator = inString;
			sourceOffset = offset;
			lobamt = amount;
			sendLobamt = true;
			// The reply's data lands in tmpBuffer through outBuffer.
			outBuffer = tmpBuffer;
			marshalFunHeader();
			marshalOlobops();
			
			receiveReply();
			
			// The returned amount is lobamt as it stands after the reply, not the amount
			// requested.
			long __tmpAmount = lobamt;
			
			if (varWidthChar == true)
			{
				// Older servers convert the whole tmpBuffer as UCS-2; newer ones convert only
				// lobBytesRead bytes.
				if (meg.versionNumber < 10101)
				{
					DBConversion.ucs2BytesToJavaChars(tmpBuffer, tmpBuffer.Length, x);
				}
				else
				{
					if (littleEndianClob)
						oracle.sql.CharacterSet.convertAL16UTF16LEBytesToJavaChars(tmpBuffer, 0, x, 0, (int) lobBytesRead, true);
					else
						oracle.sql.CharacterSet.convertAL16UTF16BytesToJavaChars(tmpBuffer, 0, x, 0, (int) lobBytesRead, true);
				}
			}
			else
			{
				if (csFm == 0)
				{
					// lobBytesRead limits the bytes converted and x.Length limits the characters
					// written.
					nBytes[0] = (int) lobBytesRead;
					meg.conv.CHARBytesToJavaChars(tmpBuffer, 0, x, 0, nBytes, x.Length);
				}
				else
				{
					nBytes[0] = (int) lobBytesRead;
					meg.conv.NCHARBytesToJavaChars(tmpBuffer, 0, x, 0, nBytes, x.Length);
				}
			}
			
			return __tmpAmount;
		}
		
		/// <exception cref="java.sql.SQLException"></exception>
		/// <exception cref="java.io.IOException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal long  write(byte[] outString, long offset, bool isNCHAR, char[] inBuff, long inOffset, long inLength)
		{
			// Bit 128 of locator byte 6 marks a variable-width CLOB, the same test read applies.
			int is_VC_CLOB = 0;
			int intCsFormOut = (isNCHAR)?1:0;
			
			// Set the character set form
			if ((outString[6] & 128) == 128)
			{
				is_VC_CLOB = 1;
			}
			
			// Set endianness of the clob
			if ((outString[7] & 64) == 64)
			{
				littleEndianClob = true;
			}
			
			long byteLen = 0;
			byte[] outBytes;
			// Variable-width data takes exactly 2 bytes per character (inLength 50 gives 100
			// bytes); other data gets room for 3 and byteLen records the real encoded length.
			if (is_VC_CLOB == 1)     
			{
				outBytes = new byte[(int) inLength * 2];
				if (meg.versionNumber < 10101)
				{
					DBConversion.javaCharsToUcs2Bytes(inBuff, (int) inOffset, outBytes, 0, (int) inLength);
				}
				else
				{
					if (littleEndianClob)
						oracle.sql.CharacterSet.convertJavaCharsToAL16UTF16LEBytes(inBuff, (int)inOffset, outBytes, 0, (int)inLength);
					else
						oracle.sql.CharacterSet.convertJavaCharsToAL16UTF16Bytes(inBuff, (int) inOffset, outBytes, 0, (int) inLength);
				}
			}
			else
			{
				outBytes = new byte[(int) inLength * 3] ;
				if (intCsFormOut == 0)
				{
					byteLen = meg.conv.javaCharsToCHARBytes(inBuff, (int) inOffset, outBytes, 0, (int) inLength);
				}
				else
				{
					byteLen = meg.conv.javaCharsToNCHARBytes(inBuff, (int) inOffset, outBytes, 0, (int) inLength);
				}
			}
			
			initializeLobdef();
			
			lobops = 64L;
			sourceLobLocator = outString;
			sourceOffset = offset;
			// lobamt is always the character count, whatever the byte length of the payload.
			lobamt = inLength;
			sendLobamt = true;
			inBuffer = outBytes;
			
			marshalFunHeader();
			marshalOlobops();
			// Variable-width data is sent as inLength UB2 units on older servers or inLength*2
			// bytes on newer ones; other data sends byteLen bytes.
			if (is_VC_CLOB == 1)
			{
				if (meg.versionNumber < 10101)
				{
					lobd.marshalLobDataUB2(outBytes, 0, inLength);
				}
				else
				{
					lobd.marshalLobData(outBytes, 0, inLength*2);
				}
			}
			else
			{
				lobd.marshalLobData(outBytes, 0, byteLen);
			}
			
			receiveReply();
			
			long __tmpAmount = lobamt;
			
			return __tmpAmount;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override oracle.sql.Datum createTemporaryLob(java.sql.Connection param0, bool param1, int param2)
		{
			int param1Value = param1?1:0;
	               // Delegates with csFlags 1, so this overload always uses the CHAR form; param1
	               // passes through unchanged.
	               return createTemporaryLob(param0, param1Value != 0, param2, (short) 1);
		}
		
		/// <summary> Open a lob
		///
		/// </summary>
		/// <exception cref="java.io.IOException">, SQLException
		/// </exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool open(byte[] param0, int param1)
		{
			int openMode;
			// A mode argument of 0 maps to openMode 1 and any other value to 2.
			if (param1 == 0)
			{
				openMode = 1;
			}
			else
			{
				openMode = 2;
			}
	
			return _open(param0, openMode, KPLOB_OPEN); 
	            
		}
		
		/// <exception cref="java.sql.SQLException"></exception>
		/// <exception cref="java.io.IOException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool close(byte[] param0)
		{
			return _close(param0, KPLOB_CLOSE);
		}

		/// <exception cref="java.sql.SQLException"></exception>
		/// <exception cref="java.io.IOException"></exception>
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override bool isOpen(byte[] param0)
		{
			return _isOpen(param0, KPLOB_ISOPEN);
		}
	}
}
