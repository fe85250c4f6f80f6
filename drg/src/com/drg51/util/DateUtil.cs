/*
 * Computes the number of days between two java.util.Date values. diffDate compares year, month and
 * day-of-month fields. When the dates are in different months or years, it walks the later
 * calendar backwards one month at a time and sums day counts; setDifTest does that walk for dates
 * in different years. diffDate2 instead steps the first date forward a day at a time until it is
 * no longer before the second. The class also holds two shared formatters for day-first date and
 * timestamp strings.
 */
using System;

using System.Runtime.CompilerServices;

using IKVM.Attributes;

using IKVM.Runtime;

namespace com.drg51.util
{
	public class DateUtil : global::java.lang.Object
	{
		/// <summary>
		/// Pattern is day, month and four-digit year separated by slashes, with US locale symbols;
		/// SimpleDateFormat is not synchronized, so concurrent use of this shared instance needs
		/// outside locking.
		/// </summary>
		protected internal static global::java.text.SimpleDateFormat dateformat;

		/// <summary>
		/// Same day-first layout followed by 24-hour hours, minutes and seconds; the same sharing
		/// rule applies.
		/// </summary>
		protected internal static global::java.text.SimpleDateFormat tsformat;

		[LineNumberTable(new byte[] {
			159, 161, 121, 249, 61})]
		static DateUtil()
		{
			global::com.drg51.util.DateUtil.dateformat = new global::java.text.SimpleDateFormat("dd/MM/yyyy", global::java.util.Locale.US);
			global::com.drg51.util.DateUtil.tsformat = new global::java.text.SimpleDateFormat("dd/MM/yyyy HH:mm:ss", global::java.util.Locale.US);
		}

		/// <summary>
		/// Precondition: calendar1 is in a later year than calendar2. calendar1 is modified in
		/// place. Each step adds calendar1's day-of-month, which is the number of days since the
		/// end of the previous month, then moves calendar1 to the last day of that previous month.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int setDifTest(global::java.util.Calendar calendar1, global::java.util.Calendar calendar2)
		{
			int days = 0;
			while (calendar1.get(global::java.util.Calendar.YEAR) > calendar2.get(global::java.util.Calendar.YEAR))
			{
				days += calendar1.get(global::java.util.Calendar.DAY_OF_MONTH);
				calendar1.add(global::java.util.Calendar.MONTH, -1);
				// The add can clamp the day, so the day is set to the month's actual length; the
				// next iteration then counts that whole month.
				calendar1.set(global::java.util.Calendar.DAY_OF_MONTH, calendar1.getActualMaximum(global::java.util.Calendar.DAY_OF_MONTH));
			}
			// After the year loop, calendar1 is on the last day of December of calendar2's year,
			// so its month is never earlier than calendar2's here.
			while (calendar1.get(global::java.util.Calendar.MONTH) > calendar2.get(global::java.util.Calendar.MONTH))
			{
				days += calendar1.get(global::java.util.Calendar.DAY_OF_MONTH);
				calendar1.add(global::java.util.Calendar.MONTH, -1);
				calendar1.set(global::java.util.Calendar.DAY_OF_MONTH, calendar1.getActualMaximum(global::java.util.Calendar.DAY_OF_MONTH));
			}
			// Example: calendar1 on day 3 and calendar2 on day 25 of the previous month, which has
			// 28 days. The month loop adds 3 and moves to day 28, then this line adds 28 - 25 = 3,
			// giving 6.
			days += calendar1.get(global::java.util.Calendar.DAY_OF_MONTH) - calendar2.get(global::java.util.Calendar.DAY_OF_MONTH);
			return days;
		}

