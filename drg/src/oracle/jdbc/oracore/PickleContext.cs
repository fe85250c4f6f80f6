using System;
using System.Runtime.CompilerServices;

using oracle.jdbc.driver;

using DatabaseError = oracle.jdbc.driver.DatabaseError;
using Datum = oracle.sql.Datum;
using IOException = java.io.IOException;

namespace oracle.jdbc.oracore
{
	/// <summary>PickleContext class encapsulates the stream, image, and construction logic
	/// of pickled images.
	/// </summary>
	/// <remarks>
	/// PickleContext class encapsulates the stream, image, and construction logic
	/// of pickled images.  It performs actions such as initializing
	/// a stream for writing pickle streams, returning a stream for reading,
	/// writing a flag as part of creating a pickle header, determine the next
	/// image length to be read/written based on imageoffset* (index to specify
	/// where in the image to do work from), absoluteimageoffset in the image to
	/// do work from, writing image data or reading image data, patching the
	/// length of an image, test if it is a null image, test if it is a collection image,
	/// test if it has a prefix.
	/// </remarks>
	public sealed class PickleContext
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";

		private PickleOutputStream outStream;

		internal byte[] eds;

		internal int imageOffset;

		private byte[] lengthBuffer = new byte[5];

		/* ***********************************

		Constant values  (from opi.h)

		*********************************** */

		internal const byte KOPUP_INLINE_COLL = unchecked((int)(0x1));

		internal const byte KOPUP_TYPEINFO_NONE = unchecked((int)(0x0));

		internal const byte KOPUP_TYPEINFO_TOID = unchecked((int)(0x4));

		internal const byte KOPUP_TYPEINFO_TOBJN = unchecked((int)(0x8));

		internal const byte KOPUP_TYPEINFO_TDS = unchecked((int)(0xc));

		internal const byte KOPUP_VSN_PRESENT = unchecked((int)(0x10));

