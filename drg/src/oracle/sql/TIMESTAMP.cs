/*
 * Holds a date-time as a fixed byte layout and converts it to and from java.sql Date, Time and
 * Timestamp values, strings and the seven-byte DATE type. Each constructor runs a static toBytes
 * overload and hands the result to the base constructor. Instance accessors take the array from
 * getBytes and decode it with the static to... methods, which rebuild a java.util.Calendar from
 * the fields. A seven-byte form holds year through second, and an eleven-byte form adds
 * nanoseconds. Deserialization checks the bytes with isValid, and TimeZoneConvert moves a value
 * between two zones while holding a shared lock.
 */
using System;
using System.Runtime.Serialization;
namespace oracle.sql
{
	[global::System.Serializable]
	[global::IKVM.Attributes.Implements(new string[] { "java.io.Serializable" })]
	public class TIMESTAMP : Datum, java.io.Serializable.__Interface
	{
		// Byte layout used throughout: [0] = year / 100 + 100, [1] = year % 100 + 100, [2] = month
		// 1-12, [3] = day, [4..6] = hour, minute and second each plus one, and in the eleven-byte
		// form [7..10] = nanoseconds, high byte first.
		private const int CENTURY_DEFAULT = 119;
		private const int DECADE_DEFAULT = 100;
		private const int MONTH_DEFAULT = 1;
		private const int DAY_DEFAULT = 1;
		// Paired with CENTURY_DEFAULT in initTimestamp: (119 - 100) * 100 + (170 - 100) = 1970,
		// which matches JAVA_YEAR.
		private const int DECADE_INIT = 170;
		private const int JAVA_YEAR = 1970;
		private const int JAVA_MONTH = 0;
		private const int JAVA_DATE = 1;
		// The decoders treat a length of exactly 11 as carrying nanoseconds and any other length
		// as the seven-byte form.
		private const int SIZE_TIMESTAMP = 11;
		private const int SIZE_TIMESTAMP_NOFRAC = 7;
		private const int SIZE_DATE = 7;
		private const int MINYEAR = -4712;
		private const int MAXYEAR = 9999;
		private const int JANMONTH = 1;
		private const int DECMONTH = 12;
		private const int MINDAYS = 1;
		private const int MAXDAYS = 31;
		private const int MINHOURS = 1;
		private const int MAXHOURS = 24;
		private const int MINMINUTES = 1;
		private const int MAXMINUTES = 60;
		private const int MINSECONDS = 1;
		private const int MAXSECONDS = 60;
		// Days per month in a non-leap year, filled by the static constructor. isValid allows
		// February 29 separately, when isLeapYear agrees.
		[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Private | global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		private static readonly int[] daysInMonth;
		// Shared by every TimeZoneConvert call, because the default zone it guards belongs to the
		// whole process.
		private static readonly global::System.Object timeZoneLock = new global::System.Object();
		internal const global::System.Int64 serialVersionUID = -7964732752952728545L;
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::System.Runtime.CompilerServices.SpecialName]
		public static void dvr()
		{
		}
		// Takes the bytes as given with no check. Their length decides later whether nanoseconds
		// are read.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 33, 103 })]
		public TIMESTAMP(byte[] barr) : base(barr)
		{
		}
		// Keeps the time of day inside the millisecond value, because toDate sets the hour, minute
		// and second fields as well.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(799)]
		public override global::java.sql.Date dateValue()
		{
			return toDate(getBytes());
		}
		// Reads only bytes 4 to 6, so the date part of the stored value plays no role.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(810)]
		public override global::java.sql.Time timeValue()
		{
			return toTime(getBytes());
		}
		// Decodes in the default time zone. The overload that takes a Calendar lets the caller
		// choose the zone.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(414)]
		public override global::java.sql.Timestamp timestampValue()
		{
			return toTimestamp(getBytes());
		}
		// A null Timestamp makes toBytes return null, and null goes to the base constructor.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 76, 108 })]
		public TIMESTAMP(global::java.sql.Timestamp t) : base(toBytes(t))
		{
		}
		// Stores the date at midnight, with the three time bytes set to 1.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 62, 108 })]
		public TIMESTAMP(global::java.sql.Date d) : base(toBytes(d))
		{
		}
		// Stores the time on the fixed date that toBytes(Time) writes.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 48, 108 })]
		public TIMESTAMP(global::java.sql.Time t) : base(toBytes(t))
		{
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 91, 108 })]
		public TIMESTAMP(global::oracle.sql.DATE date) : base(toBytes(date))
		{
		}
		// The string must be in the format accepted by java.sql.Timestamp.valueOf.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 107, 108 })]
		public TIMESTAMP(global::System.String str) : base(toBytes(str))
		{
		}
		// Decodes in the default time zone. It reads bytes 0 to 6 into Calendar fields, takes the
		// millisecond instant, and then puts the fraction from bytes 7 to 10 back through
		// setNanos.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 155, 131, 101, 138, 135, 103, 38, 230, 69, 
			241, 69, 134, 104, 108, 106, 109, 109, 109, 201, 205, 201, 133, 104, 
			107, 107, 175, 171, 168 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public static global::java.sql.Timestamp toTimestamp(byte[] barr)
		{
			int length = barr.Length;
			int[] intarr;
			if (length == 11)
			{
				intarr = new int[11];
			}
			else
			{
				intarr = new int[7];
			}
			// A C# byte is unsigned, so each element arrives as a value from 0 to 255 with no sign
			// fix-up.
			for (int i = 0; int.Parse((i).ToString()) < int.Parse((barr.Length).ToString()); i++)
			{
				intarr[i] = (int.Parse((barr[i]).ToString()));
			}
			// For example, bytes 119 and 170 give (19) * 100 + 70 = 1970.
			int sYear = (intarr[0] - 100) * 100 + (intarr[1] - 100);
			// The calendar is not cleared. Every field from YEAR down to MILLISECOND is set, so
			// the current time cannot leak into the result.
			global::java.util.Calendar c = global::java.util.Calendar.getInstance();
			c.set(global::java.util.Calendar.YEAR, sYear);
			// Calendar months count from zero, so a stored 1 becomes 0.
			c.set(global::java.util.Calendar.MONTH, intarr[2] - 1);
			c.set(global::java.util.Calendar.DATE, intarr[3]);
			// The stored hour, minute and second are one higher than the real values. A stored 1
			// means 0.
			c.set(global::java.util.Calendar.HOUR_OF_DAY, intarr[4] - 1);
			c.set(global::java.util.Calendar.MINUTE, intarr[5] - 1);
			c.set(global::java.util.Calendar.SECOND, intarr[6] - 1);
			c.set(global::java.util.Calendar.MILLISECOND, 0);
			global::System.Int64 time = c.getTime().getTime();
			// Built from whole seconds, since MILLISECOND was set to 0, so the fraction comes only
			// from the nanosecond bytes.
			global::java.sql.Timestamp t = new global::java.sql.Timestamp(time);
			if (length == 11)
			{
				// Rebuilds a big-endian int. For example, 0x1D, 0xCD, 0x65, 0x00 gives 500000000.
				int nanos = intarr[7] << 24;
				nanos = nanos | (intarr[8] << 16);
				nanos = nanos | (intarr[9] << 8);
				nanos = nanos | intarr[10] & 255;
				t.setNanos(nanos);
			}
			else
			{
				// Setting zero nanoseconds explicitly makes the seven-byte form always decode to a
				// whole second.
				t.setNanos(0);
			}
			return t;
		}
		// Produces 1970-01-01 00:00:00 with all of bytes 7 to 10 left at zero. The default value
		// therefore uses the eleven-byte form with zero nanoseconds.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 199, 136, 101, 101, 100, 100, 100, 100, 132 })]
		private static byte[] initTimestamp()
		{
			byte[] timeArray = new byte[11];
			timeArray[0] = unchecked((byte)119);
			timeArray[1] = unchecked((byte)170);
			timeArray[2] = unchecked((byte)1);
			timeArray[3] = unchecked((byte)1);
			timeArray[4] = unchecked((byte)1);
			timeArray[5] = unchecked((byte)1);
			timeArray[6] = unchecked((byte)1);
			return timeArray;
		}
		// Keeps only the time of day, read in the default zone. The date bytes are fixed at 119,
		// 100, 1, 1, which decode to January 1 of (19) * 100 + 0 = 1900.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 134, 99, 130, 103, 102, 135, 101, 101, 100, 100, 110, 110, 142 })]
		public static byte[] toBytes(global::java.sql.Time t)
		{
			if ((object)t == null)
			{
				return null;
			}
			byte[] timeArray = new byte[7];
			global::java.util.Calendar c = global::java.util.Calendar.getInstance();
			c.setTime(t);
			timeArray[0] = unchecked((byte)119);
			timeArray[1] = unchecked((byte)100);
			timeArray[2] = unchecked((byte)1);
			timeArray[3] = unchecked((byte)1);
			// Each time field is stored plus one, so midnight is written as 1, 1, 1.
			timeArray[4] = unchecked((byte)(c.get(global::java.util.Calendar.HOUR_OF_DAY) + 1));
			timeArray[5] = unchecked((byte)(c.get(global::java.util.Calendar.MINUTE) + 1));
			timeArray[6] = unchecked((byte)(c.get(global::java.util.Calendar.SECOND) + 1));
			return timeArray;
		}
		// Keeps only the calendar date, read in the default zone, and always writes seven bytes.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 163, 99, 130, 103, 134, 135, 113, 122, 109, 107, 100, 100, 132 })]
		public static byte[] toBytes(global::java.sql.Date d)
		{
			if ((object)d == null)
			{
				return null;
			}
			byte[] timeArray = new byte[7];
			global::java.util.Calendar c = global::java.util.Calendar.getInstance();
			c.setTime(d);
			// Splits the year into century and year-of-century, each offset by 100. For example,
			// 1970 gives 19 + 100 = 119 and 70 + 100 = 170.
			timeArray[0] = unchecked((byte)(c.get(global::java.util.Calendar.YEAR) / DECADE_DEFAULT + DECADE_DEFAULT));
			timeArray[1] = unchecked((byte)(c.get(global::java.util.Calendar.YEAR) % DECADE_DEFAULT + DECADE_DEFAULT));
			// Calendar months count from zero, so one is added to store 1 to 12.
			timeArray[2] = unchecked((byte)(c.get(global::java.util.Calendar.MONTH) + 1));
			timeArray[3] = unchecked((byte)c.get(global::java.util.Calendar.DATE));
			// Time bytes of 1 decode to hour, minute and second 0, so the date is stored at
			// midnight.
			timeArray[4] = unchecked((1));
			timeArray[5] = unchecked((1));
			timeArray[6] = unchecked((1));
			return timeArray;
		}
		// Chooses seven bytes when the Timestamp has zero nanoseconds and eleven otherwise. A
		// value with no fraction therefore round-trips through the shorter form.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 192, 99, 194, 199, 99, 137, 136, 134, 167, 113, 122, 109, 107, 110, 110, 238, 71, 131, 104, 110, 110, 172 })]
		public static byte[] toBytes(global::java.sql.Timestamp t)
		{
			if ((object)t == null)
			{
				return null;
			}
			int nanos = t.getNanos();
			byte[] timeArray;
			if (nanos == 0)
			{
				timeArray = new byte[7];
			}
			else
			{
				timeArray = new byte[11];
			}
			global::java.util.Calendar c = global::java.util.Calendar.getInstance();
			// Calendar.setTime reads the Timestamp's millisecond instant, so the sub-second part
			// is taken only from getNanos below.
			c.setTime(t);
			timeArray[0] = unchecked((byte)(c.get(global::java.util.Calendar.YEAR) / DECADE_DEFAULT + DECADE_DEFAULT));
			timeArray[1] = unchecked((byte)(c.get(global::java.util.Calendar.YEAR) % DECADE_DEFAULT + DECADE_DEFAULT));
			timeArray[2] = unchecked((byte)(c.get(global::java.util.Calendar.MONTH) + 1));
			timeArray[3] = unchecked((byte)c.get(global::java.util.Calendar.DATE));
			timeArray[4] = unchecked((byte)(c.get(global::java.util.Calendar.HOUR_OF_DAY) + 1));
			timeArray[5] = unchecked((byte)(c.get(global::java.util.Calendar.MINUTE) + 1));
			timeArray[6] = unchecked((byte)(c.get(global::java.util.Calendar.SECOND) + 1));
			if (nanos != 0)
			{
				// Writes the nanoseconds high byte first, for example 500000000 as 0x1D, 0xCD,
				// 0x65, 0x00, the order the decoders read back.
				timeArray[7] = unchecked(((byte)((global::System.SByte)(nanos >> 24))));
				timeArray[8] = unchecked(((byte)((global::System.SByte)(nanos >> 16 & 255))));
				timeArray[9] = unchecked(((byte)((global::System.SByte)(nanos >> 8 & 255))));
				timeArray[10] = unchecked(((byte)((global::System.SByte)(nanos & 255))));
			}
			return timeArray;
		}
		// Copies the first seven bytes of the DATE, which use the same year-to-second layout. The
		// DATE must supply at least seven bytes or arraycopy throws.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 245, 99, 130, 135, 143 })]
		public static byte[] toBytes(global::oracle.sql.DATE date)
		{
			if ((object)date == null)
			{
				return null;
			}
			byte[] timeArray = new byte[7];
			global::java.lang.System.arraycopy(date.getBytes(), 0, timeArray, 0, 7);
			return timeArray;
		}
		// Parses the text with Timestamp.valueOf, which throws IllegalArgumentException on text it
		// cannot read, and then encodes it like any Timestamp.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(634)]
		public static byte[] toBytes(global::System.String str)
		{
			return toBytes(global::java.sql.Timestamp.valueOf(str));
		}
		// Works like toTimestamp(byte[]) but takes the zone from the given Calendar, so the same
		// bytes can give different instants.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 222, 131, 101, 138, 135, 103, 38, 198, 145, 99, 135, 134, 104, 108, 106, 109, 109, 109, 169, 
			172, 168, 133, 104, 107, 107, 175, 171, 136 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public static global::java.sql.Timestamp toTimestamp(byte[] barr, global::java.util.Calendar c)
		{
			int length = barr.Length;
			int[] intarr;
			if (length == 11)
			{
				intarr = new int[11];
			}
			else
			{
				intarr = new int[7];
			}
			for (int i = 0; int.Parse((i).ToString()) < int.Parse((barr.Length).ToString()); i++)
			{
				intarr[i] = (int.Parse((barr[i]).ToString()));
			}
			int sYear = (intarr[0] - 100) * 100 + (intarr[1] - 100);
			// A null calendar falls back to one in the default zone.
			if ((global::System.Object)c == null)
			{
				c = global::java.util.Calendar.getInstance();
			}
			// The caller's Calendar is changed: its fields are cleared and then overwritten, while
			// its time zone is kept.
			c.clear();
			c.set(global::java.util.Calendar.YEAR, sYear);
			c.set(global::java.util.Calendar.MONTH, intarr[2] - 1);
			c.set(global::java.util.Calendar.DATE, intarr[3]);
			c.set(global::java.util.Calendar.HOUR_OF_DAY, intarr[4] - 1);
			c.set(global::java.util.Calendar.MINUTE, intarr[5] - 1);
			c.set(global::java.util.Calendar.SECOND, intarr[6] - 1);
			c.set(global::java.util.Calendar.MILLISECOND, 0);
			global::System.Int64 time = c.getTime().getTime();
			global::java.sql.Timestamp t = new global::java.sql.Timestamp(time);
			if (length == 11)
			{
				int nanos = intarr[7] << 24;
				nanos = nanos | (intarr[8] << 16);
				nanos = nanos | (intarr[9] << 8);
				nanos = nanos | intarr[10] & 255;
				t.setNanos(nanos);
			}
			else
			{
				t.setNanos(0);
			}
			return t;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 68, 162, 131, 101, 138, 199, 135, 102, 142, 230, 59, 230, 72, 104, 104, 136, 146, 133, 109, 
			111, 111, 179 })]
		public static global::System.String toString(byte[] barr)
		{
			int nanos = 0;
			int length = barr.Length;
			int[] intarr;
			if (length == 11)
			{
				intarr = new int[11];
			}
			else
			{
				intarr = new int[7];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				// Casting to sbyte and adding 256 to negatives gives back the 0-255 value. The
				// result is the same as reading the byte directly.
				if (unchecked((sbyte)barr[i]) < 0)
				{
					intarr[i] = unchecked((sbyte)barr[i]) + 256;
				}
				else
				{
					intarr[i] = unchecked((sbyte)barr[i]);
				}
			}
			// Removes the plus-one offset from hour, minute and second before printing. The month
			// and day are stored as they are and need no change.
			intarr[4] = intarr[4] - 1;
			intarr[5] = intarr[5] - 1;
			intarr[6] = intarr[6] - 1;
			int sYear = (intarr[0] - 100) * 100 + (intarr[1] - 100);
			if (length == 11)
			{
				nanos = ((intarr[7] & 255) << 24);
				nanos = nanos | ((intarr[8] & 255) << 16);
				nanos = nanos | ((intarr[9] & 255) << 8);
				// Uses the same big-endian order as toBytes(Timestamp). A seven-byte value leaves
				// nanos at 0, so ".0" is printed.
				nanos = nanos | intarr[10] & 255 & 255;
			}
			global::System.Text.StringBuilder AnonStringBuilder0 = new global::System.Text.StringBuilder();
			AnonStringBuilder0.Append(sYear);
			AnonStringBuilder0.Append("-");
			AnonStringBuilder0.Append(intarr[2]);
			AnonStringBuilder0.Append("-");
			AnonStringBuilder0.Append(intarr[3]);
			AnonStringBuilder0.Append(" ");
			AnonStringBuilder0.Append(intarr[4]);
			AnonStringBuilder0.Append(".");
			AnonStringBuilder0.Append(intarr[5]);
			AnonStringBuilder0.Append(".");
			AnonStringBuilder0.Append(intarr[6]);
			AnonStringBuilder0.Append(".");
			// The nanoseconds are printed as a plain integer, for example ".500000000". They are
			// not a fraction with leading zeros kept.
			AnonStringBuilder0.Append(nanos);
			return AnonStringBuilder0.ToString();
		}
		// Decodes the full date and time in the default zone. The returned Date keeps the time of
		// day in its millisecond value, and nanoseconds are ignored.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 75, 131, 101, 138, 135, 103, 38, 230, 70, 209, 134, 104, 108, 106, 109, 109, 109, 233, 70, 
			205 })]
		public static global::java.sql.Date toDate(byte[] barr)
		{
			int length = barr.Length;
			int[] intarr;
			if (length == 11)
			{
				intarr = new int[11];
			}
			else
			{
				intarr = new int[7];
			}
			for (int i = 0; int.Parse((i).ToString()) < int.Parse((barr.Length).ToString()); i++)
			{
				intarr[i] = (int.Parse((barr[i]).ToString()));
			}
			int sYear = (intarr[0] - 100) * 100 + (intarr[1] - 100);
			global::java.util.Calendar c = global::java.util.Calendar.getInstance();
			c.set(global::java.util.Calendar.YEAR, sYear);
			c.set(global::java.util.Calendar.MONTH, intarr[2] - 1);
			c.set(global::java.util.Calendar.DATE, intarr[3]);
			c.set(global::java.util.Calendar.HOUR_OF_DAY, intarr[4] - 1);
			c.set(global::java.util.Calendar.MINUTE, intarr[5] - 1);
			c.set(global::java.util.Calendar.SECOND, intarr[6] - 1);
			c.set(global::java.util.Calendar.MILLISECOND, 0);
			global::System.Int64 time = c.getTime().getTime();
			global::java.sql.Date dt = new global::java.sql.Date(time);
			return dt;
		}
		// Builds the Time from bytes 4 to 6 alone, each minus one, through the hour/minute/second
		// constructor. A stored 13, 31, 1 gives 12:30:00.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 132, 100, 100, 132 })]
		public static global::java.sql.Time toTime(byte[] barr)
		{
			int h = (int.Parse((barr[4]).ToString()));
			int m = (int.Parse((barr[5]).ToString()));
			int s = (int.Parse((barr[6]).ToString()));
			return new global::java.sql.Time(h - 1, m - 1, s - 1);
		}
		// Uses the every-fourth-year rule up to and including 1582, except that -4712 returns
		// false. After 1582 it uses the Gregorian century rule. For example, 1500 is a leap year
		// here but 1900 is not.
		[global::IKVM.Attributes.LineNumberTable(846)]
		private bool isLeapYear(int y)
		{
			if (!(y % 4 == 0 && (y <= 1582 ? y != -4712 : (y % 100 != 0 || y % 400 == 0))))
			{
				return false;
			}
			return true;
		}
		// Checks the stored bytes field by field and returns false at the first failure. It checks
		// length, year range, month, day against the month length, the 1582 gap, and the offset
		// hour, minute and second. The nanosecond bytes are not checked.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 230, 103, 171, 162, 113, 112, 162, 99, 162, 100, 105, 162, 100, 105, 98, 108, 114, 162, 118, 
			162, 101, 107, 162, 101, 107, 162, 101, 107, 226, 69 })]
		private bool isValid()
		{
			byte[] b = getBytes();
			if (b.Length != 11 && b.Length != 7)
			{
				return false;
			}
			// The year is worked out as in the decoders. Bytes 100 and 100 give year 0, which the
			// next check rejects.
			int y = (b[0] - 100) * 100 + (b[1] - 100);
			if (y < -4712 || y > 9999)
			{
				return false;
			}
			if (y == 0)
			{
				return false;
			}
			int m = b[2];
			if (m < 1 || m > 12)
			{
				return false;
			}
			int d = b[3];
			if (d < 1 || d > 31)
			{
				return false;
			}
			// A day past the table's length passes only when it is February 29 of a leap year.
			if (d > daysInMonth[m - 1])
			{
				if (!isLeapYear(y) || m != 2 || d != 29)
				{
					return false;
				}
			}
			// Rejects October 5 to 14 of 1582, the days dropped at the switch from the Julian to
			// the Gregorian calendar.
			if (y == 1582 && m == 10 && d >= 5 && d < 15)
			{
				return false;
			}
			// The stored hour runs from 1 to 24, which stands for 0 to 23. Minutes and seconds
			// likewise allow 1 to 60.
			int h = b[4];
			if (h < 1 || h > 24)
			{
				return false;
			}
			int minutes = b[5];
			if (minutes < 1 || minutes > 60)
			{
				return false;
			}
			int s = b[6];
			if (s < 1 || s > 60)
			{
				return false;
			}
			return true;
		}
		// Builds the eleven-byte default value from initTimestamp, which decodes to 1970-01-01
		// 00:00:00.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 19, 107 })]
		public TIMESTAMP() : base(initTimestamp())
		{
		}
		// Keeps the first seven bytes and drops any nanoseconds. The input must hold at least
		// seven bytes.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 27, 135, 138 })]
		public static global::oracle.sql.DATE toDATE(byte[] barr)
		{
			byte[] b = new byte[7];
			global::java.lang.System.arraycopy(barr, 0, b, 0, 7);
			return new global::oracle.sql.DATE(b);
		}
		// Passes the caller's Calendar to toTimestamp, which clears and reuses it. A null calendar
		// means the default zone.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(426)]
		public virtual global::java.sql.Timestamp timestampValue(global::java.util.Calendar c)
		{
			return toTimestamp(getBytes(), c);
		}
		// Returns the array from getBytes as it is, with no copy made here.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(489)]
		public virtual byte[] toBytes()
		{
			return getBytes();
		}
		// Converts to the JDBC type using the default time zone.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(646)]
		public override global::System.Object toJdbc()
		{
			return timestampValue();
		}
		// Returns an array of length i whose elements are all null. A negative i makes the
		// allocation throw.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 31, 135 })]
		public override global::System.Object makeJdbcArray(int i)
		{
			global::java.sql.Timestamp[] x = new global::java.sql.Timestamp[i];
			return x;
		}
		// Compares the class name exactly against four names. Subclasses and other types, such as
		// java.util.Date, return false.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 45, 223, 41, 130 })]
		public override bool isConvertibleTo(global::java.lang.Class c)
		{
			if (global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Date") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Time") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Timestamp") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.lang.String") == 0)
			{
				return true;
			}
			else
			{
				return false;
			}
		}
		// Reads the stored fields as a wall-clock time in tz1, lets TIMESTAMPLTZ.TimeZoneAdjust
		// work on the tz1 and tz2 calendars with the connection, and takes the instant from the
		// tz2 calendar. The original nanoseconds are then reattached, and the result is encoded
		// again as a new TIMESTAMP.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 79, 135, 131, 101, 138, 199, 102, 38, 230, 69, 199, 146, 136, 136, 140, 106, 109, 107, 110, 110, 
			238, 69, 170, 234, 69, 206, 199, 105, 226, 69, 133, 104, 107, 107, 111, 203, 168 })]
		public static global::oracle.sql.TIMESTAMP TimeZoneConvert(global::java.sql.Connection c, global::oracle.sql.TIMESTAMP timestamp, global::java.util.TimeZone tz1, global::java.util.TimeZone tz2)
		{
			byte[] barr = timestamp.getBytes();
			int length = barr.Length;
			int[] intarr;
			if (length == 11)
			{
				intarr = new int[11];
			}
			else
			{
				intarr = new int[7];
			}
			for (int i = 0; int.Parse((i).ToString()) < int.Parse((length).ToString()); i++)
			{
				intarr[i] = (int.Parse((barr[i]).ToString()));
			}
			int sYear = (intarr[0] - 100) * 100 + (intarr[1] - 100);
			// Two separate calendars: one is filled from the bytes, and the other carries tz2 and
			// supplies the resulting instant.
			global::java.util.Calendar ccurrenttimezone = global::java.util.Calendar.getInstance(tz1);
			global::java.util.Calendar cnewtimezone = global::java.util.Calendar.getInstance(tz2);
			// The process-wide default time zone is switched to tz1 while the fields are set, and
			// put back afterwards, even when an exception is thrown. Calls here run one at a
			// time; other threads reading the default meanwhile still see tz1.
			global::System.Int64 time;
			lock (timeZoneLock)
			{
				global::java.util.TimeZone tz = global::java.util.TimeZone.getDefault();
				global::java.util.TimeZone.setDefault(ccurrenttimezone.getTimeZone());
				try
				{
					// The calendar is not cleared first. Every field down to MILLISECOND is set,
					// so its current time cannot leak in.
					ccurrenttimezone.set(global::java.util.Calendar.YEAR, sYear);
					ccurrenttimezone.set(global::java.util.Calendar.MONTH, intarr[2] - 1);
					ccurrenttimezone.set(global::java.util.Calendar.DATE, intarr[3]);
					ccurrenttimezone.set(global::java.util.Calendar.HOUR_OF_DAY, intarr[4] - 1);
					ccurrenttimezone.set(global::java.util.Calendar.MINUTE, intarr[5] - 1);
					ccurrenttimezone.set(global::java.util.Calendar.SECOND, intarr[6] - 1);
					ccurrenttimezone.set(global::java.util.Calendar.MILLISECOND, 0);
					global::oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c, ccurrenttimezone, cnewtimezone);
					time = cnewtimezone.getTime().getTime();
				}
				finally
				{
					global::java.util.TimeZone.setDefault(tz);
				}
			}
			// The instant holds whole seconds, so setNanos below restores the fraction from the
			// original bytes.
			global::java.sql.Timestamp t = new global::java.sql.Timestamp(time);
			if (length == 11)
			{
				int nanos = intarr[7] << 24;
				nanos = nanos | (intarr[8] << 16);
				nanos = nanos | (intarr[9] << 8);
				nanos = nanos | intarr[10] & 255;
				t.setNanos(nanos);
			}
			else
			{
				t.setNanos(0);
			}
			// Encoding goes through toBytes(Timestamp), which reads the fields in the default
			// zone. This runs after the lock has already put the original default back.
			return new global::oracle.sql.TIMESTAMP(t);
		}
		// Uses the unpadded dotted format produced by toString(byte[]).
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(788)]
		public override global::System.String stringValue()
		{
			return toString(getBytes());
		}
		// Java deserialization hook. After the default fields are read, bytes that fail isValid
		// make deserialization fail with an IOException, so no invalid instance is produced.
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException", "java.lang.ClassNotFoundException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 31, 102, 104, 112 })]
		private void readObject(global::java.io.ObjectInputStream @in)
		{
			@in.defaultReadObject();
			if (!isValid())
			{
				throw new global::java.io.IOException("Invalid TIMESTAMP");
			}
		}
		// Fills the month-length table used by isValid, with February at 28.
		[global::IKVM.Attributes.LineNumberTable(955)]
		static TIMESTAMP()
		{
			daysInMonth = new int[12] { 31, 28, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31 };
		}
		// .NET serialization constructor. It passes the serialized data to the base class and adds
		// no checks of its own.
		[global::IKVM.Attributes.HideFromJava]
		protected TIMESTAMP(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