		[LineNumberTable(17)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public DateUtil()
		{
		}

		/// <summary>
		/// Returns -1 when either date is null, otherwise the non-negative day distance between the
		/// dates' year, month and day fields; time of day is ignored. Each date gets its own
		/// Calendar, so the backward walks never change the caller's Date objects.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			159, 166, 117, 103, 117, 103, 130, 104, 98, 147, 
			144, 112, 147, 144, 98, 106, 104, 238, 61, 240, 
			69, 151, 147, 98, 106, 104, 238, 61, 240, 69, 
			212, 112, 234, 84, 112, 232, 86})]
		public static int diffDate(global::java.util.Date firstDate, global::java.util.Date secondDate)
		{
			if (firstDate == null || secondDate == null)
			{
				return -1;
			}
			global::java.util.Calendar calendar = global::java.util.Calendar.getInstance(new global::java.util.Locale("en", "EN"));
			calendar.setTime(firstDate);
			global::java.util.Calendar calendar2 = global::java.util.Calendar.getInstance(new global::java.util.Locale("en", "EN"));
			calendar2.setTime(secondDate);
			int result = 0;
			if (calendar.get(global::java.util.Calendar.YEAR) == calendar2.get(global::java.util.Calendar.YEAR))
			{
				// Same year and month: the plain difference of day numbers, made non-negative.
				if (calendar.get(global::java.util.Calendar.MONTH) == calendar2.get(global::java.util.Calendar.MONTH))
				{
					result = calendar.get(global::java.util.Calendar.DAY_OF_MONTH) - calendar2.get(global::java.util.Calendar.DAY_OF_MONTH);
					if (result < 0)
					{
						result = global::java.lang.Math.abs(result);
					}
				}
				else if (calendar.get(global::java.util.Calendar.MONTH) > calendar2.get(global::java.util.Calendar.MONTH))
				{
					// The first date is in a later month, so it is walked back month by month as
					// in setDifTest, which keeps the sum positive.
					while (calendar.get(global::java.util.Calendar.MONTH) > calendar2.get(global::java.util.Calendar.MONTH))
					{
						result += calendar.get(global::java.util.Calendar.DAY_OF_MONTH);
						calendar.add(global::java.util.Calendar.MONTH, -1);
						calendar.set(global::java.util.Calendar.DAY_OF_MONTH, calendar.getActualMaximum(global::java.util.Calendar.DAY_OF_MONTH));
					}
					result += calendar.get(global::java.util.Calendar.DAY_OF_MONTH) - calendar2.get(global::java.util.Calendar.DAY_OF_MONTH);
				}
				else if (calendar.get(global::java.util.Calendar.MONTH) < calendar2.get(global::java.util.Calendar.MONTH))
				{
					// Mirror case with the second date later; the roles swap so the later calendar
					// is always the one walked back.
					while (calendar2.get(global::java.util.Calendar.MONTH) > calendar.get(global::java.util.Calendar.MONTH))
					{
						result += calendar2.get(global::java.util.Calendar.DAY_OF_MONTH);
						calendar2.add(global::java.util.Calendar.MONTH, -1);
						calendar2.set(global::java.util.Calendar.DAY_OF_MONTH, calendar2.getActualMaximum(global::java.util.Calendar.DAY_OF_MONTH));
					}
					result += calendar2.get(global::java.util.Calendar.DAY_OF_MONTH) - calendar.get(global::java.util.Calendar.DAY_OF_MONTH);
				}
			}
			else if (calendar.get(global::java.util.Calendar.YEAR) > calendar2.get(global::java.util.Calendar.YEAR))
			{
				result = setDifTest(calendar, calendar2);
			}
			else if (calendar.get(global::java.util.Calendar.YEAR) < calendar2.get(global::java.util.Calendar.YEAR))
			{
				// setDifTest needs the later-year calendar first, so the arguments are swapped
				// when the second date is in a later year.
				result = setDifTest(calendar2, calendar);
			}
			return result;
		}

		/// <summary>
		/// Counts one for each day added to the first date until it is no longer before the second.
		/// A gap of part of a day counts as 1, and a first date on or after the second gives 0.
		/// Unlike diffDate, time of day matters here, and the loop runs once per day of distance.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			80, 98, 117, 103, 117, 135, 130, 100, 232, 61, 
			233, 69, 122, 97})]
		public static int diffDate2(global::java.util.Date firstDate, global::java.util.Date secondDate)
		{
			try
			{
				int days = 0;
				// The Thai locale can select a non-Gregorian calendar, but adding days and
				// comparing instants give the same count in any calendar system.
				global::java.util.Calendar calendar = global::java.util.Calendar.getInstance(new global::java.util.Locale("th", "TH"));
				calendar.setTime(firstDate);
				global::java.util.Calendar calendar2 = global::java.util.Calendar.getInstance(new global::java.util.Locale("th", "TH"));
				calendar2.setTime(secondDate);
				while (calendar.before(calendar2))
				{
					days++;
					calendar.add(global::java.util.Calendar.DAY_OF_MONTH, 1);
				}
				return days;
			}
			catch (global::System.Exception ex)
			{
				// A null Date makes setTime throw, which lands here. Exceptions that map to
				// java.lang.Exception return -1, and anything else is rethrown.
				if (global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				return -1;
			}
		}
	}
}
