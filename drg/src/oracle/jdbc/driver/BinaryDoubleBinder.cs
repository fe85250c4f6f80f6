/*
 * Writes a bound double parameter into the statement's outgoing byte buffer in the same eight-byte
 * form that BINARY_DOUBLE and the accessor decode. init marks a binder with type 101 and byte
 * length 8, and copyingBinder returns a shared copying binder taken from a static field.
 */
namespace oracle.jdbc.driver
{
	using System;
	using System.Runtime.CompilerServices;
	using BinaryDouble = oracle.sql.BINARY_DOUBLE;
	using IKVM.Attributes;

	[SourceFile("OraclePreparedStatement.java")]
	internal class BinaryDoubleBinder : Binder
	{
		internal Binder theBinaryDoubleCopyingBinder;

		[LineNumberTable(new byte[] {
			208, 58, 47, 104, 103
		})]
		internal static void init(Binder paramBinder)
		{
			paramBinder.type = 101;
			paramBinder.bytelen = 8;
		}

		override internal Binder copyingBinder()
		{
			return this.theBinaryDoubleCopyingBinder;
		}

		[LineNumberTable(new byte[] {
			208, 58, 52, 232, 54, 235, 75, 102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal BinaryDoubleBinder()
		{
			theBinaryDoubleCopyingBinder = OraclePreparedStatementReadOnly.theStaticBinaryDoubleCopyingBinder;
			init(this);
		}

		override internal void bind(OraclePreparedStatement paramOraclePreparedStatement, int paramInt1, int paramInt2, int paramInt3, byte[] paramArrayOfByte, char[] paramArrayOfChar, short[] paramArrayOfShort, int paramInt4, int paramInt5, int paramInt6, int paramInt7, int paramInt8, int paramInt9, bool paramBoolean)
		{
			byte[] arrayOfByte = paramArrayOfByte;
			int i = paramInt6;
			// The value comes from the statement's parameter table, indexed by paramInt3 and then
			// paramInt1.
			double d = paramOraclePreparedStatement.parameterDouble[paramInt3][paramInt1];
			// -0.0 compares equal to 0, so both zeros are written as +0.0, and each NaN is
			// replaced by one fixed bit pattern, so equal values encode to equal bytes.
			if ((double)d == 0)
			{
				d = 0.0f;
			}
			else if (Double.IsNaN(d))
			{
				d = BitConverter.Int64BitsToDouble(new long?(9221120237041090560L).Value);
			}
			long l = java.lang.Double.doubleToLongBits(d);
			int i4 = (int)l;
			int i2 = (int)(l >> 32);
			int j = i4;
			i4 >>= 8;
			int i3 = i4;
			i4 >>= 8;
			int i5 = i4;
			i4 >>= 8;
			int k = i4;
			int i6 = i2;
			i2 >>= 8;
			int m = i2;
			i2 >>= 8;
			int i7 = i2;
			i2 >>= 8;
			int n = i2;
			// Positives get the top bit set; negatives have all eight bytes inverted, so 1.0
			// becomes BF F0 00 00 00 00 00 00 and -1.0 becomes 40 0F FF FF FF FF FF FF.
			if ((n & 128) == 0)
			{
				n |= 128;
			}
			else
			{
				n ^= -1;
				i7 ^= -1;
				m ^= -1;
				i6 ^= -1;
				k ^= -1;
				i5 ^= -1;
				i3 ^= -1;
				j ^= -1;
			}
			arrayOfByte[i + 7] = (byte)j;
			arrayOfByte[i + 6] = (byte)i3;
			arrayOfByte[i + 5] = (byte)i5;
			arrayOfByte[i + 4] = (byte)k;
			arrayOfByte[i + 3] = (byte)i6;
			arrayOfByte[i + 2] = (byte)m;
			arrayOfByte[i + 1] = (byte)i7;
			arrayOfByte[i] = (byte)n;
			// Indicator 0 marks the value as present and the length entry records 8 bytes.
			paramArrayOfShort[paramInt9] = 0;
			paramArrayOfShort[paramInt8] = (short)8;
		}
	}

}
