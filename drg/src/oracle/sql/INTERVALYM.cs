/*
 * Holds a year-month interval as a 5-byte value and converts it to and from text of the form
 * "years-months". Bytes 0 to 3 store the year after adding INTYMYEAROFFSET, and byte 4 stores the
 * month after adding INTYMMONTHOFFSET. toBytes(string) encodes and toString(byte[]) decodes with
 * the same offsets and the utilpack shift helpers. The no-argument constructor builds the zero
 * interval through _initIntervalYM.
 */
namespace oracle.sql
{
	#region Imports
	
	using System;
	using System.Runtime.CompilerServices;
	using IKVM.Attributes;
	using java.sql;
	#endregion
	
	[Serializable()]
	public class INTERVALYM:Datum
	{
        private  static int MASKVAL;
		/// <summary>
		/// Int32.MinValue, added with wraparound so the encoded year flips its sign bit;
		/// subtracting it restores the year.
		/// </summary>
		private  static int INTYMYEAROFFSET;
		/// <summary>
		/// Keeps the stored month byte positive for months from -11 to 11: 3 is stored as 63 and -3
		/// as 57.
		/// </summary>
		private  static int INTYMMONTHOFFSET;
		private  static int INTERVALYMMAXLENGTH;
		private  static int MAXYEARPREC;
		private  static int MAXMONTH;
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static void  dvp()
		{
		}
		
