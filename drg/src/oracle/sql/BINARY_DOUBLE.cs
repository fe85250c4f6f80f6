/*
 * Holds a binary double in its eight-byte stored form and converts between that form and doubles.
 * doubleToCanonicalFormatBytes and canonicalFormatBytesToDouble are inverse encodings, the same
 * ones the binder writes and the accessor reads. toJdbc and stringValue decode through them on
 * each call.
 */
namespace oracle.sql
{
	using System;

	[Serializable]
	public class BINARY_DOUBLE : Datum
	{
		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:31_PST_2008";

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		/// <summary>
		/// Takes bytes already in stored form, as getBINARY_DOUBLE passes them.
		/// </summary>
		public BINARY_DOUBLE(byte[] barr) : base(barr)
		{
			
		}

		public BINARY_DOUBLE(java.lang.Double d) : base(doubleToCanonicalFormatBytes(d.doubleValue()))
		{
		}

		public BINARY_DOUBLE(double d) : base(doubleToCanonicalFormatBytes((double)d))
		{
			
		}

		public override object toJdbc()
		{
			return new java.lang.Double(canonicalFormatBytesToDouble(this.getBytes()));
		}

		internal static byte[] doubleToCanonicalFormatBytes(double a)
		{
			double b = (double)a;
			// Both zeros become +0.0 and each NaN becomes one fixed bit pattern, so equal values
			// give equal bytes.
			if (b == 0.0)
			{
				b = 0;
			}
			else if (Double.IsNaN(b))
			{
				b = BitConverter.Int64BitsToDouble(9221120237041090560L);
			}
			long c = java.lang.Double.doubleToLongBits(b);
			byte[] d = new byte[8];
			int e = (int)c;
			int f = (int)(c >> 32);
			int g = e;
			// Unsigned shifts peel off one byte at a time; the byte casts below keep only the low
			// eight bits of each piece.
			e = (int)((uint)e >> 8);
			int h = e;
			e = (int)((uint)e >> 8);
			int i = e;
			e = (int)((uint)e >> 8);
			int j = e;
			int k = f;
			f = (int)((uint)f >> 8);
			int l = f;
			f = (int)((uint)f >> 8);
			int m = f;
			f = (int)((uint)f >> 8);
			int n = f;
			// Setting the top bit on positives and inverting every byte of negatives makes
			// unsigned byte-by-byte comparison of the arrays order non-NaN values like the doubles
			// themselves.
			if ((n & 128) == 0)
			{
				n |= 128;
			}
			else
			{
				n ^= -1;
				m ^= -1;
				l ^= -1;
				k ^= -1;
				j ^= -1;
				i ^= -1;
				h ^= -1;
				g ^= -1;
			}
			d[7] = (byte)g;
			d[6] = (byte)h;
			d[5] = (byte)i;
			d[4] = (byte)j;
			d[3] = (byte)k;
			d[2] = (byte)l;
			d[1] = (byte)m;
			d[0] = (byte)n;
			return d;
		}

		internal static double canonicalFormatBytesToDouble(byte[] a)
		{
			int b = (int)a[0];
			int c = (int)a[1];
			int d = (int)a[2];
			int e = (int)a[3];
			int f = (int)a[4];
			int g = (int)a[5];
			int h = (int)a[6];
			int i = (int)a[7];
			// Reverses the encoding: a set top bit means a positive value, so only that bit is
			// cleared; otherwise every byte is inverted back.
			if ((b & 128) != 0)
			{
				b &= 127;
				c &= 255;
				d &= 255;
				e &= 255;
				f &= 255;
				g &= 255;
				h &= 255;
				i &= 255;
			}
			else
			{
				b = (b ^ -1) & 255;
				c = (c ^ -1) & 255;
				d = (d ^ -1) & 255;
				e = (e ^ -1) & 255;
				f = (f ^ -1) & 255;
				g = (g ^ -1) & 255;
				h = (h ^ -1) & 255;
				i = (i ^ -1) & 255;
			}
			int j = b << 24 | c << 16 | d << 8 | e;
			int k = f << 24 | g << 16 | h << 8 | i;
			long l = (long)j << 32 | (long)k & 4294967295L;
			return BitConverter.Int64BitsToDouble(l);
		}

		public BINARY_DOUBLE()
		{
			
		}

		public override bool isConvertibleTo(java.lang.Class c)
		{
			string a = c.getName();
			// Only String and Double are accepted, compared by exact class name.
			return string.CompareOrdinal(a, "java.lang.String") == 0 || string.CompareOrdinal(a, "java.lang.Double") == 0;
		}

		public override string stringValue()
		{
			string a = java.lang.Double.toString(canonicalFormatBytesToDouble(this.getBytes()));
			return a;
		}

		public override object makeJdbcArray(int i)
		{
			// Returns a Double array of length i with every element null, for the caller to fill.
			return new java.lang.Double[i];
		}
		
		protected BINARY_DOUBLE(System.Runtime.Serialization.SerializationInfo a,  System.Runtime.Serialization.StreamingContext b) : base(a, b)
		{
		}
	}

}
