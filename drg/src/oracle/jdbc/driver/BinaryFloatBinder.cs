/*
 * Writes BINARY_FLOAT and BINARY_DOUBLE bind values into a prepared statement's row buffers.
 * BinaryFloatBinder reads a float from stmt.parameterFloat, encodes it into four sign-dependent
 * bytes at byteOffset, and marks the row non-null with length 4. The null binders write only a -1
 * indicator. The static init methods set type and bytelen, and the copying binders call them so
 * that they carry the same values as their binder. copyingBinder returns the shared instance
 * stored on OraclePreparedStatementReadOnly, while each null binder returns itself.
 */
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	internal class BinaryFloatBinder : Binder
	{
		/// <summary>
		/// This is the shared copying binder that copyingBinder hands out. It is taken from a
		/// static field, not created per instance.
		/// </summary>
		internal Binder theBinaryFloatCopyingBinder;

		internal BinaryFloatBinder()
		{
			theBinaryFloatCopyingBinder = OraclePreparedStatementReadOnly.theStaticBinaryFloatCopyingBinder;
			init(this);
		}

		/// <summary>
		/// init is static so that BinaryFloatCopyingBinder, which derives from ByteCopyingBinder
		/// instead, can set the same type and length.
		/// </summary>
		internal static void init(Binder pThis)
		{
			pThis.type = 100;
			pThis.bytelen = 4;
		}

		internal override void bind(OraclePreparedStatement stmt, int arrayOffset, int actual, int obindex, byte[] rowSpaceBytes, char[] rowSpaceChars, short[] rowSpaceIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int indicatorOffset, bool outBind)// throws SQLException
		{
			byte[] array = rowSpaceBytes;
			int num = byteOffset;
			// The parameter array is indexed first by bind position and then by the row within the
			// batch.
			float num2 = stmt.parameterFloat[obindex][arrayOffset];
			// Negative zero compares equal to 0f, so this step turns -0.0 into +0.0 and both
			// encode identically.
			if (num2 == 0f)
			{
				num2 = 0f;
			}
			else if (num2 != num2)
			{
				// Only NaN fails to equal itself, so every NaN is replaced by the one float built
				// from this fixed bit constant.
				num2 = java.lang.Float.intBitsToFloat(2143289344);
			}
			int num3 = java.lang.Float.floatToIntBits(num2);
			int num4 = num3;
			// The shifts are arithmetic, so after three of them num7 holds the top byte
			// sign-extended. Only its low 8 bits reach the buffer.
			num3 >>= 8;
			int num5 = num3;
			num3 >>= 8;
			int num6 = num3;
			num3 >>= 8;
			int num7 = num3;
			// A clear sign bit means a non-negative value, which only gets its top bit set. For
			// example, 1.0f with bits 3F800000 becomes BF 80 00 00. A negative value has every
			// byte inverted, so -1.0f becomes 40 7F FF FF.
			if ((num7 & 128) == 0)
			{
				num7 |= 128;
			}
			else
			{
				num7 ^= -1;
				num6 ^= -1;
				num5 ^= -1;
				num4 ^= -1;
			}
			// The bytes are stored big-endian, with the top byte at byteOffset. This is the order
			// that the accessor's getFloat reads back.
			array[num + 3] = (byte)num4;
			array[num + 2] = (byte)num5;
			array[num + 1] = (byte)num6;
			array[num] = (byte)num7;
			// An indicator of 0 marks the value as present, and the length slot records the 4
			// encoded bytes.
			rowSpaceIndicators[indicatorOffset] = 0;
			rowSpaceIndicators[lengthOffset] = 4;
		}

		internal override Binder copyingBinder()
		{
			return theBinaryFloatCopyingBinder;
		}
	}
	/// <summary>
	/// This binder sets type 101 with 8 bytes and adds no bind of its own.
	/// </summary>
	internal class BINARY_DOUBLEBinder : DatumBinder
	{
		internal Binder theBINARY_DOUBLECopyingBinder;

		internal BINARY_DOUBLEBinder()
		{
			theBINARY_DOUBLECopyingBinder = OraclePreparedStatementReadOnly.theStaticBINARY_DOUBLECopyingBinder;
			init(this);
		}

		internal static void init(Binder pThis)
		{
			pThis.type = 101;
			pThis.bytelen = 8;
		}

		internal override Binder copyingBinder()
		{
			return theBINARY_DOUBLECopyingBinder;
		}
	}
	internal class BINARY_FLOATBinder : DatumBinder
	{
		internal Binder theBINARY_FLOATCopyingBinder;

		internal BINARY_FLOATBinder()
		{
			theBINARY_FLOATCopyingBinder = OraclePreparedStatementReadOnly.theStaticBINARY_FLOATCopyingBinder;
			init(this);
		}

		internal static void init(Binder pThis)
		{
			pThis.type = 100;
			pThis.bytelen = 4;
		}

		internal override Binder copyingBinder()
		{
			return theBINARY_FLOATCopyingBinder;
		}
	}
	/// <summary>
	/// Type 100 with 4 bytes, copied from the previous row through ByteCopyingBinder.
	/// </summary>
	internal sealed class BinaryFloatCopyingBinder : ByteCopyingBinder
	{
		internal BinaryFloatCopyingBinder()
		{
			BinaryFloatBinder.init(this);
		}
	}
	internal sealed class BinaryFloatNullBinder : BinaryFloatBinder
	{
		internal BinaryFloatNullBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int arrayOffset, int actual, int obindex, byte[] rowSpaceBytes, char[] rowSpaceChars, short[] rowSpaceIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int indicatorOffset, bool outBind)
		{
			// Only the -1 null indicator is written, and the data bytes and length slot are left
			// as they were.
			rowSpaceIndicators[indicatorOffset] = -1;
		}

		internal override Binder copyingBinder()
		{
			// Returning itself means a null binder's copyingBinder is that same null binder.
			return this;
		}
	}
	internal sealed class BINARY_DOUBLECopyingBinder : ByteCopyingBinder
	{
		internal BINARY_DOUBLECopyingBinder()
		{
			BINARY_DOUBLEBinder.init(this);
		}
	}
	internal sealed class BINARY_DOUBLENullBinder : BINARY_DOUBLEBinder
	{
		internal BINARY_DOUBLENullBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int arrayOffset, int actual, int obindex, byte[] rowSpaceBytes, char[] rowSpaceChars, short[] rowSpaceIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int indicatorOffset, bool outBind)
		{
			rowSpaceIndicators[indicatorOffset] = -1;
		}

		internal override Binder copyingBinder()
		{
			return this;
		}
	}
	internal sealed class BINARY_FLOATCopyingBinder : ByteCopyingBinder
	{
		internal BINARY_FLOATCopyingBinder()
		{
			BINARY_FLOATBinder.init(this);
		}
	}
	internal sealed class BINARY_FLOATNullBinder : BINARY_FLOATBinder
	{
		internal BINARY_FLOATNullBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int arrayOffset, int actual, int obindex, byte[] rowSpaceBytes, char[] rowSpaceChars, short[] rowSpaceIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int indicatorOffset, bool outBind)
		{
			rowSpaceIndicators[indicatorOffset] = -1;
		}

		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