		[LineNumberTable(new byte[]
		{ 40, 103 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public INTERVALYM(byte[] barr):base((byte[]) barr)
		{
		}

        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(299)]
		public override System.String toString()
		{
			return toString(getBytes());
		}
		
		[LineNumberTable(new byte[]
		{ 160, 104, 226, 71, 105, 107, 107, 198, 200, 170,
			132, 98, 195, 132, 98, 227, 69, 99, 159, 9,
			159, 17 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static System.String toString(byte[] barr)
		{
			bool flag = true;
			// Reassembles the 32-bit encoded year from bytes 0 to 3 with the left-shift helpers
			// that mirror the encoding shifts.
			int i = utilpack.LEFTSHIFTFIRSTNIBBLE(barr[0]);
			i |= utilpack.LEFTSHIFTSECONDNIBBLE(barr[1]);
			i |= utilpack.LEFTSHIFTTHIRDNIBBLE(barr[2]);
			i |= barr[3];
			// Example: a stored value of 2147483646 minus Int32.MinValue wraps back to the year
			// -2.
			i -= INTYMYEAROFFSET;
			// The sbyte cast reads byte 4 as signed before the offset is removed, so 57 gives -3.
			int i1 = (sbyte) barr[4] - INTYMMONTHOFFSET;
			// A negative year or month makes the whole result negative, and both parts are then
			// printed as absolute values.
			if (i < 0)
			{
				flag = false;
				i = -i;
			}
			if (i1 < 0)
			{
				flag = false;
				i1 = -i1;
			}
			System.String s;
			// Example: year -2 and month -3 give "-2-3"; year 1 and month 5 give "1-5", with no
			// zero padding.
			if (flag)
			{
                s = System.Convert.ToString(i) + "-" + System.Convert.ToString(i1);
			}
			else
			{
                s = "-" + System.Convert.ToString(i) + "-" + System.Convert.ToString(i1);
			}
			return s;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{ 58, 108 }
		)]
		public INTERVALYM(System.String str):base((byte[]) INTERVALYM.toBytes(str))
		{
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{ 160, 235, 203, 98, 194, 232, 69, 106, 106, 106,
			234, 69, 203 }
		)]
		private static byte[] _initIntervalYM()
		{
			// Encodes year 0 and month 0, so bytes 0 to 3 hold Int32.MinValue and byte 4 holds 60.
			byte[] barr = new byte[INTERVALYMMAXLENGTH];
			int i = 0;
			int i1 = 0;
			i += INTYMYEAROFFSET;
			barr[0] = (byte) utilpack.RIGHTSHIFTFIRSTNIBBLE(i);
			barr[1] = (byte) utilpack.RIGHTSHIFTSECONDNIBBLE(i);
			barr[2] = (byte) utilpack.RIGHTSHIFTTHIRDNIBBLE(i);
			barr[3] = (byte) utilpack.RIGHTSHIFTFOURTHNIBBLE(i);
			barr[4] = (byte) (i1 + INTYMMONTHOFFSET);
			return barr;
		}
		
		[LineNumberTable(new byte[]
		{ 90, 203, 167, 136, 106, 132, 162, 136, 138, 139,
			110, 139, 206, 140, 142, 105, 171, 133, 102, 230,
			71, 234, 69, 107, 107, 107, 203, 140 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static byte[] toBytes(System.String str)
		{
			byte[] barr = new byte[INTERVALYMMAXLENGTH];
			System.String s = str.Trim();
			// An optional leading '+' or '-' sets the sign for both year and month and is removed
			// before parsing.
			char c = s[0];
			int i;
			if (c != '-' && c != '+')
			{
				i = 0;
			}
			else
			{
				i = 1;
			}
			s = s.Substring(i);
			// The year ends at the first '-' after the sign; without one, IndexOf returns -1 and
			// Substring throws.
			int i1 = s.IndexOf((System.Char) '-');
			System.String s2 = s.Substring(0, (System.Int32) i1);
			// More than 9 year characters are rejected before parsing.
			if (s2.Length > MAXYEARPREC)
			{
				throw new java.lang.NumberFormatException();
			}
			int i2 = java.lang.Integer.parseInt(s2);
			System.String s3 = s.Substring(i1 + 1);
			int i3 = java.lang.Integer.parseInt(s3);
			// A month of 12 or more is rejected.
			if (i3 >= MAXMONTH)
			{
				throw new java.lang.NumberFormatException();
			}
			// Example: "-2-3" parses 2 and 3, which are negated here to -2 and -3, then stored as
			// 2147483646 and 57.
			if (c == '-')
			{
				i2 = - 1 * i2;
				i3 = - 1 * i3;
			}
			i2 += INTYMYEAROFFSET;
			barr[0] = (byte) utilpack.RIGHTSHIFTFIRSTNIBBLE(i2);
			barr[1] = (byte) utilpack.RIGHTSHIFTSECONDNIBBLE(i2);
			barr[2] = (byte) utilpack.RIGHTSHIFTTHIRDNIBBLE(i2);
			barr[3] = (byte) utilpack.RIGHTSHIFTFOURTHNIBBLE(i2);
			barr[4] = (byte) (i3 + INTYMMONTHOFFSET);
			return barr;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{ 22, 107 }
		)]
		public INTERVALYM():base(INTERVALYM._initIntervalYM())
		{
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(123)]
		public virtual byte[] toBytes()
		{
			return getBytes();
		}
		
		public override System.Object toJdbc()
		{
			return this;
		}
		
		[LineNumberTable(286)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override System.String stringValue()
		{
			return toString(getBytes());
		}
		
		[LineNumberTable(new byte[]
		{ 160, 201, 135 }
		)]
		public override System.Object makeJdbcArray(int i)
		{
			INTERVALYM[] intervalyms = new INTERVALYM[i];
			return intervalyms;
		}
		
		[LineNumberTable(new byte[]
		{ 160, 219, 114, 130 }
		)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			// Only an exact "java.lang.String" class name qualifies, matching stringValue.
			if (System.String.CompareOrdinal(c.getName(), "java.lang.String") == 0)
			{
				return true;
			}
			return false;
		}
		
		/// <summary>
		/// Sets the encoding constants once, before any conversion runs.
		/// </summary>
		static INTERVALYM()
		{
			MASKVAL = 255;
			INTYMYEAROFFSET = System.Int32.MinValue;
			INTYMMONTHOFFSET = 60;
			INTERVALYMMAXLENGTH = 5;
			MAXYEARPREC = 9;
			MAXMONTH = 12;
		}

        /// <summary>
        /// Restores only the base-class state; the interval bytes come from the base class.
        /// </summary>
        [HideFromJava]
        protected INTERVALYM(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
            : base(info, context)
        {
        }
	}
}
