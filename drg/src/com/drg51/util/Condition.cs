/*
 * Holds stateless checks and calculations that work only on their arguments. It validates sex
 * codes, discharge types and admission weights, tests strings while tolerating null, and computes
 * age from admission and birth dates. It also builds numeric keys from short codes, builds flag
 * arrays over code lists, and chooses a hierarchy level and code from procedure groups.
 * calProc26Arr folds calProc26 over a procedure array, feeding each result's level and code into
 * the next call, and the array form of IsORProc applies the single-procedure test to each element.
 * calAge, calAgeO, calAgeM and printDiff share one whole-year rule; printDiff and main only print
 * to standard output.
 */
using System.Runtime.CompilerServices;

using com.drg5.model;
using com.drg5.model.util;
using com.drg51.constant;

using ikvm.@internal;
using java.io;
using java.lang;
using java.text;
using java.util;
using java.util.logging;
using IKVM.Attributes;
using IKVM.Runtime;

namespace com.drg51.util
{
	public class Condition : Object
	{
		/// <summary>
		/// Matches a sex letter against a numeric sex: 'B' accepts any number, 'M' only 1, 'F' only
		/// 2, and any other letter fails, so ('B', 0) is true here.
		/// </summary>
		public static bool isValidSex2(char sex, int iSex)
		{
			switch (sex)
			{
				case 'B':
				{
					return true;
				}
				case 'M':
				{
					if (iSex != 1)
					{
						return false;
					}
					else
					{
						return true;
					}
				}
				case 'F':
				{
					if (iSex != 2)
					{
						return false;
					}
					else
					{
						return true;
					}
				}
				default:
				{
					return false;
				}
			}
		}

