/*
 * Static checks and calculations over strings, dates and procedure records; the class has no
 * fields, so no call depends on an earlier one. isEmpty and isEquals treat null as empty text and
 * underpin isValidDischT and chkAxAndPdc. calProc26Arr folds calProc26 over a procedure array,
 * feeding each result's level and DC into the next call so the lowest level reached is kept.
 * calAge, calAgeO and calAgeM share one whole-year rule on calendars fixed to GMT+7 and a th/TH
 * locale, and calAgeM adds months and days on top.
 */
using com.drg5.model;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.text;
using java.util;

namespace com.drg5.model.util
{
	public class Condition : Object
	{
		/// <summary>
		/// Accepts only "1" to "5", "8" and "9"; because isEquals compares null as "", null, "",
		/// "6", "7" and any longer text all fail.
		/// </summary>
		public static bool isValidDischT(string dschT)
		{
			if (!isEquals(dschT, "1") && !isEquals(dschT, "2") && !isEquals(dschT, "3") && !isEquals(dschT, "4") && !isEquals(dschT, "5") && !isEquals(dschT, "8") && !isEquals(dschT, "9"))
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// True for null or for text that is empty after trim, so "  " counts as empty; a string
		/// argument picks this overload over the object one.
		/// </summary>
		public static bool isEmpty(string x)
		{
			if (x != null && !java.lang.String.instancehelper_equalsIgnoreCase("", java.lang.String.instancehelper_trim(x)))
			{
				return false;
			}
			return true;
		}

		public static bool isEmpty(object x)
		{
			if (x != null)
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// Null on either side becomes "" before a case-insensitive compare, so isEquals(null, "")
		/// and isEquals("a", "A") are both true.
		/// </summary>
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
			return java.lang.String.instancehelper_equalsIgnoreCase(x, y);
		}

		public static bool isValidSex(int sex)
		{
			if (sex != 1 && sex != 2)
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// The bound is inclusive: 300 passes and 299.9 fails.
		/// </summary>
		public static bool isValidAdmWt(float val)
		{
			if ((float)val >= 300f)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// The sex check is case-sensitive: 'B' allows iSex 1 or 2, 'M' only 1, and 'F' only 2; any
		/// other char, including 'm', fails.
		/// </summary>
		public static bool isValidSex(char sex, int iSex)
		{
			switch (sex)
			{
			case 'B':
				if (iSex != 1 && iSex != 2)
				{
					return false;
				}
				break;
			case 'M':
				if (iSex != 1)
				{
					return false;
				}
				break;
			case 'F':
				if (iSex != 2)
				{
					return false;
				}
				break;
			default:
				{
					return false;
				}
			}
			return true;
		}

		/// <summary>
		/// Differs from isValidSex(char, int) only for 'B', which here passes for any iSex,
		/// including 0 or 9.
		/// </summary>
		public static bool isValidSex2(char sex, int iSex)
		{
			switch (sex)
			{
				case 'B':
					break;
				case 'M':
					if (iSex != 1)
					{
						return false;
					}
					break;

				case 'F':
					if (iSex != 2)
					{
						return false;
					}
					break;
				default:
					return false;
			}
			return true;
		}

		/// <summary>
		/// Returns completed years at admission as a float; either date null gives 0.
		/// </summary>
		public static float calAge(Date dateAdm, Date dob)
		{
			float age = 0f;
			if (dateAdm != null && dob != null)
			{
				Calendar admCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				admCal.setTime(dateAdm);
				Calendar dobCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				dobCal.setTime(dob);
				int years = 0;
				// A year only counts when the admission year is later than the birth year; the
				// same year or an earlier one leaves 0. Month decides first, then day: born 21 Mar
				// and admitted 20 Mar 55 years later gives 55 - 1 = 54, while admitted on 21 Mar
				// gives 55.
				if (admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) > 0)
				{
					if (admCal.get(Calendar.MONTH) > dobCal.get(Calendar.MONTH))
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
					}
					else if (admCal.get(Calendar.MONTH) == dobCal.get(Calendar.MONTH))
					{
						if (admCal.get(Calendar.DAY_OF_MONTH) >= dobCal.get(Calendar.DAY_OF_MONTH))
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
						}
						else
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
					}
				}
				if (years > 0)
				{
					Calendar birthday = Calendar.getInstance();
					Calendar admission = Calendar.getInstance();
					admission.setTimeInMillis(admCal.getTimeInMillis());
					admission.set(Calendar.YEAR, admCal.get(Calendar.YEAR));
					birthday.setTimeInMillis(dobCal.getTimeInMillis());
					birthday.set(Calendar.YEAR, admCal.get(Calendar.YEAR));
					if (birthday.getTimeInMillis() > admission.getTimeInMillis())
					{
						birthday.add(Calendar.YEAR, -1);
						DateUtil.diffDate2(birthday.getTime(), admission.getTime());
					}
					else if (birthday.getTimeInMillis() != admission.getTimeInMillis())
					{
						DateUtil.diffDate2(birthday.getTime(), admission.getTime());
					}
				}
				age = years;
			}
			return age;
		}

