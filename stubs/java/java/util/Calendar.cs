// Stand-in for java.util.Date, Calendar, TimeZone and Locale: times are milliseconds since
// 1970-01-01 UTC as in Java. Calendar keeps Java's lazy, lenient field arithmetic (set fields,
// then the time is recomputed when read), its 0-based months and 1-based weekdays from Sunday, and
// the Buddhist year (Gregorian + 543) that Java's Calendar uses for the th_TH locale.
using DateTime = global::System.DateTime;
using DateTimeKind = global::System.DateTimeKind;
using TimeSpan = global::System.TimeSpan;
using TimeZoneInfo = global::System.TimeZoneInfo;
using CultureInfo = global::System.Globalization.CultureInfo;

namespace java.util
{
	public class Date : java.lang.Object
	{
		private long millis;

		public Date()
		{
			this.millis = java.lang.System.currentTimeMillis();
		}

		public Date(long date)
		{
			this.millis = date;
		}

		public virtual long getTime()
		{
			return this.millis;
		}

		public virtual bool after(Date when)
		{
			return this.millis > when.millis;
		}

		public virtual bool before(Date when)
		{
			return this.millis < when.millis;
		}

		public override bool equals(object obj)
		{
			Date d = obj as Date;
			return d != null && d.getTime() == this.getTime();
		}

		public override int hashCode()
		{
			return (int)(this.millis ^ (this.millis >> 32));
		}

		// Java's form: "EEE MMM dd HH:mm:ss zzz yyyy" in the default time zone.
		public override string toString()
		{
			DateTime local = TimeZone.getDefault().toLocal(this.millis);
			// StandardName is used even in daylight time, and on Windows it is a full name such as
			// "Pacific Standard Time". Java prints the zone's short name for the current time, for
			// example PDT.
			return local.ToString("ddd MMM dd HH:mm:ss", CultureInfo.InvariantCulture) + " " + TimeZone.getDefault().shortName() + " " + local.Year.ToString(CultureInfo.InvariantCulture);
		}
	}

	public class Locale : java.lang.Object
	{
		public static readonly Locale US = new Locale("en", "US");
		private readonly string language;
		private readonly string country;

		public Locale(string language, string country)
		{
			this.language = language.ToLowerInvariant();
			this.country = country.ToUpperInvariant();
		}

		public static Locale getDefault()
		{
			// This is always en_US here. Java takes the default from the host or from the
			// user.language and user.country properties.
			return US;
		}

		// Java's Calendar.getInstance gives a BuddhistCalendar for Thai in Thailand.
		internal bool Buddhist
		{
			get { return this.language == "th" && this.country == "TH"; }
		}

		public override bool equals(object obj)
		{
			Locale l = obj as Locale;
			return l != null && l.language == this.language && l.country == this.country;
		}

		public override int hashCode()
		{
			return this.language.GetHashCode() ^ this.country.GetHashCode();
		}

		public override string toString()
		{
			return this.country.Length == 0 ? this.language : this.language + "_" + this.country;
		}
	}

	public class TimeZone : java.lang.Object
	{
		private static TimeZone defaultZone;
		private readonly string id;
		private readonly TimeZoneInfo info;
		private readonly int rawOffset;

		private TimeZone(string id, int rawOffset, TimeZoneInfo info)
		{
			this.id = id;
			this.rawOffset = rawOffset;
			this.info = info;
		}

		public static TimeZone getDefault()
		{
			if (defaultZone == null)
			{
				TimeZoneInfo local = TimeZoneInfo.Local;
				defaultZone = new TimeZone(local.Id, (int)local.BaseUtcOffset.TotalMilliseconds, local);
			}
			return defaultZone;
		}

