/*
 * Holds a date as seven bytes in the Datum base and converts it to and from java.sql Date, Time,
 * Timestamp and text. As the converters write and read it, the layout is century plus 100, year
 * within the century plus 100, month 1–12, day, then hour, minute and second each plus one. No
 * converter stores fractions of a second. The constructors either run a static toBytes overload
 * and pass the array to the base, or pick an overload by runtime type and call setShareBytes.
 * Calendar arithmetic, format-based parsing and formatting go to one LdxLib, which is created on
 * first use and shared by all instances.
 */
using IKVM.Attributes;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

namespace oracle.sql
{
	[Serializable]
	public class DATE : Datum
	{
		/// <summary>
		/// BDA through SEZERO are distinct powers of two, so any subset of them fits into one int
		/// with bitwise OR and no bits overlap.
		/// </summary>
		public const int BDA = 1;

		public const int BDAL = 2;

		public const int BMO = 4;

		public const int BMOL = 8;

		public const int BYR = 16;

		public const int BYRL = 32;

		public const int BHR = 64;

		public const int BHRL = 128;

		public const int BMN = 256;

		public const int BMNL = 512;

		public const int BSC = 1024;

		public const int BSCL = 2048;

		public const int MSD = 4096;

		public const int YR0 = 8192;

		public const int BDT = 32768;

		public const int HRZER0 = 65536;

		public const int MIZERO = 131072;

		public const int SEZERO = 262144;

		private const byte LDXTCE = 0;

		private const byte LDXTYE = 1;

		private const byte LDXTMO = 2;

		private const byte LDXTDA = 3;

		private const byte LDXTHO = 4;

		private const byte LDXTMI = 5;

		private const byte LDXTSE = 6;

		/// <summary>
		/// Static, so all DATE objects share it; _getLdxLib fills it on first use and returns the
		/// cached object after that.
		/// </summary>
		private static LdxLib _sldxlib;