		/// <summary>
		/// Packs the first ten characters into one number: the char code at index i is scaled by
		/// 10^(10 - i) and summed, and missing positions add 0. "I10" gives 73e10 + 49e9 + 48e8 =
		/// 783800000000. Because char codes exceed 9, later characters can carry into earlier
		/// digits. Null or empty text gives -1.
		/// </summary>
		public static long chkSDxHeirar(string sdxCode)
		{
			long heirar = 0L;
			if (sdxCode != null && java.lang.String.instancehelper_length(sdxCode) > 0)
			{
				for (int i = 0; i < 10; i++)
				{
					heirar = ByteCodeHelper.d2l((double)heirar + ((java.lang.String.instancehelper_length(sdxCode) > i) ? java.lang.String.instancehelper_charAt(sdxCode, i) : 0) * java.lang.Math.pow(10.0, (double)(10 - i)));
				}
				return heirar;
			}
			return -1L;
		}

		/// <summary>
		/// proc must be non-null. Groups 6 down to 1 map to DC "2606" to "2601" at level maxHeirar
		/// + 2 up to + 7. The candidate replaces the incoming DC when the incoming level is 0 or
		/// not lower. Example with maxHeirar 3: group 4 on level 0 gives "2604" at 7, group 6 then
		/// gives "2606" at 5, and group 2 then changes nothing, since 5 &lt; 9. Other groups,
		/// procGr 0 or drgUse false return the inputs unchanged.
		/// </summary>
		public static Result26 calProc26(ManProcM proc, byte curHierar, byte maxHeirar, string curDc)
		{
			sbyte curLevel = (sbyte)curHierar;
			sbyte maxLevel = (sbyte)maxHeirar;
			Result26 result = new Result26();
			result.setCurHierar(curLevel);
			result.setCurDC(curDc);
			if (proc.getProcGr() > 0 && proc.getDrgUse())
			{
				if (proc.getProcGr() == 6)
				{
					if ((sbyte)result.getCurHierar() >= maxLevel + 2 || (sbyte)result.getCurHierar() == 0)
					{
						result.setCurDC("2606");
						result.setCurHierar((sbyte)(maxLevel + 2));
					}
				}
				else if (proc.getProcGr() == 5)
				{
					if ((sbyte)result.getCurHierar() >= maxLevel + 3 || (sbyte)result.getCurHierar() == 0)
					{
						result.setCurDC("2605");
						result.setCurHierar((sbyte)(maxLevel + 3));
					}
				}
				else if (proc.getProcGr() == 4)
				{
					if ((sbyte)result.getCurHierar() >= maxLevel + 4 || (sbyte)result.getCurHierar() == 0)
					{
						result.setCurDC("2604");
						result.setCurHierar((sbyte)(maxLevel + 4));
					}
				}
				else if (proc.getProcGr() == 3)
				{
					if ((sbyte)result.getCurHierar() >= maxLevel + 5 || (sbyte)result.getCurHierar() == 0)
					{
						result.setCurDC("2603");
						result.setCurHierar((sbyte)(maxLevel + 5));
					}
				}
				else if (proc.getProcGr() == 2)
				{
					if ((sbyte)result.getCurHierar() >= maxLevel + 6 || (sbyte)result.getCurHierar() == 0)
					{
						result.setCurDC("2602");
						result.setCurHierar((sbyte)(maxLevel + 6));
					}
				}
				else if (proc.getProcGr() == 1 && ((sbyte)result.getCurHierar() >= maxLevel + 7 || (sbyte)result.getCurHierar() == 0))
				{
					result.setCurDC("2601");
					result.setCurHierar((sbyte)(maxLevel + 7));
				}
			}
			return result;
		}