		// Accepts "GMT", "UTC", "GMT+h", "GMT+hh:mm", "GMT-hhmm" and system zone ids; an unknown id
		// gives GMT, as in Java.
		public static TimeZone getTimeZone(string id)
		{
			if (id == "GMT" || id == "UTC") return new TimeZone(id, 0, null);
			if (id.StartsWith("GMT") && id.Length > 4 && (id[3] == '+' || id[3] == '-'))
			{
				int sign = id[3] == '-' ? -1 : 1;
				string rest = id.Substring(4);
				int hours;
				int minutes = 0;
				bool ok;
				int colon = rest.IndexOf(':');
				if (colon >= 0)
				{
					ok = int.TryParse(rest.Substring(0, colon), out hours) && int.TryParse(rest.Substring(colon + 1), out minutes);
				}
				else if (rest.Length > 2)
				{
					ok = int.TryParse(rest.Substring(0, rest.Length - 2), out hours) && int.TryParse(rest.Substring(rest.Length - 2), out minutes);
				}
				else
				{
					ok = int.TryParse(rest, out hours);
				}
				if (ok && hours <= 23 && minutes <= 59)
				{
					int offset = sign * (hours * 60 + minutes) * 60000;
					string norm = "GMT" + (sign < 0 ? "-" : "+") + hours.ToString("00") + ":" + minutes.ToString("00");
					return new TimeZone(norm, offset, null);
				}
				return new TimeZone("GMT", 0, null);
			}
			try
			{
				TimeZoneInfo info = TimeZoneInfo.FindSystemTimeZoneById(id);
				return new TimeZone(id, (int)info.BaseUtcOffset.TotalMilliseconds, info);
			}
			catch (global::System.Exception)
			{
				return new TimeZone("GMT", 0, null);
			}
		}

		public virtual string getID()
		{
			return this.id;
		}

		// The zone's abbreviation as the system names it, e.g. "UTC"; a fixed offset gives its id.
		internal string shortName()
		{
			return this.info != null && !string.IsNullOrEmpty(this.info.StandardName) ? this.info.StandardName : this.id;
		}

		public virtual int getRawOffset()
		{
			return this.rawOffset;
		}

		public virtual int getOffset(long date)
		{
			if (this.info == null) return this.rawOffset;
			return (int)this.info.GetUtcOffset(Epoch.ToDateTime(date)).TotalMilliseconds;
		}

		internal DateTime toLocal(long millis)
		{
			return Epoch.ToDateTime(millis + this.getOffset(millis));
		}

		// The UTC millis of a local wall time: the offset is taken at the estimate, then again at
		// the corrected time, which settles across a DST change.
		internal long fromLocal(DateTime local)
		{
			long wall = Epoch.ToMillis(local);
			long guess = wall - this.rawOffset;
			return wall - this.getOffset(guess - (this.getOffset(guess) - this.rawOffset));
		}
	}

	internal static class Epoch
	{
		private const long EpochTicks = 621355968000000000L;

		public static DateTime ToDateTime(long millis)
		{
			return new DateTime(EpochTicks + millis * 10000L, DateTimeKind.Unspecified);
		}

		public static long ToMillis(DateTime dt)
		{
			long ticks = dt.Ticks - EpochTicks;
			return ticks >= 0 ? ticks / 10000L : -((-ticks + 9999L) / 10000L);
		}
	}

	public class Calendar : java.lang.Object, java.lang.Cloneable.__Interface
	{
		public const int ERA = 0;
		public const int YEAR = 1;
		public const int MONTH = 2;
		public const int WEEK_OF_YEAR = 3;
		public const int WEEK_OF_MONTH = 4;
		public const int DATE = 5;
		public const int DAY_OF_MONTH = 5;
		public const int DAY_OF_YEAR = 6;
		public const int DAY_OF_WEEK = 7;
		public const int DAY_OF_WEEK_IN_MONTH = 8;
		public const int AM_PM = 9;
		public const int HOUR = 10;
		public const int HOUR_OF_DAY = 11;
		public const int MINUTE = 12;
		public const int SECOND = 13;
		public const int MILLISECOND = 14;
		public const int ZONE_OFFSET = 15;
		public const int DST_OFFSET = 16;
		public const int FIELD_COUNT = 17;

		private TimeZone zone;
		private readonly int yearOffset;
		private long time;
		private bool timeValid;
		private readonly int[] fields = new int[FIELD_COUNT];
		private bool fieldsValid;

		protected Calendar(TimeZone zone, Locale locale)
		{
			this.zone = zone;
			this.yearOffset = locale.Buddhist ? 543 : 0;
			this.setTimeInMillis(java.lang.System.currentTimeMillis());
		}

		public static Calendar getInstance()
		{
			return new GregorianCalendar(TimeZone.getDefault(), Locale.getDefault());
		}

		public static Calendar getInstance(Locale locale)
		{
			return new GregorianCalendar(TimeZone.getDefault(), locale);
		}

