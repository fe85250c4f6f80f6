/*
 * Counts the day gap between two dates in two ways. diffDate2 steps the first date forward one day
 * at a time. diffDate compares only the year, month and day-of-month fields and gives the same
 * answer whichever date comes first. When the years differ it hands off to setDifTest, which needs
 * the later-year calendar first and rewinds that calendar as it counts.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model.util
{
	public class DateUtil : object
	{
		
		/// <summary>
		/// Shared day-first pattern with a four-digit year in the US locale, so 05/03/2021 reads as
		/// 5 March; built once in the static constructor.
		/// </summary>
		protected static internal java.text.SimpleDateFormat dateformat;


		protected static internal java.text.SimpleDateFormat tsformat;
		[LineNumberTable(new byte[] { 159, 161, 121, 249, 61 })]
		static DateUtil()
		{
			DateUtil.dateformat = new java.text.SimpleDateFormat("dd/MM/yyyy", java.util.Locale.US);
			DateUtil.tsformat = new java.text.SimpleDateFormat("dd/MM/yyyy HH:mm:ss", java.util.Locale.US);
		}

		/// <summary>
		/// Because the first date moves forward a day at a time, the cost grows with the gap, and a
		/// leftover part of a day counts as a whole one: 1 Jan 09:00 to 2 Jan 10:00 gives 2. The
		/// result is 0 when the first date is not earlier.
		/// </summary>
		[LineNumberTable(new byte[] { 80, 98, 117, 103, 117, 135, 130, 100, 232, 61, 233, 69, 122, 97 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int diffDate2(java.util.Date firstDate, java.util.Date secondDate)
		{
			try
			{
				int days = 0;
				java.util.Calendar instance = java.util.Calendar.getInstance(new java.util.Locale("th", "TH"));
				instance.setTime(firstDate);
				java.util.Calendar instance2 = java.util.Calendar.getInstance(new java.util.Locale("th", "TH"));
				instance2.setTime(secondDate);
				while (instance.before(instance2))
				{
					days++;
					instance.add(java.util.Calendar.DAY_OF_MONTH, 1);
				}
				return days;
			}
			catch (global::System.Exception ex)
			{
				// Only exceptions that map to java.lang.Exception are swallowed and become the -1
				// below; anything else is rethrown.
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
			return -1;
		}

		/// <summary>
		/// Expects calendar1 to fall in a later year than calendar2, or in the same year with a
		/// month no earlier. It rewinds calendar1 in place, so the caller's calendar ends on
		/// calendar2's month.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 58, 98, 130, 138, 104, 238, 59, 240, 72, 130, 138, 104, 238, 59, 240, 71, 114 })]
		public static int setDifTest(java.util.Calendar calendar1, java.util.Calendar calendar2)
		{
			// For 10 Jan 2021 against 20 Dec 2020, the year loop adds 10 and moves to 31 Dec 2020,
			// the month loop does nothing, and 31 - 20 brings the total to 21.
			int days = 0;
			// This walks calendar1 back a month at a time, adding each month's day count, until
			// the years match.
			while (calendar1.get(java.util.Calendar.YEAR) > calendar2.get(java.util.Calendar.YEAR))
			{
				days += calendar1.get(java.util.Calendar.DAY_OF_MONTH);
				calendar1.add(java.util.Calendar.MONTH, -1);
				calendar1.set(java.util.Calendar.DAY_OF_MONTH, calendar1.getActualMaximum(java.util.Calendar.DAY_OF_MONTH));
			}
			// For example, 5 Mar to 20 Feb in a non-leap year: adding 5 moves calendar1 to 28 Feb,
			// then 28 - 20 = 8, for a total of 13.
			while (calendar1.get(java.util.Calendar.MONTH) > calendar2.get(java.util.Calendar.MONTH))
			{
				days += calendar1.get(java.util.Calendar.DAY_OF_MONTH);
				calendar1.add(java.util.Calendar.MONTH, -1);
				calendar1.set(java.util.Calendar.DAY_OF_MONTH, calendar1.getActualMaximum(java.util.Calendar.DAY_OF_MONTH));
			}
			return days + (calendar1.get(java.util.Calendar.DAY_OF_MONTH) - calendar2.get(java.util.Calendar.DAY_OF_MONTH));
		}

		[LineNumberTable(new byte[] { 159, 166, 117, 103, 117, 103, 130, 104, 98, 147, 144, 112, 147, 144, 98, 106, 104, 238, 61, 240, 69, 151, 147, 98, 106, 104, 238, 61, 240, 69, 212, 112, 234, 84, 112, 232, 86 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int diffDate(java.util.Date firstDate, java.util.Date secondDate)
		{
			if (firstDate == null || secondDate == null)
			{
				return -1;
			}
			// Fresh calendars are built here, so the loops below and setDifTest move these copies
			// rather than the caller's Date objects.
			java.util.Calendar instance = java.util.Calendar.getInstance(new java.util.Locale("en", "EN"));
			instance.setTime(firstDate);
			java.util.Calendar instance2 = java.util.Calendar.getInstance(new java.util.Locale("en", "EN"));
			instance2.setTime(secondDate);
			int result = 0;
			if (instance.get(java.util.Calendar.YEAR) == instance2.get(java.util.Calendar.YEAR))
			{
				if (instance.get(java.util.Calendar.MONTH) == instance2.get(java.util.Calendar.MONTH))
				{
					result = instance.get(java.util.Calendar.DAY_OF_MONTH) - instance2.get(java.util.Calendar.DAY_OF_MONTH);
					// Same month gives a plain day difference made positive, so days 3 and 17 give
					// 14 in either order.
					if (result < 0)
					{
						result = java.lang.Math.abs(result);
					}
				}
				else if (instance.get(java.util.Calendar.MONTH) > instance2.get(java.util.Calendar.MONTH))
				{
					// For 3 Apr against 28 Mar, adding 3 moves to 31 Mar, then 31 - 28 adds 3
					// more, giving 6.
					while (instance.get(java.util.Calendar.MONTH) > instance2.get(java.util.Calendar.MONTH))
					{
						result += instance.get(java.util.Calendar.DAY_OF_MONTH);
						instance.add(java.util.Calendar.MONTH, -1);
						instance.set(java.util.Calendar.DAY_OF_MONTH, instance.getActualMaximum(java.util.Calendar.DAY_OF_MONTH));
					}
					result += instance.get(java.util.Calendar.DAY_OF_MONTH) - instance2.get(java.util.Calendar.DAY_OF_MONTH);
				}
				else if (instance.get(java.util.Calendar.MONTH) < instance2.get(java.util.Calendar.MONTH))
				{
					// Mirror of the branch above, rewinding the second date because its month is
					// the later one.
					while (instance2.get(java.util.Calendar.MONTH) > instance.get(java.util.Calendar.MONTH))
					{
						result += instance2.get(java.util.Calendar.DAY_OF_MONTH);
						instance2.add(java.util.Calendar.MONTH, -1);
						instance2.set(java.util.Calendar.DAY_OF_MONTH, instance2.getActualMaximum(java.util.Calendar.DAY_OF_MONTH));
					}
					result += instance2.get(java.util.Calendar.DAY_OF_MONTH) - instance.get(java.util.Calendar.DAY_OF_MONTH);
				}
			}
			else if (instance.get(java.util.Calendar.YEAR) > instance2.get(java.util.Calendar.YEAR))
			{
				result = DateUtil.setDifTest(instance, instance2);
			}
			else if (instance.get(java.util.Calendar.YEAR) < instance2.get(java.util.Calendar.YEAR))
			{
				result = DateUtil.setDifTest(instance2, instance);
			}
			return result;
		}

		[LineNumberTable((ushort)17)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public DateUtil()
		{
		}
	}
}
