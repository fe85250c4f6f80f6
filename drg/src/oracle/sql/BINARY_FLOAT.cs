/*
 * Wraps a single float as a Datum whose bytes are a 4-byte, sign-dependent encoding. The encoding
 * is the same one BinaryFloatBinder writes and BinaryFloatAccessor reads. The float constructors
 * encode through floatToCanonicalFormatBytes, while the byte-array constructor stores its bytes
 * unchanged. toJdbc and stringValue decode through canonicalFormatBytesToFloat, so a value built
 * from bytes must hold at least four of them.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.sql
{
	[Serializable]
	public class BINARY_FLOAT : Datum
	{
		public new const bool TRACE = false;
		public new const bool PRIVATE_TRACE = false;
		public new const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";
		private new static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public BINARY_FLOAT(float f) : base(floatToCanonicalFormatBytes(f))
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public BINARY_FLOAT(java.lang.Float f) : base(floatToCanonicalFormatBytes(f.floatValue()))
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public BINARY_FLOAT(byte[] barr) : base(barr)
		{
		}

		/// <summary>
		/// Before encoding, -0.0 is turned into +0.0 and every NaN into one fixed value.
		/// Non-negative values then get their top bit set and negative values have all four bytes
		/// inverted, written big-endian. For example, 1.0f gives BF 80 00 00.
		/// </summary>
		internal static byte[] floatToCanonicalFormatBytes(float flt)
		{
			float num = flt;
			if (num == 0f)
			{
				num = 0f;
			}
			else if (num != num)
			{
				num = java.lang.Float.intBitsToFloat(2143289344);
			}
			int num2 = java.lang.Float.floatToIntBits(num);
			byte[] array = new byte[4];
			int num3 = num2;
			num2 >>= 8;
			int num4 = num2;
			num2 >>= 8;
			int num5 = num2;
			num2 >>= 8;
			int num6 = num2;
			if ((num6 & 128) == 0)
			{
				num6 |= 128;
			}
			else
			{
				num6 ^= -1;
				num5 ^= -1;
				num4 ^= -1;
				num3 ^= -1;
			}
			array[3] = (byte)num3;
			array[2] = (byte)num4;
			array[1] = (byte)num5;
			array[0] = (byte)num6;
			return array;
		}

		/// <summary>
		/// Only the first four bytes are read. A set top bit in byte 0 means the value is
		/// non-negative and that bit is cleared. Otherwise all bytes are inverted. For example, 40
		/// 7F FF FF gives -1.0f.
		/// </summary>
		internal static float canonicalFormatBytesToFloat(byte[] barr)
		{
			int num = (int)(sbyte)barr[0];
			int num2 = (int)(sbyte)barr[1];
			int num3 = (int)(sbyte)barr[2];
			int num4 = (int)(sbyte)barr[3];
			if ((sbyte)num < 0)
			{
				num = (int)((sbyte)num & 127);
				num2 &= 255;
				num3 &= 255;
				num4 &= 255;
			}
			else
			{
				num = (num ^ -1) & 255;
				num2 = (num2 ^ -1) & 255;
				num3 = (num3 ^ -1) & 255;
				num4 = (num4 ^ -1) & 255;
			}
			int value = num << 24 | num2 << 16 | num3 << 8 | num4;
			return java.lang.Float.intBitsToFloat(value);
		}

		public BINARY_FLOAT()
		{
		}

		public override object toJdbc()// throws SQLException
		{
			return new java.lang.Float(BINARY_FLOAT.canonicalFormatBytesToFloat(getBytes()));
		}

		public override bool isConvertibleTo(java.lang.Class c)
		{
			string fullName = c.getName();
			bool result = true;
			// The result is true only for the exact class names java.lang.String and
			// java.lang.Float.
			if (string.Compare(fullName, "java.lang.String") != 0 && string.Compare(fullName, "java.lang.Float") != 0)
			{
				result = false;
			}
			return result;
		}

		public override string stringValue()// throws SQLException
		{
			string string_ = java.lang.Float.toString(BINARY_FLOAT.canonicalFormatBytesToFloat(getBytes()));
			return string_;
		}

		public override object makeJdbcArray(int i)
		{
			// The array has length i and every element is null.
			return new java.lang.Float[i];
		}
	}
}