		/// <summary>Skip the next data value</summary>
		// ------------ Seeking and Skippping the Stream -------------------
		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public void skipDataValue()
		{
			if (eds[imageOffset] == KOPI20_LN_ELNL)
			{
				imageOffset++;
			}
			else
			{
				skipBytes(readLength());
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public byte[] readDataValue()
		{
			// The first byte is either the element-null marker 0xff, a 1-byte length, or the lead
			// byte of a 5-byte length.
			int lengthOrNull = eds[imageOffset];
			if (lengthOrNull == KOPI20_LN_ELNL)
			{
				imageOffset++;
				return null;
			}
			// First length byte 0xf5 (245) or less is the length itself. Any larger byte is taken
			// as the 5-byte form here, and only 0xff is checked for before this.
			if (lengthOrNull > unchecked((int)(0xf5)))
			{
				// is a 5 byte length
				lengthOrNull = ((((eds[imageOffset + 1] * 256) + eds[imageOffset + 2]) * 256) + eds[imageOffset + 3]) * 256 + eds[imageOffset + 4];
				imageOffset += 5;
			}
			else
			{
				// value is the length itself
				imageOffset++;
			}
			byte[] retBytes = new byte[lengthOrNull];
			Array.Copy(eds, imageOffset, retBytes, 0, retBytes.Length);
			imageOffset += retBytes.Length;
			return retBytes;
		}

		/// <summary>
		/// Reads a value whose length lead byte has already been consumed by the caller. The offset
		/// must sit just after that byte.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public byte[] readDataValue(byte lenByte)
		{
			// The sign cast and the cast back leave the same bit pattern. readRestOfLength masks
			// with 0xFF, so a lead byte above 127 is still read as 0xfe.
			int lenByteTest = unchecked((int)((sbyte)lenByte));
			int lengthOrNull = readRestOfLength((byte)lenByteTest);
			byte[] retBytes = new byte[lengthOrNull];
			Array.Copy(eds, imageOffset, retBytes, 0, retBytes.Length);
			imageOffset += retBytes.Length;
			return retBytes;
		}

		/// <summary>
		/// Takes the length, and determines the number of length bytes it takes up
		/// and the value.
		/// </summary>
		/// <remarks>
		/// Takes the length, and determines the number of length bytes it takes up
		/// and the value. Writes Length Bytes out to stream and returns the number of bytes
		/// written
		/// </remarks>
		/// <param name="length"/>
		/// <returns/>
		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeLength(int length)
		{
			// Lengths up to 245 fit in one byte. Larger lengths use 0xfe plus four big-endian
			// bytes. For example 300 becomes FE 00 00 01 2C.
			if (length <= unchecked((int)(0xf5)))
			{
				outStream.write(length);
				return 1;
			}
			else
			{
				// lengthBuffer is shared by all writers, and it is fully written before each use.
				// Its contents are never kept between calls.
				lengthBuffer[0] = unchecked((int)(0xfe));
				// is 5 byte length, so write it out
				lengthBuffer[1] = unchecked((byte)(length >> 24));
				// The masks clear the bytes already written, so each shift yields only the next
				// byte down.
				length = length & unchecked((int)(0xFFFFFF));
				lengthBuffer[2] = unchecked((byte)(length >> 16));
				length = length & unchecked((int)(0xFFFF));
				lengthBuffer[3] = unchecked((byte)(length >> 8));
				length = length & unchecked((int)(0xFF));
				lengthBuffer[4] = unchecked((byte)(length));
				try
				{
					outStream.write(lengthBuffer);
				}
				catch (IOException ioe)
				{
					DatabaseError.throwSqlException(ioe);
				}
				return 5;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeData(byte[] barr)
		{
			try
			{
				outStream.write(barr);
			}
			catch (IOException ioe)
			{
				DatabaseError.throwSqlException(ioe);
			}
			return barr.Length;
		}

		/// <summary>Does the flag byte mark an 8.1 format image.</summary>
		// ------------ Static Methods to test flags ---------------
		/// <exception cref="java.sql.SQLException"/>
		public static bool is81format(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			// The sign cast makes the flag byte negative when bit 0x80 is set. The flag masks only
			// test the bits they name.
			return (test & unchecked((byte)KOPI20_IF_IS81)) != 0;
		}

		/// <summary>Construct PickleContext for reading</summary>
		// ------- Constructors of PickleContext ---------------------------
		[MethodImpl(MethodImplOptions.NoInlining)]
		public PickleContext(byte[] barr, long l)
		{
			eds = barr;
			// The start offset is narrowed to int, so only images under 2 GB can be addressed.
			imageOffset = unchecked((int)l);
		}

		/// <summary>return number of bytes of image thus far written</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int offset()
		{
			// On a writing context this is the stream length. On a reading context it is the read
			// position.
			if (outStream != null)
			{
				return outStream.offset();
			}
			return imageOffset;
		}

		/// <exception cref="java.sql.SQLException"/>
		// ------------ Reading, Seeking and Skippping the Stream -------------
		public byte readByte()
		{
			try
			{
				// finally advances the position after the byte has been returned, so each call
				// consumes exactly one byte.
				return unchecked((byte)((sbyte)eds[imageOffset]));
			}
			finally
			{
				imageOffset++;
			}
		}

		/// <exception cref="java.sql.SQLException"/>
		public static bool isCollectionImage_pctx(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			return (test & unchecked((byte)KOPI20_IF_COLL)) != 0;
		}

		/// <summary>
		/// Reads the KODA (pickle) version at the current
		/// position in the image, then advances one byte (position to length)
		/// </summary>
		/// <exception cref="java.sql.SQLException"/>
		public bool readAndCheckVersion()
		{
			try
			{
				// The version check passes for any version up to KOPI20_VERSION. The byte is
				// consumed either way.
				return eds[imageOffset] <= KOPI20_VERSION;
			}
			finally
			{
				imageOffset++;
			}
		}

		/// <summary>
		/// Reads a length; if the ignoreFlag is true, the count of the
		/// length bytes themselves is subtracted from it
		/// </summary>
		/// <exception cref="java.sql.SQLException"/>
		public int readLength(bool ignoreFlag)
		{
			// When ignoreFlag is set, the value counts its own length bytes. The 1 or 5 bytes of
			// the encoding are subtracted to give the payload size. For example, a 1-byte length
			// of 10 gives 9.
			int ignore = ignoreFlag ? 1 : 0;
			int retValue = eds[imageOffset];
			if (retValue > unchecked((int)(0xf5)))
			{
				retValue = ((((eds[imageOffset + 1] * 256) + eds[imageOffset + 2]) * 256) + eds[imageOffset + 3]) * 256 + eds[imageOffset + 4];
				if (ignore != 0)
				{
					retValue += -5;
				}
				imageOffset += 5;
			}
			else
			{
				if (ignore != 0)
				{
					retValue += -1;
				}
				imageOffset++;
			}
			return retValue;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void skipBytes(int i)
		{
			// Zero or negative counts leave the position unchanged.
			if (i > 0)
			{
				imageOffset = imageOffset + i;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int readLength()
		{
			int retValue = eds[imageOffset];
			if (retValue > unchecked((int)(0xf5)))
			{
				// 0xff marks a null element, not a length. Reaching it here means the caller
				// failed to test for null first.
				if (retValue == unchecked((int)(0xff)))
				{
					DatabaseError.throwSqlException(1, "Invalid null flag read");
				}
				retValue = ((((eds[imageOffset + 1] * 256) + eds[imageOffset + 2]) * 256) + eds[imageOffset + 3]) * 256 + eds[imageOffset + 4];
				imageOffset += 5;
			}
			else
			{
				imageOffset++;
			}
			return retValue;
		}

		/// <exception cref="java.sql.SQLException"/>
		public byte[] image()
		{
			return eds;
		}

		/// <exception cref="java.sql.SQLException"/>
		public void skipTo(long l)
		{
			// Only forward moves are applied, so the read position never goes backwards here.
			if (l > imageOffset)
			{
				imageOffset = unchecked((int)l);
			}
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void skipLength()
		{
			// Advances past a length without decoding it: 5 bytes for a long length, 1 byte for a
			// short one.
			int tempOffset = eds[imageOffset];
			if (tempOffset > unchecked((int)(0xf5)))
			{
				imageOffset = imageOffset + 5;
			}
			else
			{
				imageOffset++;
			}
		}

		/// <exception cref="java.sql.SQLException"/>
		public static bool hasPrefix(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			// A cleared NOPS bit means prefix segments follow the header.
			return (test & unchecked((byte)KOPI20_IF_NOPS)) == 0;
		}

		/// <exception cref="java.sql.SQLException"/>
		public int absoluteOffset()
		{
			return imageOffset;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public byte[] readBytes(int nobyteUsed)
		{
			byte[] retByte = new byte[nobyteUsed];
			Array.Copy(eds, imageOffset, retByte, 0, nobyteUsed);
			imageOffset = imageOffset + nobyteUsed;
			return retByte;
		}

		/// <exception cref="java.sql.SQLException"/>
		public static bool isAtomicNull(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			// Masking with 0xFF undoes the sign extension so the byte can be compared with the
			// unsigned marker values.
			return (test & unchecked((int)(0xFF))) == KOPI20_LN_ATMN;
		}

		/// <exception cref="java.sql.SQLException"/>
		public static bool isImmediatelyEmbeddedNull(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			return (test & unchecked((int)(0xFF))) == KOPI20_LN_IEMN;
		}

		/// <exception cref="java.sql.SQLException"/>
		public static bool isElementNull(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			return (test & unchecked((int)(0xFF))) == KOPI20_LN_ELNL;
		}

		/// <summary>Used to intialize a context for writing an image</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public PickleContext()
		{
		}

		// is used to call constructor for writing image
		// begins writing -- can call to bytes at that point
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void initStream()
		{
			outStream = new PickleOutputStream();
		}

		/// <summary>Return image as a byte array</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public byte[] stream2Bytes()
		{
			return outStream.toByteArray();
		}

		/// <exception cref="java.sql.SQLException"/>
		// ------ Method to write out length bytes ------------------
		// writes length bytes to indicate the length of the next image
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeImageHeader(bool is81)
		{
			// A placeholder length of 246 is one more than the 1-byte maximum. This forces the
			// 5-byte form, so patchImageLen can later overwrite it in place.
			int is81Val = is81 ? 1 : 0;
			// render the header for next image for image of length KOPI20_LN_MAXV+1.
			// Length may need adjustment.
			return (writeImageHeader(KOPI20_LN_MAXV + 1, is81Val != 0));
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void patchImageLen(int i1, int i2)
		{
			// The header must have been written in the 5-byte form at offset i1. The patch writes
			// exactly 5 bytes.
			byte[] barr = to5bLengthBytes_pctx(i2);
			outStream.overwrite(i1, barr, 0, barr.Length);
		}

		/// <exception cref="java.sql.SQLException"/>
		// ------ Method to write out image content (data) ------------------
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeData(byte b)
		{
			int bVal = unchecked((int)((sbyte)b));
			outStream.write(bVal);
			return 1;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeSB2(int i)
		{
			lengthBuffer[0] = unchecked((byte)((i >> 8) & unchecked((int)(0xFF))));
			lengthBuffer[1] = unchecked((byte)(i & unchecked((int)(0xFF))));
			outStream.write(lengthBuffer, 0, 2);
			return 2;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeImmediatelyEmbeddedElementNull(byte b)
		{
			int bVal = unchecked((int)((sbyte)b));
			// 0xFC (KOPI20_LN_IEMN) marks an immediately embedded null. It is followed by the
			// given byte.
			lengthBuffer[0] = unchecked((int)(0xFC));
			lengthBuffer[1] = unchecked((byte)bVal);
			outStream.write(lengthBuffer, 0, 2);
			return 2;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeAtomicNull()
		{
			outStream.write(KOPI20_LN_ATMN);
			return 1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeElementNull()
		{
			outStream.write(KOPI20_LN_ELNL);
			return 1;
		}

		/// <summary>
		/// Returns true if this image is a degenerate image, that is, uses
		/// KOPA0WriteNullAtomicCollImageForElem.
		/// </summary>
		/// <remarks>
		/// Returns true if this image is a degenerate image, that is, uses
		/// KOPA0WriteNullAtomicCollImageForElem.
		/// All nested table images are degenerate, as are qty 0 varray images.
		/// </remarks>
		/// <param name="b"/>
		/// <exception cref="java.sql.SQLException"/>
		public static bool isDegenerateImage_pctx(byte b)
		{
			int test = unchecked((int)((sbyte)b));
			return (test & unchecked((byte)KOPI20_IF_DEGN)) != 0;
		}

		/// <summary>Write a collection image header</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeCollImageHeader(int i1, int i2)
		{
			// A placeholder length of 246 forces a 5-byte image length that can be patched later.
			return writeCollImageHeader(KOPI20_LN_MAXV + 1, i1, i2);
		}

		/// <summary>Write a degenerate collection image header followed by the given bytes.</summary>
		/// <param name="barr"/>
		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeCollImageHeader(byte[] barr)
		{
			return (writeCollImageHeader(KOPI20_LN_MAXV + 1, barr));
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public byte[] readDataValue(int length)
		{
			byte[] retByte = new byte[length];
			Array.Copy(eds, imageOffset, retByte, 0, length);
			imageOffset = imageOffset + length;
			return retByte;
		}

		/// <exception cref="java.sql.SQLException"/>
		// ----- Pickling writing methods -----------
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int writeOpaqueImageHeader(int ilen)
		{
			int totBytes = 2;
			// An opaque image is flagged 8.1 format with no prefix segments and no null.
			lengthBuffer[0] = unchecked((byte)(KOPI20_IF_IS81 | KOPI20_IF_NOPS | KOPI20_IF_NONL));
			lengthBuffer[1] = unchecked((byte)KOPI20_VERSION);
			outStream.write(lengthBuffer, 0, 2);
			// The length written counts itself, so 2 is added first to cover the 2 header bytes
			// already written.
			totBytes += (writeLength(ilen + 2, true));
			return totBytes;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void skipRestOfLength(byte b)
		{
			// Only the rest of a length is skipped here, after its lead byte was read. 0xfe means
			// four more bytes. 0xff, 0xfd and 0xfc are rejected, and short lengths need nothing
			// more.
			int bVal = unchecked((int)((sbyte)b));
			if ((bVal & unchecked((int)(0xFF))) > unchecked((int)(0xf5)))
			{
				if ((bVal & unchecked((int)(0xFF))) == unchecked((int)(0xfe)))
				{
					// is a 5 byte length
					imageOffset += 4;
				}
				else
				{
					DatabaseError.throwSqlException(1, "Invalid first length byte");
				}
			}
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int readRestOfLength(byte b)
		{
			int bVal = unchecked((int)((sbyte)b));
			if ((bVal & unchecked((int)(0xFF))) != unchecked((int)(0xfe)))
			{
				return (bVal & unchecked((int)(0xFF)));
			}
			else
			{
				try
				{
					// is a 5 byte length
					return ((((eds[imageOffset] * 256) + eds[imageOffset + 1]) * 256) + eds[imageOffset + 2]) * 256 + eds[imageOffset + 3];
				}
				finally
				{
					imageOffset += 4;
				}
			}
		}

		/// <exception cref="java.sql.SQLException"/>
		// ------ Utility methods -----------
		public byte[] to5bLengthBytes_pctx(int length)
		{
			lengthBuffer[0] = unchecked((int)(0xFE));
			// This is a 5 byte length, so write it out
			lengthBuffer[1] = unchecked((byte)(length >> 24));
			length = length & unchecked((int)(0xFFFFFF));
			lengthBuffer[2] = unchecked((byte)(length >> 16));
			length = length & unchecked((int)(0xFFFF));
			lengthBuffer[3] = unchecked((byte)(length >> 8));
			length = length & unchecked((byte)(0xFF));
			lengthBuffer[4] = unchecked((byte)(length));
			return lengthBuffer;
		}

		// =========================== methods used by the pickler ===========================
		// ------ length-byte production -----------
		// makes a header based on whether it immediately precedes an 8.1 format ADT
		// and whether it has prefix segments in the header prefix field.
		//
		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeImageHeader(int ilen, bool is81)
		{
			int is81Val = is81 ? 1 : 0;
			int totBytes = 2;
			if (is81Val != 0)
			{
				lengthBuffer[0] = unchecked((byte)KOPI20_IF_IS81);
			}
			else
			{
				lengthBuffer[0] = unchecked((byte)(KOPI20_IF_IS81 | KOPI20_IF_NOPS));
			}
			lengthBuffer[1] = unchecked((byte)KOPI20_VERSION);
			outStream.write(lengthBuffer, 0, 2);
			totBytes += (writeLength(ilen));
			return totBytes;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeLength(int length, bool ignoreFlag)
		{
			int ignore = ignoreFlag ? 1 : 0;
			if (ignore == 0)
			{
				return writeLength(length);
			}
			// The stored length includes its own length byte. Lengths up to 244 therefore fit in
			// one byte as length+1, which is at most 245.
			if (length <= unchecked((int)(0xf5 - 1)))
			{
				outStream.write(length + 1);
				return 1;
			}
			else
			{
				// A long length includes its own 5 length bytes. For example, a payload of 300 is
				// stored as FE 00 00 01 31.
				length = length + 5;
				lengthBuffer[0] = unchecked((int)(0xFE));
				// This is a 5 byte length, so write it out
				lengthBuffer[1] = unchecked((byte)(length >> 24));
				length = length & unchecked((int)(0xFFFFFF));
				lengthBuffer[2] = unchecked((byte)(length >> 16));
				length = length & unchecked((int)(0xFFFF));
				lengthBuffer[3] = unchecked((byte)(length >> 8));
				length = length & unchecked((int)(0xFF));
				lengthBuffer[4] = unchecked((byte)(length));
				try
				{
					outStream.write(lengthBuffer);
				}
				catch (IOException ioe)
				{
					DatabaseError.throwSqlException(ioe);
				}
				return 5;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeCollImageHeader(int ilen, int collLength, int elemLength)
		{
			// The count starts at 5: 2 header bytes, 2 bytes of the 0x01/0x11 pair, and 1 zero
			// byte. The element length bytes are added in the branches below.
			int totBytes = 5;
			lengthBuffer[0] = unchecked((byte)(KOPI20_IF_IS81 | KOPI20_IF_COLL));
			lengthBuffer[1] = unchecked((byte)KOPI20_VERSION);
			outStream.write(lengthBuffer, 0, 2);
			totBytes += writeLength(ilen);
			// The lead byte is raised below by the size of the element length field that follows,
			// so it counts the bytes after itself.
			lengthBuffer[0] = unchecked((int)(0x01));
			lengthBuffer[1] = unchecked((int)(0x11));
			// Element lengths over 245 are written in the 5-byte form, and the lead byte becomes
			// 0x06. Shorter ones use a 2-byte big-endian value, and it becomes 0x03.
			if (elemLength > unchecked((int)(0xf5)))
			{
				lengthBuffer[0] = unchecked((byte)(lengthBuffer[0] + 5));
				totBytes += 5;
				outStream.write(lengthBuffer, 0, 2);
				writeLength(elemLength);
			}
			else
			{
				lengthBuffer[0] = unchecked((byte)(lengthBuffer[0] + 2));
				totBytes += 2;
				outStream.write(lengthBuffer, 0, 2);
				writeSB2(elemLength);
			}
			lengthBuffer[0] = unchecked((int)(0x00));
			outStream.write(lengthBuffer, 0, 1);
			totBytes += writeLength(collLength);
			return totBytes;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public int writeCollImageHeader(int ilen, byte[] barr)
		{
			int tdslen = barr.Length;
			// The count starts at 3 + tdslen: 2 header bytes, 1 zero byte, and the data. Both
			// length fields are added as they are written.
			int totBytes = 3 + tdslen;
			lengthBuffer[0] = unchecked((byte)(KOPI20_IF_IS81 | KOPI20_IF_DEGN));
			lengthBuffer[1] = unchecked((byte)KOPI20_VERSION);
			outStream.write(lengthBuffer, 0, 2);
			totBytes += (writeLength(ilen));
			// The stored length includes the zero byte written before the data.
			totBytes += (writeLength(tdslen + 1));
			lengthBuffer[0] = unchecked((int)(0x00));
			outStream.write(lengthBuffer, 0, 1);
			outStream.write(barr, 0, tdslen);
			return totBytes;
		}

		/// <summary>Create a context for reading an image</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public PickleContext(byte[] barr)
		{
			eds = barr;
			imageOffset = 0;
		}

		/// <summary>Is used to intialize a context for writing an image</summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void initStream(int reserve)
		{
			outStream = new PickleOutputStream(reserve);
		}

		public int lengthInBytes(int length)
		{
			if (length <= unchecked((int)(0xf5)))
			{
				return 1;
			}
			else
			{
				// This is a 5 byte length
				return 5;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		/* throws SQLException */
		public byte[] readPrefixSegment()
		{
			byte[] retByte = new byte[readLength()];
			Array.Copy(eds, imageOffset, retByte, 0, retByte.Length);
			imageOffset += retByte.Length;
			return retByte;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public byte[] read1ByteDataValue()
		{
			// An element-null marker is returned as null without advancing the position. The
			// caller must skip the byte itself.
			if (eds[imageOffset] == KOPI20_LN_ELNL)
			{
				return null;
			}
			// This form assumes a 1-byte length of at most 245. A 5-byte lead would be misread as
			// a length.
			byte[] retBytes = new byte[unchecked((int)eds[imageOffset])];
			Array.Copy(eds, imageOffset + 1, retBytes, 0, retBytes.Length);
			imageOffset += retBytes.Length + 1;
			return retBytes;
		}

		/// <exception cref="java.sql.SQLException"/>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void skipDataValue(byte lenByteVal)
		{
			int lenByteTest = unchecked((int)((sbyte)lenByteVal));
			int numBytes = readRestOfLength((byte)lenByteTest);
			skipBytes(numBytes);
		}

		/// <summary>
		/// Marker values for the first length byte. 245 is the largest length that fits in one
		/// byte.
		/// </summary>
		internal static short KOPI20_LN_ELNL = 255;

		internal static short KOPI20_LN_5BLN = 254;

		internal static short KOPI20_LN_ATMN = 253;

		internal static short KOPI20_LN_IEMN = 252;

		internal static short KOPI20_LN_MAXV = 245;

		/// <summary>
		/// Bit flags of the image header's first byte.
		/// </summary>
		internal static short KOPI20_IF_IS81 = 128;

		internal static short KOPI20_IF_CMSB = 64;

		internal static short KOPI20_IF_CLSB = 32;

		internal static short KOPI20_IF_DEGN = 16;

		internal static short KOPI20_IF_COLL = 8;

		internal static short KOPI20_IF_NOPS = 4;

		internal static short KOPI20_IF_ANY = 2;

		internal static short KOPI20_IF_NONL = 1;

		internal static short KOPI20_CF_CMSB = 64;

		internal static short KOPI20_CF_CLSB = 32;

		internal static short KOPI20_CF_INDX = 16;

		internal static short KOPI20_CF_NOLN = 8;

		internal static short KOPI20_VERSION = 1;

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
