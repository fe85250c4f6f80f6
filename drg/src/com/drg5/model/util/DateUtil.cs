using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg5.model.util
{
	/// <summary>
	/// Date helpers that count whole days between two dates.
	/// </summary>
	public class DateUtil : object
	{
		
		/// <summary>
		/// A shared SimpleDateFormat is not thread-safe. Concurrent callers need their own copy or
		/// a lock.
		/// </summary>
		protected static internal java.text.SimpleDateFormat dateformat;


		protected static internal java.text.SimpleDateFormat tsformat;
		[LineNumberTable(new byte[] { 159, 161, 121, 249, 61 })]
		static DateUtil()
		{
			DateUtil.dateformat = new java.text.SimpleDateFormat("dd/MM/yyyy", java.util.Locale.US);
			DateUtil.tsformat = new java.text.SimpleDateFormat("dd/MM/yyyy HH:mm:ss", java.util.Locale.US);
		}

		[LineNumberTable(new byte[] { 80, 98, 117, 103, 117, 135, 130, 100, 232, 61, 233, 69, 122, 97 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int diffDate2(java.util.Date firstDate, java.util.Date secondDate)
		{
			try
			{
				int days = 0;
				// Under the th_TH locale Java may pick a Buddhist calendar. Day steps are the same
				// length, so the count does not change.
				java.util.Calendar instance = java.util.Calendar.getInstance(new java.util.Locale("th", "TH"));
				instance.setTime(firstDate);
				java.util.Calendar instance2 = java.util.Calendar.getInstance(new java.util.Locale("th", "TH"));
				instance2.setTime(secondDate);
				while (instance.before(instance2))
				{
					days++;
					// Field 5 is DAY_OF_MONTH, so this adds one day.
					instance.add(5, 1);
				}
				return days;
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
			// Reached only when a Java exception was caught, and the caller sees -1.
			return -1;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 58, 98, 130, 138, 104, 238, 59, 240, 72, 130, 138, 104, 238, 59, 240, 71, 114 })]
		public static int setDifTest(java.util.Calendar calendar1, java.util.Calendar calendar2)
		{
			int days = 0;
			// Field 1 is YEAR. This walks calendar1 back a month at a time, adding each month's
			// day count, until the years match.
			while (calendar1.get(1) > calendar2.get(1))
			{
				days += calendar1.get(5);
				calendar1.add(2, -1);
				// Snaps to the last day of the previous month, so its full length is counted on
				// the next pass.
				calendar1.set(5, calendar1.getActualMaximum(5));
			}
			// Field 2 is MONTH. For example, 5 Mar to 20 Feb in a non-leap year: adding 5 moves
			// calendar1 to 28 Feb, then 28 - 20 = 8, for a total of 13.
			while (calendar1.get(2) > calendar2.get(2))
			{
				days += calendar1.get(5);
				calendar1.add(2, -1);
				calendar1.set(5, calendar1.getActualMaximum(5));
			}
			return days + (calendar1.get(5) - calendar2.get(5));
		}

		[LineNumberTable(new byte[] { 159, 166, 117, 103, 117, 103, 130, 104, 98, 147, 144, 112, 147, 144, 98, 106, 104, 238, 61, 240, 69, 151, 147, 98, 106, 104, 238, 61, 240, 69, 212, 112, 234, 84, 112, 232, 86 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static int diffDate(java.util.Date firstDate, java.util.Date secondDate)
		{
			if (firstDate == null || secondDate == null)
			{
				return -1;
			}
			java.util.Calendar instance = java.util.Calendar.getInstance(new java.util.Locale("en", "EN"));
			instance.setTime(firstDate);
			java.util.Calendar instance2 = java.util.Calendar.getInstance(new java.util.Locale("en", "EN"));
			instance2.setTime(secondDate);
			int result = 0;
			// In the same month the plain day difference is used, made positive so the order does
			// not matter.
			if (instance.get(1) == instance2.get(1))
			{
				if (instance.get(2) == instance2.get(2))
				{
					result = instance.get(5) - instance2.get(5);
					if (result < 0)
					{
						result = java.lang.Math.abs(result);
					}
				}
				else if (instance.get(2) > instance2.get(2))
				{
					while (instance.get(2) > instance2.get(2))
					{
						result += instance.get(5);
						instance.add(2, -1);
						instance.set(5, instance.getActualMaximum(5));
					}
					result += instance.get(5) - instance2.get(5);
				}
				else if (instance.get(2) < instance2.get(2))
				{
					while (instance2.get(2) > instance.get(2))
					{
						result += instance2.get(5);
						instance2.add(2, -1);
						instance2.set(5, instance2.getActualMaximum(5));
					}
					result += instance2.get(5) - instance.get(5);
				}
			}
			else if (instance.get(1) > instance2.get(1))
			{
				// Across years, the later calendar is always passed first, as setDifTest requires.
				result = DateUtil.setDifTest(instance, instance2);
			}
			else if (instance.get(1) < instance2.get(1))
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
