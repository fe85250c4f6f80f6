/*
 * Binders that write bind-parameter values into a statement's shared row buffers. Each bind either
 * marks the row's indicator slot -1 for NULL or sets it 0, then writes a length and the data bytes
 * (or packed chars). The big-endian and little-endian variants differ only in byte order within
 * the length prefix or the packed chars. Each binder's copyingBinder() hands out one shared static
 * binder taken from OraclePreparedStatementReadOnly, and a static init helper gives the binder and
 * its copying partner the same type code and byte length.
 */
using System;
using oracle;
using oracle.jdbc;
using oracle.jdbc.driver;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// Fixed 5-byte binder of type 182; bind comes from DatumBinder, and every instance hands out
	/// the same copying binder.
	/// </summary>
	internal class IntervalYMBinder : DatumBinder
	{
		internal Binder theIntervalYMCopyingBinder;
		
		/// <summary>
		/// Called by both this binder and IntervalYMCopyingBinder so the two always report the same
		/// type code and slot size; change them here, not in either constructor.
		/// </summary>
		internal static void init(Binder binder)
		{
			binder.type = 182;
			binder.bytelen = 5;
		}

		internal IntervalYMBinder() : base()
		{
			// Read from a static field, so all instances share one copying binder object rather
			// than creating their own.
			theIntervalYMCopyingBinder = OraclePreparedStatementReadOnly.theStaticIntervalYMCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theIntervalYMCopyingBinder;
		}
	}
	
	sealed internal class IntervalYMCopyingBinder : ByteCopyingBinder
	{
		internal IntervalYMCopyingBinder() : base()
		{
			IntervalYMBinder.init(this);
		}
	}
	
	sealed internal class IntervalYMNullBinder : IntervalYMBinder
	{
		internal IntervalYMNullBinder() : base()
		{
		}

		/// <summary>
		/// Marks the value NULL by writing -1 to the indicator slot; the length and data slots are
		/// not touched.
		/// </summary>
		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) -1);
		}

		/// <summary>
		/// Returns itself: this bind writes no data, so there is nothing for a separate copying
		/// binder to preserve.
		/// </summary>
		internal override Binder copyingBinder()
		{
			return this;
		}
	}
	
	internal class RowidBinder : Binder
	{
		internal Binder theRowidCopyingBinder;
		
		internal static void init(Binder binder)
		{
			binder.type = 9;
			// Rowid binds reserve a 130-byte slot; the two-byte length prefix written by bind
			// counts against it.
			binder.bytelen = 130;
		}

		internal RowidBinder() : base()
		{
			theRowidCopyingBinder = OraclePreparedStatementReadOnly.theStaticRowidCopyingBinder;
			init(this);
		}

		/// <summary>
		/// The native Oracle format is sb2 length followed by data.
		/// </summary>
		/// <remarks>
		/// The native Oracle format is sb2 length followed by data.
		/// </remarks>
		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			// Gets the raw bytes for this parameter in the current batch row; with isJavaObject
			// the slot is cleared, but the local reference still holds the bytes written below.
			byte[][] datumArrays = stmt.parameterDatum[curElems];
			byte[] datArray = datumArrays[index];
			if (isJavaObject)
			{
				datumArrays[index] = null;
			}
			// A null array marks the value NULL with -1 and leaves the length and data slots
			// untouched.
			if (datArray == null)
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) -1);
			}
			else
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = 0;
				int len = datArray.Length;
				// Data starts two bytes in, after a big-endian length prefix. Example: 18 bytes
				// give the prefix 0x00, 0x12 and a length-slot value of 20 (prefix plus data).
				Array.Copy(datArray, 0, rowSpaceByte, (octetsPos + 2), len);
				rowSpaceByte[octetsPos + 0] = unchecked((byte) (len >> 8));
				rowSpaceByte[octetsPos + 1] = unchecked((byte) (len & unchecked((int) (0xff))));
				rowSpaceIndicator[lengthPos] = unchecked((short) (len + 2));
			}
		}

		internal override Binder copyingBinder()
		{
			return theRowidCopyingBinder;
		}
	}
	
	sealed internal class LittleEndianRowidBinder : RowidBinder
	{
		internal LittleEndianRowidBinder() : base()
		{
		}

		/// <summary>
		/// The native Oracle format is sb2 length followed by data.
		/// </summary>
		/// <remarks>
		/// The native Oracle format is sb2 length followed by data. This is
		/// little-endian, so the length value's octets have to be swapped.
		/// </remarks>
		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			byte[][] datumArrays = stmt.parameterDatum[curElems];
			byte[] datArray = datumArrays[index];
			if (isJavaObject)
			{
				datumArrays[index] = null;
			}
			if (datArray == null)
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) -1);
			}
			else
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = 0;
				int len = datArray.Length;
				Array.Copy(datArray, 0, rowSpaceByte, (octetsPos + 2), len);
				// Same layout as RowidBinder.bind but with the prefix's low byte first: 18 bytes
				// give 0x12, 0x00.
				rowSpaceByte[octetsPos + 1] = unchecked((byte) (len >> 8));
				rowSpaceByte[octetsPos + 0] = unchecked((byte) (len & unchecked((int) (0xff))));
				rowSpaceIndicator[lengthPos] = unchecked((short) (len + 2));
			}
		}
	}
	
	internal class SetCHARBinder : Binder
	{
		internal Binder theSetCHARCopyingBinder;
		
		internal static void init(Binder binder)
		{
			binder.type = 996;
			binder.bytelen = 0;
		}

		internal SetCHARBinder() : base()
		{
			theSetCHARCopyingBinder = OraclePreparedStatementReadOnly.theStaticSetCHARCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theSetCHARCopyingBinder;
		}

		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			byte[][] datumArrays = stmt.parameterDatum[curElems];
			byte[] datArray = datumArrays[index];
			if (isJavaObject)
			{
				datumArrays[index] = null;
			}
			if (datArray == null)
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) -1);
			}
			else
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = 0;
				int dataArrayLength = datArray.Length;
				// maxLength is used here as the char offset of this value's slot: the first char
				// holds the byte count and the packed bytes follow it.
				rowSpaceChar[maxLength] = unchecked((char) dataArrayLength);
				// Byte counts above 65532 store -2 in the length slot instead of the count plus 2.
				if (dataArrayLength > 65532)
				{
					rowSpaceIndicator[lengthPos] = unchecked((short) -2);
				}
				else
				{
					rowSpaceIndicator[lengthPos] = unchecked((short) (dataArrayLength + 2));
				}
				// Packs bytes two per char, high byte first, filling backwards from the last char.
				// Example with 5 bytes: byte 4 goes alone into the high half of char maxLength+3,
				// then bytes 2 and 3 into maxLength+2, and bytes 0 and 1 into maxLength+1.
				int currentPosition = maxLength + (dataArrayLength >> 1);
				int localDataArrayLength = dataArrayLength;
				// (2 - 1) is 1, so this tests for an odd count; the lone last byte is stored first
				// so the loop below always takes whole pairs.
				if ((localDataArrayLength & (2 - 1)) == 1)
				{
					rowSpaceChar[currentPosition + 1] = unchecked((char) (((byte) datArray[--localDataArrayLength]) << 8));
				}
				while (localDataArrayLength > 0)
				{
					localDataArrayLength -= 2;
					rowSpaceChar[currentPosition--] = unchecked((char) (((byte) datArray[localDataArrayLength]) << 
						8 | ((byte) datArray[localDataArrayLength + 1])));
				}
			}
		}
	}
	
	sealed internal class LittleEndianSetCHARBinder : SetCHARBinder
	{
		internal LittleEndianSetCHARBinder() : base()
		{
		}

		/// <summary>
		/// Same slot layout and null handling as SetCHARBinder.bind, but each char holds its first
		/// byte in the low half and the next byte in the high half.
		/// </summary>
		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			byte[][] datumArrays = stmt.parameterDatum[curElems];
			byte[] datArray = datumArrays[index];
			if (isJavaObject)
			{
				datumArrays[index] = null;
			}
			if (datArray == null)
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) -1);
			}
			else
			{
				rowSpaceIndicator[positionOfDefinedColumnType] = 0;
				int dataArrayLength = datArray.Length;
				rowSpaceChar[maxLength] = unchecked((char) dataArrayLength);
				if (dataArrayLength > 65532)
				{
					rowSpaceIndicator[lengthPos] = unchecked((short) -2);
				}
				else
				{
					rowSpaceIndicator[lengthPos] = unchecked((short) (dataArrayLength + 2));
				}
				int currentPosition = maxLength + (dataArrayLength >> 1);
				int localDataArrayLength = dataArrayLength;
				if ((localDataArrayLength & (2 - 1)) == 1)
				{
					// An odd last byte sits alone in the low half of the final char, not the high
					// half as in the base class.
					rowSpaceChar[currentPosition + 1] = unchecked((char) datArray[--localDataArrayLength]);
				}
				while (localDataArrayLength > 0)
				{
					localDataArrayLength -= 2;
					rowSpaceChar[currentPosition--] = unchecked((char) (((byte) datArray[localDataArrayLength]) |
						 (((byte) datArray[localDataArrayLength + 1]) << 8)));
				}
			}
		}
	}
}