		public static Calendar getInstance(TimeZone zone)
		{
			return new GregorianCalendar(zone, Locale.getDefault());
		}

		public static Calendar getInstance(TimeZone zone, Locale locale)
		{
			return new GregorianCalendar(zone, locale);
		}

		public virtual void setTimeZone(TimeZone value)
		{
			this.getTimeInMillis();
			this.zone = value;
			this.fieldsValid = false;
		}

		public virtual long getTimeInMillis()
		{
			if (!this.timeValid) this.computeTime();
			return this.time;
		}

		public virtual void setTimeInMillis(long millis)
		{
			this.time = millis;
			this.timeValid = true;
			this.fieldsValid = false;
		}

		public Date getTime()
		{
			return new Date(this.getTimeInMillis());
		}

		public void setTime(Date date)
		{
			this.setTimeInMillis(date.getTime());
		}

		public virtual int get(int field)
		{
			if (field < 0 || field >= FIELD_COUNT) throw new java.lang.ArrayIndexOutOfBoundsException(field);
			this.getTimeInMillis();
			if (!this.fieldsValid) this.computeFields();
			return this.fields[field];
		}

		public virtual void set(int field, int value)
		{
			if (field < 0 || field >= FIELD_COUNT) throw new java.lang.ArrayIndexOutOfBoundsException(field);
			if (!this.fieldsValid)
			{
				this.getTimeInMillis();
				this.computeFields();
			}
			this.fields[field] = value;
			// A set hour of the half-day goes into the hour of the day.
			if (field == HOUR) this.fields[HOUR_OF_DAY] = this.fields[AM_PM] * 12 + value;
			if (field == AM_PM) this.fields[HOUR_OF_DAY] = value * 12 + this.fields[HOUR];
			this.timeValid = false;
		}

		public void set(int year, int month, int date)
		{
			this.set(YEAR, year);
			this.set(MONTH, month);
			this.set(DAY_OF_MONTH, date);
		}

		public void set(int year, int month, int date, int hourOfDay, int minute)
		{
			this.set(year, month, date);
			this.set(HOUR_OF_DAY, hourOfDay);
			this.set(MINUTE, minute);
		}

		public void set(int year, int month, int date, int hourOfDay, int minute, int second)
		{
			this.set(year, month, date, hourOfDay, minute);
			this.set(SECOND, second);
		}

		public virtual void add(int field, int amount)
		{
			if (amount == 0) return;
			DateTime local = this.zone.toLocal(this.getTimeInMillis());
			switch (field)
			{
				case YEAR:
					local = local.AddYears(amount);
					break;
				case MONTH:
					local = local.AddMonths(amount);
					break;
				case DAY_OF_MONTH:
				case DAY_OF_YEAR:
				case DAY_OF_WEEK:
					local = local.AddDays(amount);
					break;
				case WEEK_OF_YEAR:
				case WEEK_OF_MONTH:
					local = local.AddDays(7.0 * amount);
					break;
				case HOUR:
				case HOUR_OF_DAY:
					this.setTimeInMillis(this.getTimeInMillis() + amount * 3600000L);
					return;
				case MINUTE:
					this.setTimeInMillis(this.getTimeInMillis() + amount * 60000L);
					return;
				case SECOND:
					this.setTimeInMillis(this.getTimeInMillis() + amount * 1000L);
					return;
				case MILLISECOND:
					this.setTimeInMillis(this.getTimeInMillis() + amount);
					return;
				// ERA, AM_PM and DAY_OF_WEEK_IN_MONTH throw IllegalArgumentException here,
				// although Java's add supports them.
				default:
					throw new java.lang.IllegalArgumentException();
			}
			this.setTimeInMillis(this.zone.fromLocal(local));
		}

		public virtual int getActualMaximum(int field)
		{
			DateTime local = this.zone.toLocal(this.getTimeInMillis());
			switch (field)
			{
				case DAY_OF_MONTH: return DateTime.DaysInMonth(local.Year, local.Month);
				case DAY_OF_YEAR: return DateTime.IsLeapYear(local.Year) ? 366 : 365;
				case MONTH: return 11;
				case DAY_OF_WEEK: return 7;
				case HOUR_OF_DAY: return 23;
				case MINUTE:
				case SECOND: return 59;
				case MILLISECOND: return 999;
				// YEAR, WEEK_OF_YEAR, HOUR, AM_PM and the other fields not listed throw
				// IllegalArgumentException here, although Java's getActualMaximum answers them.
				default: throw new java.lang.IllegalArgumentException();
			}
		}