		/// <summary>
		/// Compares two strings ignoring case and treats null as the empty string, so two nulls, or
		/// null and "", are equal.
		/// </summary>
		[LineNumberTable(new byte[] { 159, 175, 99,
			103, 99, 135 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool isEquals(string x, string y)
		{
			if (x == null)
			{
				x = "";
			}
			if (y == null)
			{
				y = "";
			}
			return String.instancehelper_equalsIgnoreCase(x, y);
		}

		/// <summary>
		/// True for null or for a string that is empty after trim, which drops leading and trailing
		/// spaces and control characters, so "  " counts as empty.
		/// </summary>
		[LineNumberTable(21), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool isEmpty(string x)
		{
			return (x == null || String.instancehelper_equalsIgnoreCase("",
				String.instancehelper_trim(x)));
		}

		/// <summary>
		/// Returns the whole years from dob to dateAdm as a float, or 0 when either date is null. A
		/// year counts only once the birth month and day are reached: born 10 May 2000 and admitted
		/// 9 May 2010 gives 9, while admitted 10 May gives 10.
		/// </summary>
		[LineNumberTable(new byte[] { 68, 134, 140, 57, 134, 135, 57, 134, 231, 74, 130, 117, 112, 104,
			38, 135, 104, 38, 130, 112, 104, 38, 164, 104, 38, 97, 33, 196, 104, 38, 97, 33, 226, 78, 231,
			70, 103, 103, 109, 111, 109, 143, 112, 105, 118, 144, 244, 78, 131 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static float calAge(Date dateAdm, Date dob)
		{
			float result = 0.0f;
			if (dateAdm != null && dob != null)
			{
				// Both calendars use a fixed GMT+7 zone, so the year, month and day fields of both
				// dates are read in the same zone whatever the host default is.
				Calendar now = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				now.setTime(dateAdm);
				Calendar bd = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				bd.setTime(dob);
				int age = 0;
				// When the admission year is not after the birth year, the age stays 0, and this
				// includes admissions dated before birth.
				if (now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) > 0)
				{
					if (now.get(Calendar.MONTH) > bd.get(Calendar.MONTH))
					{
						age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
					}
					else if (now.get(Calendar.MONTH) == bd.get(Calendar.MONTH))
					{
						if (now.get(Calendar.DAY_OF_MONTH) >= bd.get(Calendar.DAY_OF_MONTH))
						{
							age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
						}
						else
						{
							age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
					}
				}
				if (age > 0)
				{
					Calendar date1 = Calendar.getInstance();
					Calendar date2 = Calendar.getInstance();

					date2.setTimeInMillis(now.getTimeInMillis());
					date2.set(Calendar.YEAR, now.get(Calendar.YEAR));
					date1.setTimeInMillis(bd.getTimeInMillis());
					date1.set(Calendar.YEAR, now.get(Calendar.YEAR));

					if (date1.getTimeInMillis() > date2.getTimeInMillis())
					{
						date1.add(Calendar.YEAR, -1);
						DateUtil.diffDate2(date1.getTime(), date2.getTime());
					}
					else if (date1.getTimeInMillis() != date2.getTimeInMillis())
					{
						DateUtil.diffDate2(date1.getTime(), date2.getTime());
					}
				}
				result = (float)age;
			}
			return result;
		}

		/// <summary>
		/// Turns the first ten characters of a code into one long by multiplying each character's
		/// char value by 10^10 down to 10^1. Positions past the end add 0, and null or empty input
		/// gives -1. For "I10" the values 73, 49 and 48 give 73·10^10 + 49·10^9 + 48·10^8 =
		/// 783800000000.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 126, 99, 108, 100, 66,
			116, 27, 201, 130 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static long chkSDxHeirar(string sdxCode)
		{
			long n = 0L;
			if (sdxCode != null && String.instancehelper_length(sdxCode) > 0)
			{
				for (int i = 0; i < 10; i++)
				{
					int digit = (String.instancehelper_length(sdxCode) > i) ?
						String.instancehelper_charAt(sdxCode, i) : 0;
					// Math.pow works in double, and d2l truncates the running sum back to long on
					// each step.
					n = ByteCodeHelper.d2l(n + digit * Math.pow(10.0, 10 - i));
				}
				return n;
			}
			return -1L;
		}

		/// <summary>
		/// Groups 1 to 6 map to level maxHeirar + (8 − group) and code "2601" to "2606". The new
		/// pair replaces the current one only when the current level is 0 or not lower than the new
		/// level, so a higher group, having a lower level, wins. Groups of 0, below 0 or above 6
		/// leave both values unchanged. Example: with maxHeirar 3, group 4 gives level 7; a current
		/// level of 9 or 0 becomes 7 with "2604", while a current level of 6 is kept.
		/// </summary>
		[LineNumberTable(new byte[] { 159, 40, 136, 102, 103, 103, 236, 70, 105, 108, 108, 107, 142, 105, 108, 108, 107, 142,
			105, 108, 108, 107, 142, 105, 108, 108, 107, 142, 105, 108, 105, 107, 139, 105, 108, 105, 107, 201 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static Result26 calProc26(ManProcM proc, byte curHierar, byte maxHeirar,
			string curDc)
		{
			// The bytes are read as signed, so values from 128 to 255 arrive as negative numbers.
			int i = (sbyte)curHierar;
			int curMaxHeirar = (sbyte)maxHeirar;

			Result26 res = new Result26();
			res.setCurHierar(i);
			res.setCurDC(curDc);

			if (proc.getProcGr() > 0)
			{
				if (proc.getProcGr() == 6)
				{
					if ((sbyte)res.getCurHierar() >= curMaxHeirar + 2 || (sbyte)res.getCurHierar() == 0)
					{
						res.setCurDC("2606");
						res.setCurHierar(curMaxHeirar + 2);
					}
				}
				else if (proc.getProcGr() == 5)
				{
					if ((sbyte)res.getCurHierar() >= curMaxHeirar + 3 || (sbyte)res.getCurHierar() == 0)
					{
						res.setCurDC("2605");
						res.setCurHierar(curMaxHeirar + 3);
					}
				}
				else if (proc.getProcGr() == 4)
				{
					if ((sbyte)res.getCurHierar() >= curMaxHeirar + 4 || (sbyte)res.getCurHierar() == 0)
					{
						res.setCurDC("2604");
						res.setCurHierar(curMaxHeirar + 4);
					}
				}
				else if (proc.getProcGr() == 3)
				{
					if ((sbyte)res.getCurHierar() >= curMaxHeirar + 5 || (sbyte)res.getCurHierar() == 0)
					{
						res.setCurDC("2603");
						res.setCurHierar(curMaxHeirar + 5);
					}
				}
				else if (proc.getProcGr() == 2)
				{
					if ((sbyte)res.getCurHierar() >= curMaxHeirar + 6 || (sbyte)res.getCurHierar() == 0)
					{
						res.setCurDC("2602");
						res.setCurHierar(curMaxHeirar + 6);
					}
				}
				else if (proc.getProcGr() == 1 && ((sbyte)res.getCurHierar() >= curMaxHeirar + 7 ||
					(sbyte)res.getCurHierar() == 0))
				{
					res.setCurDC("2601");
					res.setCurHierar(curMaxHeirar + 7);
				}
			}

			return res;
		}

		/// <summary>
		/// Builds a flag array as long as sdx with true at the two given positions. An index
		/// outside the array sets nothing, and that includes any byte from 128 up, since it is read
		/// as negative. A null or empty sdx returns null rather than an empty array.
		/// </summary>
		[LineNumberTable(new byte[] { 159, 27, 104, 103, 104, 104, 105,
			132, 105, 164 })]
		public static bool[] setSdxUsed(ManDxM[] sdx, byte index1, byte index2)
		{
			int i1 = (sbyte)index1;
			int i2 = (sbyte)index2;

			bool[] sdxChk = null;
			if (sdx != null && sdx.Length > 0)
			{
				sdxChk = new bool[sdx.Length];
				if (i1 >= 0 && i1 < sdx.Length)
				{
					sdxChk[i1] = true;
				}
				if (i2 >= 0 && i2 < sdx.Length)
				{
					sdxChk[i2] = true;
				}
			}
			return sdxChk;
		}

		/// <summary>
		/// True only when the procedure exists, has a group above 0, has getDrgUse true and has a
		/// non-null pdc.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 140, 116, 104, 130 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool IsORProc(ManProcM proc)
		{
			if (proc != null && proc.getProcGr() > 0 && proc.getDrgUse() && proc.getPdc() != null)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// Starts from level 0 and curDc and passes the array length as maxHeirar on every call.
		/// Because a lower level wins, the result carries the highest group from 1 to 6 found.
		/// Example with groups 2, 5 and 3: the first gives level 9 with "2602", the second gives 6
		/// with "2605", and 8 is not taken, so the result is 6 with "2605". A null or empty array,
		/// or one with no group from 1 to 6, returns curDc with level 0.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 27, 102, 103, 103, 99, 98, 100, 57, 169 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static Result26 calProc26Arr(ManProcM[] proc, string curDc)
		{
			Result26 res26 = new Result26();
			res26.setCurDC(curDc);
			res26.setCurHierar(0);
			if (proc == null)
			{
				return res26;
			}
			for (int i = 0; i < proc.Length; i++)
			{
				res26 = calProc26(proc[i], (byte)(sbyte)res26.getCurHierar(), (byte)(sbyte)proc.Length,
					res26.getCurDC());
			}

			return res26;
		}

		[LineNumberTable(17), MethodImpl(MethodImplOptions.NoInlining)]
		public Condition()
		{
		}

		/// <summary>
		/// Marks one index only: the two-index overload reads byte.MaxValue as −1, so the second
		/// flag is never set.
		/// </summary>
		[LineNumberTable(475), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool[] setSdxUsed(ManDxM[] sdx, byte index)
		{
			int _index = index;
			return setSdxUsed(sdx, (byte)_index, byte.MaxValue);
		}

		/// <summary>
		/// True when at least one element passes the single-procedure IsORProc; a null or empty
		/// array gives false.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 109, 98, 104, 132, 106, 229, 61, 233, 71, 100, 130 }), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool IsORProc(ManProcM[] proc)
		{
			sbyte nnn = 0;
			if (proc != null && proc.Length > 0)
			{
				for (int i = 0; i < proc.Length; i++)
				{
					if (IsORProc(proc[i]))
					{
						nnn += 1;
					}
				}
			}
			if (nnn > 0)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// Only a null check, so an object holding "" is not empty here.
		/// </summary>
		public static bool isEmpty(object x)
		{
			return (x != null ? false : true);
		}

		/// <summary>
		/// Accepts only 1 and 2.
		/// </summary>
		public static bool isValidSex(int sex)
		{
			if (sex != 1 && sex != 2)
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// Accepts "1" to "5", "8" and "9". Null fails because isEquals maps it to "", and nothing
		/// is trimmed, so " 1" fails.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				0, 109, 109, 109, 109, 109, 109, 240, 58
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool isValidDischT(string dschT)
		{
			if (!isEquals(dschT, "1") && !isEquals(dschT, "2") && !isEquals(dschT, "3") &&
				!isEquals(dschT, "4") && !isEquals(dschT, "5") && !isEquals(dschT, "8") && !isEquals(dschT, "9"))
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// True for 300 or more; NaN fails because every comparison with it is false.
		/// </summary>
		public static bool isValidAdmWt(float val)
		{
			if (val >= 300f)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// Same as isValidSex2 except that 'B' also needs iSex to be 1 or 2.
		/// </summary>
		public static bool isValidSex(char sex, int iSex)
		{
			switch (sex)
			{
				case 'B':
				{
					if (iSex != 1 && iSex != 2)
					{
						return false;
					}
					return true;
				}
				case 'M':
				{
					if (iSex != 1)
					{
						return false;
					}
					return true;
				}
				case 'F':
				{
					if (iSex != 2)
					{
						return false;
					}
					return true;
				}
				default:
				{
					return false;
				}
			}
		}

		/// <summary>
		/// Uses the same whole-year rule and GMT+7 zone as calAge, returns an int, and gives 0 when
		/// either date is null.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				33, 130, 140, 57, 134, 135, 57, 134, 103, 98, 117, 112,
				104, 38, 135, 104, 38, 130, 112, 104, 38, 164, 104, 38, 97, 33, 196, 104, 38, 97, 33, 194, 162
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static int calAgeO(Date dateAdm, Date dob)
		{
			int result = 0;
			if (dateAdm != null && dob != null)
			{
				Calendar now = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				now.setTime(dateAdm);
				Calendar bd = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				bd.setTime(dob);
				int age = 0;
				if (now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) > 0)
				{
					if (now.get(Calendar.MONTH) > bd.get(Calendar.MONTH))
					{
						age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
					}
					else if (now.get(Calendar.MONTH) == bd.get(Calendar.MONTH))
					{
						if (now.get(Calendar.DAY_OF_MONTH) >= bd.get(Calendar.DAY_OF_MONTH))
						{
							age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
						}
						else
						{
							age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						age = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
					}
				}
				result = age;
			}
			return result;
		}

		/// <summary>
		/// Splits the interval into whole years, leftover months and leftover days. Days are filled
		/// only when years are above 0 and months are 0; every other case leaves days at 0. A null
		/// date returns the DRGM_AGE as its constructor made it. Example: born 10 May 2000 and
		/// admitted 25 May 2010 gives 10 years, 0 months and 15 days.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				160, 90, 134, 140, 57, 134, 135, 57, 134, 231, 86, 98, 98,
				99, 117, 112, 104, 38, 136, 104, 38, 130, 112, 104, 38,
				165, 104, 38, 97, 33, 197, 104, 38, 97, 33,
				195, 110, 38, 97, 34, 140, 101, 100, 103, 39,
				226, 76, 103, 104, 104, 162
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static DRGM_AGE calAgeM(Date dateAdm, Date dob)
		{
			DRGM_AGE age = new DRGM_AGE();
			if (dateAdm != null && dob != null)
			{
				Calendar now = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				now.setTime(dateAdm);
				Calendar bd = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"),
					new Locale("th", "TH"));
				bd.setTime(dob);
				int ageDay = 0;
				int ageYYYY = 0;
				if (now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) > 0)
				{
					if (now.get(Calendar.MONTH) > bd.get(Calendar.MONTH))
					{
						ageYYYY = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
					}
					else if (now.get(Calendar.MONTH) == bd.get(Calendar.MONTH))
					{
						if (now.get(Calendar.DAY_OF_MONTH) >= bd.get(Calendar.DAY_OF_MONTH))
						{
							ageYYYY = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR);
						}
						else
						{
							ageYYYY = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						ageYYYY = now.get(Calendar.YEAR) - bd.get(Calendar.YEAR) - 1;
					}
				}
				// The months left after whole years. Example: born 10 May 2000 and admitted 15 Mar
				// 2010 gives 9 years, 10·12+2−4 = 118 months, so 10 months.
				int ageN = (now.get(Calendar.YEAR) - bd.get(Calendar.YEAR)) * 12 + now.get(Calendar.MONTH) - bd.get(Calendar.MONTH);
				// Borrows one month when the admission day of month falls before the birth day.
				if (now.get(Calendar.DAY_OF_MONTH) < bd.get(Calendar.DAY_OF_MONTH))
				{
					ageN--;
				}
				int ageM = ageN % 12;
				if (ageYYYY > 0 && ageM == 0)
				{
					ageDay = now.get(Calendar.DAY_OF_MONTH) - bd.get(Calendar.DAY_OF_MONTH);
					// Admitted in the month after the birthday month, before the birth day: the
					// days left in that month count too, so born 20 May, admitted 10 Jun gives 21.
					if (ageDay < 0)
					{
						Calendar prev = (Calendar)now.clone();
						prev.add(Calendar.MONTH, -1);
						ageDay += prev.getActualMaximum(Calendar.DAY_OF_MONTH);
					}
				}
				age.setAgeDay(ageDay);
				age.setAgeMM(ageM);
				age.setAge(ageYYYY);
				return age;
			}
			return age;
		}

		/// <summary>
		/// Splits txt on ':' and returns true when any non-blank piece equals txtChk exactly, with
		/// case and spaces counting. Example: "A1:B2" matches "B2" but not "b2" or " B2". A blank
		/// txt or txtChk is first replaced by "", so neither can match.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				160, 167, 104, 103, 104, 135, 108,
				100, 123, 108, 226, 61, 233, 76
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static bool chkAxAndPdc(string txt, string txtChk)
		{
			if (isEmpty(txt))
			{
				txt = "";
			}
			if (isEmpty(txtChk))
			{
				txtChk = "";
			}
			string[] txtq = String.instancehelper_split(txt, ":");
			for (int i = 0; i < txtq.Length; i++)
			{
				if (!isEmpty(txt) && !isEmpty(txtq[i]) &&
					String.instancehelper_equals(txtq[i], txtChk))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Parses two date strings with fmt and prints their difference in days, weeks, months and
		/// whole years to standard output. tz sets only the calendars' zone, with null meaning the
		/// default zone; parsing uses the format's own zone.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				160, 191, 135, 98, 162, 104, 124, 98, 167,
				98, 130, 99, 103, 137, 104, 200, 104, 113,
				42, 163, 104, 113, 42, 195, 108, 140,
				103, 135, 103, 106, 38, 100, 36, 130,
				105, 99, 119, 114, 120, 114, 114, 106, 38, 165,
				106, 38, 97, 33, 197, 213, 110, 40,
				130, 114, 63, 2, 129, 112, 38, 1, 161,
				226, 61, 236, 69, 106, 127, 0, 159,
				0, 127, 1, 127, 1, 127, 1, 127, 1
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static void printDiff(string sdate1, string sdate2, string fmt, TimeZone tz)
		{
			SimpleDateFormat dateFormat = new SimpleDateFormat(fmt);
			Date date1 = null;
			Date date2 = null;
			try
			{
				date1 = dateFormat.parse(sdate1);
				date2 = dateFormat.parse(sdate2);
			}
			catch (ParseException e)
			{
				Throwable.instancehelper_printStackTrace(e);
			}

			Calendar cal1;
			Calendar cal2;
			if (tz == null)
			{
				cal1 = Calendar.getInstance();
				cal2 = Calendar.getInstance();
			}
			else
			{
				cal1 = Calendar.getInstance(tz);
				cal2 = Calendar.getInstance(tz);
			}

			cal1.setTime(date1);
			// Adding the zone and daylight offsets turns epoch milliseconds into local time, so
			// dividing by 3600000 and then by 24 counts local midnights: 23:00 one day to 01:00
			// the next day is 1 day.
			long RawOffset1 = date1.getTime() + ((long)cal1.get(Calendar.ZONE_OFFSET) +
				(long)cal1.get(Calendar.DST_OFFSET));
			cal2.setTime(date2);
			long RawOffset2 = date2.getTime() + ((long)cal2.get(Calendar.ZONE_OFFSET) +
				(long)cal2.get(Calendar.DST_OFFSET));

			int hour1 = (int)(RawOffset1 / (long)3600000);
			int hour2 = (int)(RawOffset2 / (long)3600000);
			int day1 = hour1 / 24;
			int day2 = hour2 / 24;
			int Days = day2 - day1;

			int dow1 = cal1.get(Calendar.DAY_OF_WEEK);
			int dow2 = cal2.get(Calendar.DAY_OF_WEEK);
			int dowOffset = 0;
			// A second weekday earlier in the week than the first adds one week: Wednesday to the
			// next Monday is 5 days, 5/7 = 0, plus 1 gives 1.
			if (dow2 - dow1 < 0)
			{
				dowOffset = 1;
			}
			int Weeks = Days / 7 + dowOffset;

			int Year;
			if (cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) > 0)
			{
				if (cal2.get(Calendar.MONTH) > cal1.get(Calendar.MONTH))
				{
					Year = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR);
				}
				else if (cal2.get(Calendar.MONTH) == cal1.get(Calendar.MONTH))
				{
					if (cal2.get(Calendar.DAY_OF_MONTH) >= cal1.get(Calendar.DAY_OF_MONTH))
					{
						Year = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR);
					}
					else
					{
						Year = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) - 1;
					}
				}
				else
				{
					Year = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) - 1;
				}
			}
			else
			{
				Year = 0;
			}

			int monthDiff = cal2.get(Calendar.MONTH) - cal1.get(Calendar.MONTH);
			// Takes one month off when the second day of month is before the first, then wraps
			// with +12 and % 12: 31 Jan to 1 Mar gives (2 + 12 − 1) % 12 = 1.
			int Month = (monthDiff + 12 - (cal2.get(Calendar.DAY_OF_MONTH) < cal1.get(Calendar.DAY_OF_MONTH) ? 1 : 0)) % 12;

			java.lang.System.@out.println();
			java.lang.System.@out.println("DateTime 1: " + sdate1);
			java.lang.System.@out.println("DateTime 2: " + sdate2);
			java.lang.System.@out.println("Date difference : " + Days);
			java.lang.System.@out.println("Week difference : " + Weeks);
			java.lang.System.@out.println("Month difference: " + Month);
			java.lang.System.@out.println("Year difference : " + Year);
		}

		/// <summary>
		/// Prints sample results: calAge for two dates 55 years apart on the same day, then
		/// chkSDxHeirar for several codes. Java gives a Buddhist-era calendar for the th-TH locale,
		/// so the years 2500 and 2555 are read in that era.
		/// </summary>
		[LineNumberTable(new byte[]
			{
				161, 13, 117, 110, 117, 110, 155, 127, 9, 127, 9,
				127, 9, 127, 9, 127, 9
			}), MethodImpl(MethodImplOptions.NoInlining)]
		public static void main(string[] args)
		{
			Calendar dob = Calendar.getInstance(new Locale("th", "TH"));
			dob.set(2500, 2, 21);
			Calendar dexit = Calendar.getInstance(new Locale("th", "TH"));
			dexit.set(2555, 2, 21);
			java.lang.System.@out.println(calAge(dexit.getTime(), dob.getTime()));
			java.lang.System.@out.println("A192>>>" + chkSDxHeirar("A192"));
			java.lang.System.@out.println("I10>>>" + chkSDxHeirar("I10"));
			java.lang.System.@out.println("I511>>>" + chkSDxHeirar("I511"));
			java.lang.System.@out.println("E119>>>" + chkSDxHeirar("E119"));
			java.lang.System.@out.println("Z99999>>>" + chkSDxHeirar("Z99999"));
		}
	}
}