		/// <summary>
		/// Parses through toBytes(string), so the text must be in the form Timestamp.valueOf
		/// accepts; fractional seconds are dropped and the default time zone is used.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			111,
			108
		})]
		public DATE(string str) : base(toBytes(str))
		{
		}

		/// <summary>
		/// Unlike dateValue(), this reads the fields through c, or through a default calendar when
		/// c is null, so c's time zone decides the instant; c is cleared and left holding this
		/// date.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(783)]
		public virtual java.sql.Date dateValue(java.util.Calendar c)
		{
			return toDate(getBytes(), c);
		}

		/// <summary>
		/// The date part of the result is pinned to year 1970, month index 0, day 1 by
		/// toTime(byte[], Calendar); only the last three bytes are used.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(794)]
		public virtual java.sql.Time timeValue(java.util.Calendar c)
		{
			return toTime(getBytes(), c);
		}

		/// <summary>
		/// Like timestampValue(), but the fields are interpreted in c's time zone and milliseconds
		/// are forced to 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(806)]
		public virtual java.sql.Timestamp timestampValue(java.util.Calendar c)
		{
			return toTimestamp(getBytes(), c);
		}

		/// <summary>
		/// Takes an already encoded array, such as one returned by a toBytes overload.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			20,
			103
		})]
		public DATE(byte[] barr) : base(barr)
		{
		}

		/// <summary>
		/// Encodes with a default-zone calendar; for a null timestamp, toBytes returns null and
		/// that null is what reaches the base.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			56,
			108
		})]
		public DATE(java.sql.Timestamp t) : base(toBytes(t))
		{
		}

		/// <summary>
		/// Keeps only year, month and day and writes midnight time bytes; c is cleared and reused,
		/// so the caller's calendar changes.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			70,
			109
		})]
		public DATE(java.sql.Date d, java.util.Calendar c) : base(toBytes(d, c))
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			84,
			109
		})]
		public DATE(java.sql.Time t, java.util.Calendar c) : base(toBytes(t, c))
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			98,
			109
		})]
		public DATE(java.sql.Timestamp t, java.util.Calendar c) : base(toBytes(t, c))
		{
		}

		/// <summary>
		/// Chooses the encoder by runtime type. A null obj, or any other type, matches none of the
		/// checks and ends in the SQLException below.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			100,
			104,
			104,
			115,
			104,
			115,
			104,
			115,
			104,
			147,
			112
		})]
		public DATE(object obj)
		{
			if (obj is java.sql.Date)
			{
				setShareBytes(DATE.toBytes((java.sql.Date)obj));
				return;
			}
			if (obj is java.sql.Time)
			{
				setShareBytes(DATE.toBytes((java.sql.Time)obj));
				return;
			}
			if (obj is java.sql.Timestamp)
			{
				setShareBytes(DATE.toBytes((java.sql.Timestamp)obj));
				return;
			}
			if (obj is string)
			{
				setShareBytes(DATE.toBytes((string)obj));
				return;
			}
			string text = "Initialization failed";
			throw new java.sql.SQLException(text);
		}

		/// <summary>
		/// Decodes without a calendar through the Timestamp constructor that takes year minus 1900
		/// and a zero-based month. Bytes 120 and 123 give 20*100+23 = 2023, so 123 is passed. For a
		/// year of 0 or less, one is added: bytes 100 and 56 give -44, then -1944+1 = -1943.
		/// Nanoseconds are 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			205,
			231,
			69,
			102,
			38,
			198,
			113,
			136,
			100,
			132
		})]
		public static java.sql.Timestamp toTimestamp(byte[] barr)
		{
			// C# byte is unsigned, so each copied value is 0–255; only the first seven entries are
			// read, and a shorter array throws IndexOutOfRangeException.
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			int num = (array[0] - 100) * 100 + (array[1] - 100);
			int num2 = num - 1900;
			if (num <= 0)
			{
				num2++;
			}
			return new java.sql.Timestamp(num2, array[2] - 1, array[3], array[4] - 1, array[5] - 1, array[6] - 1, 0);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			32,
			108
		})]
		public DATE(java.sql.Date d) : base(toBytes(d))
		{
		}

		/// <summary>
		/// Value for the parameterless constructor. Read by toDate, bytes 119 and 170 give year
		/// 19*100+70 = 1970, month 1 and day 1. The three trailing 1 bytes decode to 00:00:00.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			164,
			240,
			135,
			101,
			101,
			100,
			100,
			100,
			100,
			132
		})]
		private static byte[] _initDate()
		{
			byte[] array = new byte[7];
			array[0] = 119;
			array[1] = 170;
			array[2] = 1;
			array[3] = 1;
			array[4] = 1;
			array[5] = 1;
			array[6] = 1;
			return array;
		}

		/// <summary>
		/// Uses a fresh default-zone calendar and keeps only year, month and day, with time bytes
		/// set to 1, which is midnight. When ERA (field 0) is 0, the value GregorianCalendar uses
		/// for BC, the year becomes -(year-1), so 1 BC is stored as year 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			142,
			99,
			130,
			103,
			166,
			167,
			136,
			105,
			133,
			107,
			116,
			109,
			107,
			100,
			100,
			132
		})]
		public static byte[] toBytes(java.sql.Date d)
		{
			if (d == null)
			{
				return null;
			}
			byte[] array = new byte[7];
			java.util.Calendar instance = java.util.Calendar.getInstance();
			instance.setTime(d);
			int num = instance.get(1);
			if (instance.get(0) == 0)
			{
				num = -(num - 1);
			}
			// C# division and remainder truncate toward zero. Year 2023 gives bytes 120 and 123,
			// and year -44 gives 100 and 56.
			array[0] = (byte)(num / 100 + 100);
			array[1] = (byte)(num % 100 + 100);
			// MONTH (field 2) is zero-based, so one is added; DAY_OF_MONTH (field 5) is stored as
			// it is.
			array[2] = (byte)(instance.get(2) + 1);
			array[3] = (byte)instance.get(5);
			array[4] = 1;
			array[5] = 1;
			array[6] = 1;
			return array;
		}

		/// <summary>
		/// Only the time of day is kept. The fixed date bytes decode as year 19*100+0 = 1900, month
		/// 1, day 1. HOUR_OF_DAY, MINUTE and SECOND (fields 11–13) are stored plus one, so 13:45:30
		/// becomes 14, 46 and 31.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			176,
			99,
			130,
			103,
			134,
			167,
			136,
			101,
			101,
			100,
			100,
			110,
			110,
			142
		})]
		public static byte[] toBytes(java.sql.Time t)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[7];
			java.util.Calendar instance = java.util.Calendar.getInstance();
			instance.setTime(t);
			instance.get(1);
			array[0] = 119;
			array[1] = 100;
			array[2] = 1;
			array[3] = 1;
			array[4] = (byte)(instance.get(11) + 1);
			array[5] = (byte)(instance.get(12) + 1);
			array[6] = (byte)(instance.get(13) + 1);
			return array;
		}

		/// <summary>
		/// Encodes all seven fields from a default-zone calendar and drops nanoseconds. For era 0
		/// the year is only negated, without the minus-one shift the Date overloads apply.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			206,
			99,
			130,
			103,
			134,
			167,
			232,
			69,
			105,
			99,
			107,
			116,
			109,
			107,
			110,
			110,
			142
		})]
		public static byte[] toBytes(java.sql.Timestamp t)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[7];
			java.util.Calendar instance = java.util.Calendar.getInstance();
			instance.setTime(t);
			int num = instance.get(1);
			if (instance.get(0) == 0)
			{
				num = -num;
			}
			array[0] = (byte)(num / 100 + 100);
			array[1] = (byte)(num % 100 + 100);
			array[2] = (byte)(instance.get(2) + 1);
			array[3] = (byte)instance.get(5);
			array[4] = (byte)(instance.get(11) + 1);
			array[5] = (byte)(instance.get(12) + 1);
			array[6] = (byte)(instance.get(13) + 1);
			return array;
		}

		/// <summary>
		/// Same encoding as toBytes(Date), but in c's time zone, and a null c is replaced by a
		/// default calendar. clear() runs before setTime so no earlier field settings carry over,
		/// and the caller's calendar ends up holding this date.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			243,
			99,
			130,
			99,
			135,
			102,
			135,
			167,
			200,
			105,
			133,
			107,
			116,
			109,
			107,
			100,
			100,
			132
		})]
		public static byte[] toBytes(java.sql.Date d, java.util.Calendar c)
		{
			if (d == null)
			{
				return null;
			}
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.setTime(d);
			byte[] array = new byte[7];
			int num = c.get(1);
			if (c.get(0) == 0)
			{
				num = -(num - 1);
			}
			array[0] = (byte)(num / 100 + 100);
			array[1] = (byte)(num % 100 + 100);
			array[2] = (byte)(c.get(2) + 1);
			array[3] = (byte)c.get(5);
			array[4] = 1;
			array[5] = 1;
			array[6] = 1;
			return array;
		}

		/// <summary>
		/// Calendar form of toBytes(Time): the date bytes are the same fixed values, and only hour,
		/// minute and second are read through c.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			27,
			99,
			130,
			99,
			135,
			102,
			135,
			135,
			101,
			101,
			100,
			100,
			110,
			110,
			142
		})]
		public static byte[] toBytes(java.sql.Time t, java.util.Calendar c)
		{
			if (t == null)
			{
				return null;
			}
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.setTime(t);
			byte[] array = new byte[7];
			array[0] = 119;
			array[1] = 100;
			array[2] = 1;
			array[3] = 1;
			array[4] = (byte)(c.get(11) + 1);
			array[5] = (byte)(c.get(12) + 1);
			array[6] = (byte)(c.get(13) + 1);
			return array;
		}

		/// <summary>
		/// Calendar form of toBytes(Timestamp), with the same plain negation of era-0 years and the
		/// same clearing of c.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			59,
			99,
			130,
			99,
			135,
			102,
			167,
			167,
			232,
			69,
			105,
			131,
			107,
			116,
			109,
			107,
			110,
			110,
			142
		})]
		public static byte[] toBytes(java.sql.Timestamp t, java.util.Calendar c)
		{
			if (t == null)
			{
				return null;
			}
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.setTime(t);
			byte[] array = new byte[7];
			int num = c.get(1);
			if (c.get(0) == 0)
			{
				num = -num;
			}
			array[0] = (byte)(num / 100 + 100);
			array[1] = (byte)(num % 100 + 100);
			array[2] = (byte)(c.get(2) + 1);
			array[3] = (byte)c.get(5);
			array[4] = (byte)(c.get(11) + 1);
			array[5] = (byte)(c.get(12) + 1);
			array[6] = (byte)(c.get(13) + 1);
			return array;
		}

		/// <summary>
		/// Timestamp.valueOf accepts only the yyyy-mm-dd hh:mm:ss[.f...] form and throws
		/// IllegalArgumentException for anything else; the result is then encoded in the default
		/// zone.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(724)]
		public static byte[] toBytes(string str)
		{
			return DATE.toBytes(java.sql.Timestamp.valueOf(str));
		}

		/// <summary>
		/// valueOf parses the text in the default zone, and the fields are then read back through
		/// c. When c has another zone, the stored fields can differ from the written text.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(736)]
		public static byte[] toBytes(string str, java.util.Calendar c)
		{
			return DATE.toBytes(java.sql.Timestamp.valueOf(str), c);
		}

		/// <summary>
		/// Decodes year, month and day only and ignores the time bytes. Year handling matches
		/// toTimestamp(byte[]): year minus 1900 with a zero-based month, plus one for years of 0 or
		/// less.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			156,
			231,
			69,
			102,
			38,
			230,
			69,
			113,
			136,
			100,
			132
		})]
		public static java.sql.Date toDate(byte[] barr)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			int num = (array[0] - 100) * 100 + (array[1] - 100);
			int num2 = num - 1900;
			if (num <= 0)
			{
				num2++;
			}
			return new java.sql.Date(num2, array[2] - 1, array[3]);
		}

		/// <summary>
		/// Uses only bytes 4 to 6 minus one, so bytes 14, 46 and 31 give 13:45:30; the date part is
		/// whatever the hour, minute, second Time constructor gives.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			184,
			231,
			69,
			102,
			38,
			166
		})]
		public static java.sql.Time toTime(byte[] barr)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			return new java.sql.Time(array[4] - 1, array[5] - 1, array[6] - 1);
		}

		/// <summary>
		/// Builds the instant at midnight in c's time zone. The decoded year is set directly as
		/// YEAR with no ERA, so unlike toDate(byte[]) there is no shift for years of 0 or less.
		/// Clearing c first means fields left from an earlier use cannot leak into the result.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			237,
			231,
			69,
			102,
			38,
			198,
			145,
			99,
			135,
			134,
			104,
			108,
			106,
			105,
			105,
			105,
			137,
			150
		})]
		public static java.sql.Date toDate(byte[] barr, java.util.Calendar c)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			int num = (array[0] - 100) * 100 + (array[1] - 100);
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.set(1, num);
			c.set(2, array[2] - 1);
			c.set(5, array[3]);
			c.set(11, 0);
			c.set(12, 0);
			c.set(13, 0);
			c.set(14, 0);
			// The calendar's java.util.Date supplies the epoch milliseconds for the java.sql.Date.
			java.sql.Date result = new java.sql.Date(c.getTime().getTime());
			return result;
		}

		/// <summary>
		/// Pins the date to year 1970, month index 0, day 1 in c's zone and takes hour, minute and
		/// second from bytes 4 to 6 minus one, with milliseconds 0.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			22,
			231,
			69,
			102,
			38,
			166,
			145,
			99,
			135,
			134,
			108,
			104,
			104,
			109,
			109,
			109,
			137,
			150
		})]
		public static java.sql.Time toTime(byte[] barr, java.util.Calendar c)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.set(1, 1970);
			c.set(2, 0);
			c.set(5, 1);
			c.set(11, array[4] - 1);
			c.set(12, array[5] - 1);
			c.set(13, array[6] - 1);
			c.set(14, 0);
			java.sql.Time result = new java.sql.Time(c.getTime().getTime());
			return result;
		}

		/// <summary>
		/// Sets every field from the bytes in c's time zone, with the year set directly and
		/// milliseconds at 0, then converts through epoch milliseconds.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			61,
			231,
			69,
			102,
			38,
			198,
			145,
			99,
			135,
			134,
			104,
			108,
			106,
			109,
			109,
			109,
			137,
			182
		})]
		public static java.sql.Timestamp toTimestamp(byte[] barr, java.util.Calendar c)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				array[i] = barr[i];
			}
			int num = (array[0] - 100) * 100 + (array[1] - 100);
			if (c == null)
			{
				c = java.util.Calendar.getInstance();
			}
			c.clear();
			c.set(1, num);
			c.set(2, array[2] - 1);
			c.set(5, array[3]);
			c.set(11, array[4] - 1);
			c.set(12, array[5] - 1);
			c.set(13, array[6] - 1);
			c.set(14, 0);
			java.sql.Timestamp result = new java.sql.Timestamp(c.getTime().getTime());
			return result;
		}

		/// <summary>
		/// Formats as month/day/year hour:minute:second without zero padding; for example, hour
		/// byte 14 and minute byte 7 print as 13:6. The year is printed from the bytes with no era
		/// adjustment, so bytes 100 and 56 print -44.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			100,
			167,
			134,
			102,
			142,
			230,
			59,
			230,
			72,
			104,
			104,
			136,
			145
		})]
		public static string toString(byte[] barr)
		{
			int[] array = new int[7];
			for (int i = 0; i < 7; i++)
			{
				// Casting to sbyte turns values above 127 negative, and adding 256 brings them
				// back, so each entry ends in 0–255.
				if ((sbyte)barr[i] < 0)
				{
					array[i] = (int)(sbyte)barr[i] + 256;
				}
				else
				{
					array[i] = (int)(sbyte)barr[i];
				}
			}
			// The three time fields are stored plus one, so they are decremented before printing.
			array[4]--;
			array[5]--;
			array[6]--;
			int num = (array[0] - 100) * 100 + (array[1] - 100);
			return new java.lang.StringBuffer().append(array[2]).append("/").append(array[3]).append("/").append(num).append(" ").append(array[4]).append(":").append(array[5]).append(":").append(array[6]).toString();
		}

		/// <summary>
		/// Decodes without a calendar through toTimestamp(byte[]); toJdbc returns this value.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(772)]
		public override java.sql.Timestamp timestampValue()
		{
			return toTimestamp(getBytes());
		}

		/// <summary>
		/// Chooses LdxLibServer when the system property oracle.jserver.version is set and
		/// LdxLibThin otherwise. LdxLibThin is also used when reading the property throws
		/// SecurityException. After the first call, the cached object is returned.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165,
			4,
			231,
			69,
			140,
			204,
			245,
			70,
			226,
			61,
			129,
			202
		})]
		private static LdxLib _getLdxLib()
		{
			if (DATE._sldxlib == null)
			{
				try
				{
					if (java.lang.System.getProperty("oracle.jserver.version") != null)
					{
						DATE._sldxlib = new LdxLibServer();
					}
					else
					{
						DATE._sldxlib = new LdxLibThin();
					}
				}
				catch (java.lang.SecurityException)
				{
					DATE._sldxlib = new LdxLibThin();
				}
			}
			return DATE._sldxlib;
		}

		/// <summary>
		/// Starts from the bytes built by _initDate.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			9,
			107
		})]
		public DATE() : base(DATE._initDate())
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			44,
			108
		})]
		public DATE(java.sql.Time t) : base(toBytes(t))
		{
		}

		/// <summary>
		/// Parses with Timestamp.valueOf, then encodes the fields through c, as toBytes(string,
		/// Calendar) does.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			88,
			109
		})]
		public DATE(string str, java.util.Calendar c) : base(toBytes(str, c))
		{
		}

		/// <summary>
		/// Same type dispatch as DATE(object), but each encoder reads the fields through c. A null
		/// obj or any other type throws SQLException.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			125,
			104,
			104,
			116,
			104,
			116,
			104,
			116,
			104,
			148,
			112
		})]
		public DATE(object obj, java.util.Calendar c)
		{
			if (obj is java.sql.Date)
			{
				setShareBytes(DATE.toBytes((java.sql.Date)obj, c));
				return;
			}
			if (obj is java.sql.Time)
			{
				setShareBytes(DATE.toBytes((java.sql.Time)obj, c));
				return;
			}
			if (obj is java.sql.Timestamp)
			{
				setShareBytes(DATE.toBytes((java.sql.Timestamp)obj, c));
				return;
			}
			if (obj is string)
			{
				setShareBytes(DATE.toBytes((string)obj, c));
				return;
			}
			string text = "Initialization failed";
			throw new java.sql.SQLException(text);
		}

		/// <summary>
		/// Gives the encoded seven-byte form from getBytes.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(501)]
		public virtual byte[] toBytes()
		{
			return getBytes();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(752)]
		public override java.sql.Date dateValue()
		{
			return toDate(getBytes());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(762)]
		public override java.sql.Time timeValue()
		{
			return toTime(getBytes());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(816)]
		public override string stringValue()
		{
			return toString(getBytes());
		}

		/// <summary>
		/// The JDBC form is a Timestamp, so unlike dateValue the time bytes are kept.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(826)]
		public override object toJdbc()
		{
			return timestampValue();
		}

		/// <summary>
		/// Allocates i Timestamp slots, all null, matching the type that toJdbc returns; a negative
		/// i throws.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162,
			211,
			135
		})]
		public override object makeJdbcArray(int i)
		{
			java.sql.Timestamp[] array = new java.sql.Timestamp[i];
			return array;
		}

		/// <summary>
		/// Compares exact class names against the four names, so a subclass of one of those types
		/// is not matched; a null c throws when getName is called.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			225,
			223,
			41,
			130
		})]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			return java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Date") == 0 || java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Time") == 0 || java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Timestamp") == 0 || java.lang.String.instancehelper_compareTo(c.getName(), "java.lang.String") == 0;
		}

		/// <summary>
		/// Like the other LdxLib wrappers below, this passes the shared bytes to one LdxLib method
		/// and wraps the returned array in a new DATE.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(876)]
		public virtual DATE addJulianDays(int i1, int i2)
		{
			return new DATE(DATE._getLdxLib().ldxads(shareBytes(), i1, i2));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(892)]
		public virtual DATE addMonths(int i)
		{
			return new DATE(DATE._getLdxLib().ldxadm(shareBytes(), i));
		}

		/// <summary>
		/// Returns nothing itself. The caller's two arrays go to ldxsub together with both encoded
		/// dates, so any result can only come back through them. A null date throws.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			26,
			152
		})]
		public virtual void diffInJulianDays(DATE date, int[] iarr1, int[] iarr2)
		{
			DATE._getLdxLib().ldxsub(shareBytes(), date.shareBytes(), iarr1, iarr2);
		}

		/// <summary>
		/// NUMBER.dvd() is called before the LdxLib call, and the returned bytes are wrapped in a
		/// new NUMBER.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(922)]
		public virtual NUMBER diffInMonths(DATE date)
		{
			NUMBER.dvd();
			return new NUMBER(DATE._getLdxLib().ldxsbm(shareBytes(), date.shareBytes()));
		}

		/// <summary>
		/// Builds a DATE from the array ldxgdt returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(935)]
		public static DATE getCurrentDate()
		{
			return new DATE(DATE._getLdxLib().ldxgdt());
		}

		/// <summary>
		/// Returns the int from ldxchk for the given bytes as it is.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(969)]
		public static int checkValidity(byte[] barr)
		{
			return DATE._getLdxLib().ldxchk(barr);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(985)]
		public static DATE fromJulianDays(int i1, int i2)
		{
			return new DATE(DATE._getLdxLib().ldxdfd(i1, i2));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1069)]
		public static DATE fromText(string str1, string str2, string str3)
		{
			return new DATE(DATE._getLdxLib().ldxstd(str1, str2, str3));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1081)]
		public virtual DATE lastDayOfMonth()
		{
			return new DATE(DATE._getLdxLib().ldxldd(shareBytes()));
		}

		/// <summary>
		/// Passes the NUMBER's bytes and the caller's arrays to ldxftd, which gives no return value
		/// here.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			214,
			114
		})]
		public static void numberToJulianDays(NUMBER number, int[] iarr1, int[] iarr2)
		{
			DATE._getLdxLib().ldxftd(number.toBytes(), iarr1, iarr2);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1109)]
		public virtual DATE round(string str)
		{
			return new DATE(DATE._getLdxLib().ldxrnd(shareBytes(), str));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1123)]
		public virtual DATE setDayOfWeek(int i)
		{
			return new DATE(DATE._getLdxLib().ldxnxd(shareBytes(), i));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			164,
			0,
			114
		})]
		public virtual void toJulianDays(int[] iarr1, int[] iarr2)
		{
			// Hands both caller arrays to ldxdtd with this date's bytes; nothing is returned.
			DATE._getLdxLib().ldxdtd(shareBytes(), iarr1, iarr2);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1150)]
		public virtual NUMBER toNumber()
		{
			// As in diffInMonths, NUMBER.dvd() runs before the bytes from ldxdyf are wrapped in a
			// NUMBER.
			NUMBER.dvd();
			return new NUMBER(DATE._getLdxLib().ldxdyf(shareBytes()));
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1165)]
		public virtual string toText(string str1, string str2)
		{
			// The two strings are passed to ldxdts in the same order they are received.
			return DATE._getLdxLib().ldxdts(shareBytes(), str1, str2);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1180)]
		public virtual string toText(byte[] barr, string str)
		{
			// Calls the ldxdts overload that takes a byte array, such as one returned by
			// parseFormat, instead of a string.
			return DATE._getLdxLib().ldxdts(shareBytes(), barr, str);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1196)]
		public static byte[] parseFormat(string str1, string str2)
		{
			// The result is cast to byte[] through object, so a result of any other type would
			// throw InvalidCastException.
			return (byte[])(object)DATE._getLdxLib().ldxsto(str1, str2);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(1210)]
		public virtual DATE truncate(string str)
		{
			return new DATE(DATE._getLdxLib().ldxtrn(shareBytes(), str));
		}

		/// <summary>
		/// Delegates to Datum.compareBytes on both encoded arrays; a null date throws when
		/// shareBytes is called on it.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(1224)]
		public virtual int compareTo(DATE date)
		{
			return Datum.compareBytes(shareBytes(), date.shareBytes());
		}

		/// <summary>
		/// Writes the toString form of a to standard output.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			165,
			36,
			112
		})]
		private static void _printBytes(byte[] a)
		{
			java.io.PrintStream stream = java.lang.System.@out;
			string obj = DATE.toString(a);
			stream.println(obj);
		}

		/// <summary>
		/// Deserialization constructor; it passes the serialized data to the base class.
		/// </summary>
		[HideFromJava]
		protected DATE(SerializationInfo a, StreamingContext b) : base(a, b)
		{
		}
	}
}