		public virtual bool before(object when)
		{
			Calendar c = when as Calendar;
			return c != null && this.getTimeInMillis() < c.getTimeInMillis();
		}

		public virtual object clone()
		{
			Calendar c = (Calendar)this.MemberwiseClone();
			global::System.Array.Copy(this.fields, c.fields, FIELD_COUNT);
			return c;
		}

		public override bool equals(object obj)
		{
			Calendar c = obj as Calendar;
			return c != null && c.getTimeInMillis() == this.getTimeInMillis() && c.yearOffset == this.yearOffset && c.zone.getID() == this.zone.getID();
		}

		public override int hashCode()
		{
			long t = this.getTimeInMillis();
			return (int)(t ^ (t >> 32));
		}

		private void computeFields()
		{
			DateTime local = this.zone.toLocal(this.time);
			int offset = this.zone.getOffset(this.time);
			this.fields[ERA] = 1;
			this.fields[YEAR] = local.Year + this.yearOffset;
			this.fields[MONTH] = local.Month - 1;
			this.fields[DAY_OF_MONTH] = local.Day;
			this.fields[DAY_OF_YEAR] = local.DayOfYear;
			this.fields[DAY_OF_WEEK] = (int)local.DayOfWeek + 1;
			this.fields[DAY_OF_WEEK_IN_MONTH] = (local.Day - 1) / 7 + 1;
			this.fields[WEEK_OF_MONTH] = (local.Day - 1 + (int)new DateTime(local.Year, local.Month, 1).DayOfWeek) / 7 + 1;
			// Weeks always start on Sunday and the first week may be one day long, whatever the
			// locale. Days in a week that runs into January keep counting to 53 or 54; for
			// example, 31 December 2000 gives (365 + 6) / 7 + 1 = 54. Java follows the locale's
			// first day of week and minimal days and numbers such days as week 1 of the next year.
			this.fields[WEEK_OF_YEAR] = (local.DayOfYear - 1 + (int)new DateTime(local.Year, 1, 1).DayOfWeek) / 7 + 1;
			this.fields[AM_PM] = local.Hour / 12;
			this.fields[HOUR] = local.Hour % 12;
			this.fields[HOUR_OF_DAY] = local.Hour;
			this.fields[MINUTE] = local.Minute;
			this.fields[SECOND] = local.Second;
			this.fields[MILLISECOND] = local.Millisecond;
			this.fields[ZONE_OFFSET] = this.zone.getRawOffset();
			this.fields[DST_OFFSET] = offset - this.zone.getRawOffset();
			this.fieldsValid = true;
		}

		// Lenient: out-of-range months, days, hours roll over into the next larger field.
		private void computeTime()
		{
			// Only YEAR, MONTH, DAY_OF_MONTH, HOUR_OF_DAY, MINUTE, SECOND and MILLISECOND are
			// read, so a set DAY_OF_WEEK, DAY_OF_YEAR, WEEK_OF_YEAR, ERA or zone offset is lost;
			// Java resolves the date from the most recently set fields. A year below 1 or above
			// 9999 makes DateTime throw ArgumentOutOfRangeException, where Java moves into the BC
			// era.
			DateTime local = new DateTime(this.fields[YEAR] - this.yearOffset, 1, 1, 0, 0, 0, DateTimeKind.Unspecified)
				.AddMonths(this.fields[MONTH])
				.AddDays(this.fields[DAY_OF_MONTH] - 1)
				.AddHours(this.fields[HOUR_OF_DAY])
				.AddMinutes(this.fields[MINUTE])
				.AddSeconds(this.fields[SECOND])
				.AddMilliseconds(this.fields[MILLISECOND]);
			this.time = this.zone.fromLocal(local);
			this.timeValid = true;
			this.fieldsValid = false;
		}

		public override string toString()
		{
			return this.GetType().FullName + "[time=" + this.getTimeInMillis() + ",zone=" + this.zone.getID() + "]";
		}
	}

	public class GregorianCalendar : Calendar
	{
		public GregorianCalendar() : base(TimeZone.getDefault(), Locale.getDefault())
		{
		}

		internal GregorianCalendar(TimeZone zone, Locale locale) : base(zone, locale)
		{
		}

	}
}