		/// <summary>
		/// A null or empty array returns curDc with level 0. The array length serves as maxHeirar,
		/// so with 2 procedures group 6 lands on level 4 and group 1 on level 9.
		/// </summary>
		public static Result26 calProc26Arr(ManProcM[] proc, string curDc)
		{
			Result26 result = new Result26();
			result.setCurDC(curDc);
			result.setCurHierar(0);
			if (proc == null)
			{
				return result;
			}
			for (int i = 0; i < proc.Length; i++)
			{
				// Each call gets the previous result's level and DC, so an earlier pick is
				// displaced only by one at the same or a lower level; a null element throws.
				result = calProc26(proc[i], (byte)(sbyte)result.getCurHierar(), (byte)(sbyte)proc.Length, result.getCurDC());
			}
			return result;
		}

		/// <summary>
		/// 255 read as sbyte is -1, which fails the &gt;= 0 test, so only index is marked.
		/// </summary>
		public static bool[] setSdxUsed(ManDxM[] sdx, byte index)
		{
			return setSdxUsed(sdx, index, 255);
		}

		/// <summary>
		/// Null or empty sdx gives null; otherwise the result is an all-false array of the same
		/// length with at most two entries set. Indices are read as signed bytes, so 128 to 255 and
		/// any index at or past the length are skipped.
		/// </summary>
		public static bool[] setSdxUsed(ManDxM[] sdx, byte index1, byte index2)
		{
			sbyte first = (sbyte)index1;
			sbyte second = (sbyte)index2;
			bool[] used = null;
			if (sdx != null && sdx.Length > 0)
			{
				used = new bool[sdx.Length];
				if ((sbyte)first >= 0 && first < sdx.Length)
				{
					used[first] = true;
				}
				if ((sbyte)second >= 0 && second < sdx.Length)
				{
					used[second] = true;
				}
			}
			return used;
		}

		/// <summary>
		/// A procedure counts only when it is non-null, has procGr above 0, has drgUse true and has
		/// a non-null getPdc().
		/// </summary>
		public static bool IsORProc(ManProcM proc)
		{
			if (proc != null && proc.getProcGr() > 0 && proc.getDrgUse() && proc.getPdc() != null)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// True when at least one element passes the single-procedure check; null elements simply
		/// fail it, and a null or empty array gives false.
		/// </summary>
		public static bool IsORProc(ManProcM[] proc)
		{
			sbyte count = 0;
			if (proc != null && proc.Length > 0)
			{
				for (int i = 0; i < proc.Length; i++)
				{
					if (IsORProc(proc[i]))
					{
						count = (sbyte)(count + 1);
					}
				}
			}
			if (count > 0)
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// Uses the same whole-year rule as calAge but returns an int; either date null gives 0.
		/// </summary>
		public static int calAgeO(Date dateAdm, Date dob)
		{
			int result = 0;
			if (dateAdm != null && dob != null)
			{
				Calendar admCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				admCal.setTime(dateAdm);
				Calendar dobCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				dobCal.setTime(dob);
				int years = 0;
				if (admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) > 0)
				{
					if (admCal.get(Calendar.MONTH) > dobCal.get(Calendar.MONTH))
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
					}
					else if (admCal.get(Calendar.MONTH) == dobCal.get(Calendar.MONTH))
					{
						if (admCal.get(Calendar.DAY_OF_MONTH) >= dobCal.get(Calendar.DAY_OF_MONTH))
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
						}
						else
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
					}
				}
				result = years;
			}
			return result;
		}

