/*
 * Converts epoch milliseconds into the byte fields of an Oracle date, using the statement's
 * default time zone. setOracleCYMD applies the raw zone offset and splits the day count into year,
 * month and day. It uses the Gregorian cycle arithmetic from the Gregorian cutover onward and the
 * Julian rule before it, then applies daylight saving through zoneOffset. setOracleHMS and
 * setOracleNanos fill the time and fraction bytes. The floorDivide overloads give floor rather
 * than truncating division, so negative inputs still land on the correct day.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.util;

namespace oracle.jdbc.driver
{
	[SourceFile("OraclePreparedStatement.java")]
	internal abstract class DateCommonBinder : oracle.jdbc.driver.Binder
	{
		[LineNumberTable(15513)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal DateCommonBinder()
		{
		}

		/// <summary>
		/// For negative a, (a+1)/b - 1 rounds toward minus infinity when b is positive: a=-1, b=4
		/// gives 0-1 = -1, and a=-4 gives 0-1 = -1.
		/// </summary>
		[LineNumberTable(15559)]
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static long floorDivide(long a, long b)
		{
			long result;
			if (a >= 0)
				result = a / b;
			else
			{
				long a2 = a + 1;
				long num = b;
				result = a2 / num - 1;
			}
			return result;
		}

		[LineNumberTable(15565)]
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int floorDivide(int a, int b)
		{
			int result;
			if (a >= 0)
				result = a / b;
			else
			{
				int a2 = a + 1;
				int num = b;
				result = a2 / num - 1;
			}
			return result;
		}

		/// <summary>
		/// The remainder is written to remainder[0] and stays in 0..b-1 for positive b: a=-5, b=4
		/// gives quotient -2 and remainder -5+8 = 3.
		/// </summary>
		[LineNumberTable(new byte[] { 208, 60, 97, 132, 143, 172, 144, 136 })]
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int floorDivide(int a, int b, int[] remainder)
		{
			if (a >= 0)
			{
				remainder[0] = a % b;
				return a / b;
			}
			int num = (a + 1) / b - 1;
			remainder[0] = a - num * b;
			return num;
		}

		[LineNumberTable(new byte[] { 208, 60, 115, 133, 147, 175, 149, 138 })]
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int floorDivide(long a, int b, int[] remainder)
		{
			if (a >= 0)
			{
				remainder[0] = (int)(a % b);
				return (int)(a / b);
			}
			int num = (int)((a + 1) / b - 1);
			remainder[0] = (int)(a - num * b);
			return num;
		}

		/// <summary>
		/// Stores the nanosecond count big-endian in bytes 7 to 10 after off, with the low byte
		/// last.
		/// </summary>
		[LineNumberTable(new byte[] { 208, 60, 142, 112, 114, 114, 114 })]
		internal static void setOracleNanos(long nanoSeconds, byte[] bytes, int off)
		{
			bytes[ORACLE_DATE_NANO4 + off] = (byte)(nanoSeconds & 0xFF);
			checked
			{
				bytes[9 + off] = (byte)(nanoSeconds >> 8 & 0xFF);
				bytes[8 + off] = (byte)(nanoSeconds >> 16 & 0xFF);
				bytes[7 + off] = (byte)(nanoSeconds >> 24 & 0xFF);
			}
		}

		/// <summary>
		/// The input is milliseconds within a day, and each field is stored plus one: 3,661,000 ms
		/// is 3661 s, which gives second byte 2, minute byte 2 and hour byte 2.
		/// </summary>
		[LineNumberTable(new byte[] { 208, 60, 154, 105, 117, 102, 117, 102, 105 })]
		internal static void setOracleHMS(int milliseconds, byte[] bytes, int off)
		{
			milliseconds /= ONE_SECOND;
			bytes[6 + off] = (byte)(milliseconds % 60 + 1);
			milliseconds /= 60;
			bytes[5 + off] = (byte)(milliseconds % 60 + 1);
			milliseconds /= 60;
			bytes[4 + off] = (byte)(milliseconds + 1);
		}

		/// <summary>
		/// Writes the century, year, month and day bytes at off and returns the local time of day
		/// in milliseconds after the daylight-saving shift. It can move the date forward a day when
		/// that shift crosses midnight.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			208, 60, 167, 135, 103, 165, 207, 251, 74, 136,
			107, 118, 106, 115, 106, 115, 106, 213, 168, 111,
			114, 114, 114, 166, 152, 138, 201, 166, 191, 16,
			250, 71, 219, 185, 152, 103, 172, 213, 99, 140,
			134, 170, 114, 221, 142, 106, 142, 101, 237, 69,
			245, 69, 201, 139, 141, 159, 1, 131, 140, 99,
			230, 70, 101, 134, 110, 119, 106, 136
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal static int setOracleCYMD(long milliseconds, byte[] bytes, int off, OraclePreparedStatement ps)
		{
			TimeZone defaultTimeZone = ps.getDefaultTimeZone();
			int rawOffset = defaultTimeZone.getRawOffset();
			// Only the raw offset is used to pick the calendar day; daylight saving is added
			// later, once the date fields are known.
			long localMillis = milliseconds + rawOffset;
			long julianDay;
			int year;
			int dayOfYear;
			int leapYear;
			int dayOfWeek;
			if (localMillis >= GREGORIAN_CUTOVER)
			{
				// julianDay is the zero-based day count from 1 January of year 1. It is split into
				// 400-year (146097-day), 100-year, 4-year and 1-year blocks.
				julianDay = EPOCH_JULIAN_DAY + floorDivide(localMillis, ONE_DAY) - JAN_1_1_JULIAN_DAY;
				int n400;
				int n100;
				int n4;
				int n1;
				if (julianDay > 0)
				{
					n400 = (int)(julianDay / 146097);
					dayOfYear = (int)(julianDay % 146097);
					n100 = dayOfYear / 36524;
					dayOfYear %= 36524;
					n4 = dayOfYear / 1461;
					dayOfYear %= 1461;
					n1 = dayOfYear / 365;
					dayOfYear %= 365;
				}
				else
				{
					int[] remainder = new int[1];
					n400 = floorDivide(julianDay, 146097, remainder);
					n100 = floorDivide(remainder[0], 36524, remainder);
					n4 = floorDivide(remainder[0], 1461, remainder);
					n1 = floorDivide(remainder[0], 365, remainder);
					dayOfYear = remainder[0];
				}
				year = 400 * n400 + 100 * n100 + 4 * n4 + n1;
				// A count of 4 means the last day of a leap cycle: the day is day 366 (index 365)
				// of the year just counted, so the year is not advanced.
				if (n100 == 4 || n1 == 4)
				{
					dayOfYear = 365;
				}
				else
				{
					year++;
				}
				leapYear = ((year & 3) == 0 && (year % 100 != 0 || year % 400 == 0)) ? 1 : 0;
				dayOfWeek = (int)((julianDay + 1) % 7);
			}
			else
			{
				// Julian calendar path: every fourth year is a leap year, and the year is found
				// directly from the day count.
				julianDay = EPOCH_JULIAN_DAY + floorDivide(localMillis, ONE_DAY) - 1721424L;
				year = (int)floorDivide(4 * julianDay + 1464, 1461L);
				long daysBeforeYear = 365 * (year - 1) + floorDivide(year - 1, 4);
				dayOfYear = (int)(julianDay - daysBeforeYear);
				leapYear = ((year & 3) == 0) ? 1 : 0;
				dayOfWeek = (int)((julianDay - 1) % 7);
			}
			int correction = 0;
			int marchStart = (leapYear == 0) ? 59 : 60;
			if (dayOfYear >= marchStart)
			{
				correction = (leapYear == 0) ? 2 : 1;
			}
			// dayOfYear is zero-based. After the correction, this gives a zero-based month; for
			// example, non-leap day 59 gives (12*61+6)/367 = 2, which is March, and dayOfMonth is
			// 59-59+1 = 1.
			int month = (12 * (dayOfYear + correction) + 6) / 367;
			int dayOfMonth = dayOfYear - ((leapYear == 0) ? NUM_DAYS[month] : LEAP_NUM_DAYS[month]) + 1;
			// Shifts the weekday into the range 1..7 even when the modulo is negative.
			dayOfWeek += ((dayOfWeek >= 0) ? 1 : 8);
			long days = localMillis / ONE_DAY;
			// Normalises the remainder so that times before the epoch still fall in 0..ONE_DAY-1.
			int millisInDay = (int)(localMillis - days * ONE_DAY);
			if (millisInDay < 0)
			{
				millisInDay = (int)(millisInDay + ONE_DAY);
			}
			// getOffset returns the total offset, so subtracting rawOffset leaves only the
			// daylight-saving part still to be applied.
			long dstOffset = zoneOffset(defaultTimeZone, year, month, dayOfMonth, dayOfWeek, millisInDay) - rawOffset;
			millisInDay = (int)(millisInDay + dstOffset);
			if (millisInDay >= ONE_DAY)
			{
				millisInDay = (int)(millisInDay - ONE_DAY);
				dayOfMonth++;
				if (dayOfMonth > ((leapYear == 0) ? MONTH_LENGTH[month] : LEAP_MONTH_LENGTH[month]))
				{
					dayOfMonth = 1;
					month++;
					if (month == 12)
					{
						month = 0;
						year++;
					}
				}
			}
			if (year <= 0)
			{
				// There is no year zero, so years from 0 down are shifted by one.
				year += -1;
			}
			// Each byte is stored plus 100: 2024 becomes century byte 120 and year byte 124.
			bytes[0 + off] = (byte)(year / 100 + 100);
			bytes[1 + off] = (byte)(year % 100 + 100);
			bytes[2 + off] = (byte)(month + 1);
			bytes[3 + off] = (byte)dayOfMonth;
			return millisInDay;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		protected internal static void dxb()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		[LineNumberTable(15608)]
		internal static long zoneOffset(TimeZone timeZone, int year, int month, int day, int dayOfWeek, int timeOfDay)
		{
			TimeZone timeZone2 = timeZone;
			// Era 1 is passed for non-negative years and era 0 otherwise, as TimeZone.getOffset
			// expects.
			int num = (year >= 0) ? 1 : 0;
			return timeZone2.getOffset(num, year, month, day, dayOfWeek, timeOfDay);
		}

		[LineNumberTable(new byte[] { 208, 60, 54, 223, 64, 223, 64, 223, 44 })]
		static DateCommonBinder()
		{
		}

		internal const int GREGORIAN_CUTOVER_YEAR = 1582;

		/// <summary>
		/// Milliseconds since the epoch at the start of the Gregorian calendar; earlier instants
		/// take the Julian path.
		/// </summary>
		internal const long GREGORIAN_CUTOVER = -12219292800000L;

		internal const int JAN_1_1_JULIAN_DAY = 1721426;

		internal const int EPOCH_JULIAN_DAY = 2440588;

		internal const int ONE_SECOND = 1000;

		internal const int ONE_MINUTE = 60000;

		internal const int ONE_HOUR = 3600000;

		internal const long ONE_DAY = 86400000L;

		/// <summary>
		/// Days before each zero-based month in a common year; LEAP_NUM_DAYS adds one from March
		/// on.
		/// </summary>
		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int[] NUM_DAYS = new int[]
		{
			0, 31, 59, 90, 120, 151, 181, 212, 243, 273,
			304, 334
		};

		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int[] LEAP_NUM_DAYS = new int[]
		{
			0, 31, 60, 91, 121, 152, 182, 213, 244, 274,
			305, 335
		};

		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int[] MONTH_LENGTH = new int[]
		{
			31, 28, 31, 30, 31, 30, 31, 31, 30, 31,
			30, 31
		};

		[Modifiers(Modifiers.Final | Modifiers.Static)]
		internal static int[] LEAP_MONTH_LENGTH = new int[]
		{
			31, 29, 31, 30, 31, 30, 31, 31, 30, 31,
			30, 31
		};

		/// <summary>
		/// Byte indexes of the encoded date: fields 0 to 6 hold century through second, and 7 to 10
		/// hold the nanoseconds.
		/// </summary>
		internal const int ORACLE_DATE_CENTURY = 0;

		internal const int ORACLE_DATE_YEAR = 1;

		internal const int ORACLE_DATE_MONTH = 2;

		internal const int ORACLE_DATE_DAY = 3;

		internal const int ORACLE_DATE_HOUR = 4;

		internal const int ORACLE_DATE_MIN = 5;

		internal const int ORACLE_DATE_SEC = 6;

		internal const int ORACLE_DATE_NANO1 = 7;

		internal const int ORACLE_DATE_NANO2 = 8;

		internal const int ORACLE_DATE_NANO3 = 9;

		internal const int ORACLE_DATE_NANO4 = 10;
	}
}