		/// <summary>
		/// Null dates return a fresh DRGM_AGE with no setter called. Otherwise years follow
		/// calAge's rule, and months count whole months past the last birthday even when years is
		/// 0: born 5 Jun 2002 and admitted 10 Mar 2003 gives 0 years and 9 months.
		/// </summary>
		public static DRGM_AGE calAgeM(Date dateAdm, Date dob)
		{
			DRGM_AGE age = new DRGM_AGE();
			if (dateAdm != null && dob != null)
			{
				Calendar admCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				admCal.setTime(dateAdm);
				Calendar dobCal = Calendar.getInstance(TimeZone.getTimeZone("GMT+7"), new Locale("th", "TH"));
				dobCal.setTime(dob);
				int months = 0;
				int days = 0;
				int years = 0;
				if (admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) > 0)
				{
					if (admCal.get(Calendar.MONTH) > dobCal.get(Calendar.MONTH))
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
					}
					else if (admCal.get(Calendar.MONTH) == dobCal.get(Calendar.MONTH))
					{
						if (admCal.get(Calendar.DAY_OF_MONTH) >= dobCal.get(Calendar.DAY_OF_MONTH))
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR);
						}
						else
						{
							years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
						}
					}
					else
					{
						years = admCal.get(Calendar.YEAR) - dobCal.get(Calendar.YEAR) - 1;
					}
				}
				// Example: born 15 May 2000, admitted 10 Aug 2003 gives (3*12 + 12 + 7 - 4 - 1) % 12 = 2.
				// A month whose day of month is not yet reached does not count.
				months = (years * 12 + 12 + admCal.get(Calendar.MONTH) - dobCal.get(Calendar.MONTH) - (admCal.get(Calendar.DAY_OF_MONTH) < dobCal.get(Calendar.DAY_OF_MONTH) ? 1 : 0)) % 12;
				// Days are only set for a whole-year age with 0 months.
				if (years > 0 && months == 0)
				{
					days = admCal.get(Calendar.DAY_OF_MONTH) - dobCal.get(Calendar.DAY_OF_MONTH);
					// Admitted in the month after the birthday month, before the birth day: the
					// days left in that month count too, so born 20 May, admitted 10 Jun gives 21.
					if (days < 0)
					{
						// The clone leaves admCal untouched, and its previous month supplies the
						// length, so an April admission adds 31 for March and a March admission
						// adds 28 or 29 for February.
						Calendar prev = (Calendar)admCal.clone();
						prev.add(Calendar.MONTH, -1);
						days += prev.getActualMaximum(Calendar.DAY_OF_MONTH);
					}
				}
				age.setAgeDay(days);
				age.setAgeMM(months);
				age.setAge(years);
				return age;
			}
			return age;
		}

		/// <summary>
		/// Splits txt on ":" and returns true when a non-blank piece exactly equals txtChk,
		/// case-sensitive unlike isEquals: "A1:B2" matches "B2" but not "b2". A blank or null
		/// txtChk never matches.
		/// </summary>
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
			string[] parts = java.lang.String.instancehelper_split(txt, ":");
			for (int i = 0; i < parts.Length; i++)
			{
				if (!isEmpty(txt) & !isEmpty(parts[i]) & java.lang.String.instancehelper_equals(parts[i], (object)txtChk))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Parses both strings with fmt and prints the day, week, month and year differences to
		/// standard output; a null tz gives default-zone calendars.
		/// </summary>
		public static void printDiff(string sdate1, string sdate2, string fmt, TimeZone tz)
		{
			SimpleDateFormat format = new SimpleDateFormat(fmt);
			Date date1 = null;
			Date date2 = null;
			try
			{
				date1 = ((DateFormat)format).parse(sdate1);
				date2 = ((DateFormat)format).parse(sdate2);
			}
			catch (ParseException ex)
			{
				Throwable.instancehelper_printStackTrace(ex);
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
			// Adding the zone and DST offsets turns the instants into local wall-clock millis, so
			// dividing into hours and then days counts local calendar days rather than 24-hour
			// spans.
			long millis1 = date1.getTime() + (long)cal1.get(Calendar.ZONE_OFFSET) + (long)cal1.get(Calendar.DST_OFFSET);
			cal2.setTime(date2);
			long millis2 = date2.getTime() + (long)cal2.get(Calendar.ZONE_OFFSET) + (long)cal2.get(Calendar.DST_OFFSET);
			int hours1 = (int)(millis1 / 3600000L);
			int hours2 = (int)(millis2 / 3600000L);
			int days1 = hours1 / 24;
			int days2 = hours2 / 24;
			int dayDiff = days2 - days1;
			// One is added when cal2's weekday is earlier than cal1's: Monday to the following
			// Sunday is 6 days, 6 / 7 = 0, plus 1 gives 1.
			int weekAdjust = ((cal2.get(Calendar.DAY_OF_WEEK) - cal1.get(Calendar.DAY_OF_WEEK) >= 0) ? 0 : 1);
			int weekDiff = dayDiff / 7 + weekAdjust;
			int yearDiff = 0;
			if (cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) > 0)
			{
				if (cal2.get(Calendar.MONTH) > cal1.get(Calendar.MONTH))
				{
					yearDiff = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR);
				}
				else if (cal2.get(Calendar.MONTH) == cal1.get(Calendar.MONTH))
				{
					if (cal2.get(Calendar.DAY_OF_MONTH) >= cal1.get(Calendar.DAY_OF_MONTH))
					{
						yearDiff = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR);
					}
					else
					{
						yearDiff = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) - 1;
					}
				}
				else
				{
					yearDiff = cal2.get(Calendar.YEAR) - cal1.get(Calendar.YEAR) - 1;
				}
			}
			int monthDelta = cal2.get(Calendar.MONTH) - cal1.get(Calendar.MONTH);
			// Whole months past the last whole year; a month whose day is not yet reached does not
			// count. For example 15 Apr to 20 Mar gives 11.
			int monthDiff = (monthDelta + 12 - (cal2.get(Calendar.DAY_OF_MONTH) < cal1.get(Calendar.DAY_OF_MONTH) ? 1 : 0)) % 12;
			java.lang.System.@out.println();
			java.lang.System.@out.println(new StringBuilder().append("DateTime 1: ").append(sdate1).toString());
			java.lang.System.@out.println(new StringBuilder().append("DateTime 2: ").append(sdate2).toString());
			java.lang.System.@out.println(new StringBuilder().append("Date difference : ").append(dayDiff).toString());
			java.lang.System.@out.println(new StringBuilder().append("Week difference : ").append(weekDiff).toString());
			java.lang.System.@out.println(new StringBuilder().append("Month difference: ").append(monthDiff).toString());
			java.lang.System.@out.println(new StringBuilder().append("Year difference : ").append(yearDiff).toString());
		}

		/// <summary>
		/// Demo run: set(2500, 2, 21) is 21 March, since Calendar months start at 0, so the two
		/// dates fall on the same day 55 years apart; the remaining lines print chkSDxHeirar
		/// values.
		/// </summary>
		public static void main(string[] args)
		{
			Calendar dobCal = Calendar.getInstance(new Locale("th", "TH"));
			dobCal.set(2500, 2, 21);
			Calendar admCal = Calendar.getInstance(new Locale("th", "TH"));
			admCal.set(2555, 2, 21);
			java.lang.System.@out.println(calAge(admCal.getTime(), dobCal.getTime()));
			java.lang.System.@out.println(new StringBuilder().append("A192>>>").append(chkSDxHeirar("A192")).toString());
			java.lang.System.@out.println(new StringBuilder().append("I10>>>").append(chkSDxHeirar("I10")).toString());
			java.lang.System.@out.println(new StringBuilder().append("I511>>>").append(chkSDxHeirar("I511")).toString());
			java.lang.System.@out.println(new StringBuilder().append("E119>>>").append(chkSDxHeirar("E119")).toString());
			java.lang.System.@out.println(new StringBuilder().append("Z99999>>>").append(chkSDxHeirar("Z99999")).toString());
		}
	}
}
