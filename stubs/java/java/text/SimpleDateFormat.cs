// Stand-in for java.text.Format, DateFormat, SimpleDateFormat and ParseException: formats and
// parses the numeric pattern letters (y, M, d, H, h, m, s, S, a) and quoted or plain literals,
// through a java.util.Calendar of the format's locale (so th_TH gives Buddhist years, as in Java).
using CultureInfo = global::System.Globalization.CultureInfo;
using Calendar = java.util.Calendar;

namespace java.text
{
	public class ParseException : java.lang.Exception
	{
		private readonly int errorOffset;

		public ParseException(string s, int errorOffset) : base(s)
		{
			this.errorOffset = errorOffset;
		}

	}

	public abstract class Format : java.lang.Object
	{
		public string format(object obj)
		{
			return this.formatObject(obj);
		}

		internal abstract string formatObject(object obj);
	}

	public abstract class DateFormat : Format
	{
		protected Calendar calendar;

		internal override string formatObject(object obj)
		{
			java.util.Date d = obj as java.util.Date;
			if (d != null) return this.format(d);
			java.lang.Number n = obj as java.lang.Number;
			if (n != null) return this.format(new java.util.Date(n.longValue()));
			throw new java.lang.IllegalArgumentException("Cannot format given Object as a Date");
		}

		public abstract string format(java.util.Date date);

		public abstract java.util.Date parse(string source);

		public virtual void setTimeZone(java.util.TimeZone zone)
		{
			this.calendar.setTimeZone(zone);
		}

	}

	public class SimpleDateFormat : DateFormat
	{
		private static readonly string[] ShortMonths = { "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec" };
		private readonly string pattern;

		public SimpleDateFormat(string pattern) : this(pattern, java.util.Locale.getDefault())
		{
		}

		public SimpleDateFormat(string pattern, java.util.Locale locale)
		{
			if (pattern == null) throw new java.lang.NullPointerException();
			this.pattern = pattern;
			// The pattern letters are not checked here. A letter this stub lacks, such as E, z, Z,
			// G, k, K, D or w, which Java supports, throws IllegalArgumentException only when
			// formatting or parsing; Java throws for an illegal letter in the constructor.
			this.calendar = Calendar.getInstance(locale);
		}

		// Splits the pattern into runs of one letter and literal text.
		private global::System.Collections.Generic.List<string> tokens()
		{
			var list = new global::System.Collections.Generic.List<string>();
			int i = 0;
			while (i < this.pattern.Length)
			{
				char c = this.pattern[i];
				if (c == '\'')
				{
					int end = this.pattern.IndexOf('\'', i + 1);
					if (end < 0) end = this.pattern.Length;
					// The quote closes at the next quote, so 'o''clock' gives "oclock" here. Java
					// reads a doubled quote inside quoted text as one quote and gives "o'clock".
					list.Add("'" + (end == i + 1 ? "'" : this.pattern.Substring(i + 1, end - i - 1)));
					i = end + 1;
				}
				else if ((c >= 'a' && c <= 'z') || (c >= 'A' && c <= 'Z'))
				{
					int j = i;
					while (j < this.pattern.Length && this.pattern[j] == c) j++;
					list.Add(this.pattern.Substring(i, j - i));
					i = j;
				}
				else
				{
					list.Add("'" + c);
					i++;
				}
			}
			return list;
		}

		public override string format(java.util.Date date)
		{
			this.calendar.setTime(date);
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();
			foreach (string t in this.tokens())
			{
				if (t[0] == '\'')
				{
					sb.Append(t, 1, t.Length - 1);
					continue;
				}
				int n = t.Length;
				switch (t[0])
				{
					case 'y':
						int year = this.calendar.get(Calendar.YEAR);
						sb.Append(n == 2 ? pad(year % 100, 2) : pad(year, n));
						break;
					case 'M':
						int month = this.calendar.get(Calendar.MONTH);
						// Any width from 3 up gives the English short name. Java gives the full
						// name for four or more letters and uses the locale's month names.
						sb.Append(n >= 3 ? ShortMonths[month] : pad(month + 1, n));
						break;
					case 'd': sb.Append(pad(this.calendar.get(Calendar.DAY_OF_MONTH), n)); break;
					case 'H': sb.Append(pad(this.calendar.get(Calendar.HOUR_OF_DAY), n)); break;
					case 'h':
						int h = this.calendar.get(Calendar.HOUR);
						sb.Append(pad(h == 0 ? 12 : h, n));
						break;
					case 'm': sb.Append(pad(this.calendar.get(Calendar.MINUTE), n)); break;
					case 's': sb.Append(pad(this.calendar.get(Calendar.SECOND), n)); break;
					case 'S': sb.Append(pad(this.calendar.get(Calendar.MILLISECOND), n)); break;
					case 'a': sb.Append(this.calendar.get(Calendar.AM_PM) == 0 ? "AM" : "PM"); break;
					default: throw new java.lang.IllegalArgumentException("Illegal pattern character '" + t[0] + "'");
				}
			}
			return sb.ToString();
		}

		private static string pad(int value, int width)
		{
			return value.ToString(CultureInfo.InvariantCulture).PadLeft(width, '0');
		}

		public override java.util.Date parse(string source)
		{
			if (source == null) throw new java.lang.NullPointerException();
			var tokens = this.tokens();
			Calendar cal = (Calendar)this.calendar.clone();
			// Fields absent from the pattern start from 1 January 1970 00:00 local time (noon UTC
			// of that day is 1 January in every zone), in the calendar's own years.
			cal.setTimeInMillis(43200000L);
			cal.set(Calendar.HOUR_OF_DAY, 0);
			cal.set(Calendar.MINUTE, 0);
			cal.set(Calendar.SECOND, 0);
			cal.set(Calendar.MILLISECOND, 0);
			int pos = 0;
			bool pm = false;
			bool hasAmPm = false;
			for (int k = 0; k < tokens.Count; k++)
			{
				string t = tokens[k];
				if (t[0] == '\'')
				{
					string lit = t.Substring(1);
					if (string.CompareOrdinal(source, pos, lit, 0, lit.Length) != 0 || pos + lit.Length > source.Length)
					{
						throw new ParseException("Unparseable date: \"" + source + "\"", pos);
					}
					pos += lit.Length;
					continue;
				}
				if (t[0] == 'a')
				{
					hasAmPm = true;
					if (string.Compare(source, pos, "PM", 0, 2, global::System.StringComparison.OrdinalIgnoreCase) == 0) { pm = true; pos += 2; }
					else if (string.Compare(source, pos, "AM", 0, 2, global::System.StringComparison.OrdinalIgnoreCase) == 0) { pos += 2; }
					else throw new ParseException("Unparseable date: \"" + source + "\"", pos);
					continue;
				}
				if (t[0] == 'M' && t.Length >= 3)
				{
					int found = -1;
					for (int m = 0; m < 12 && found < 0; m++)
					{
						if (string.Compare(source, pos, ShortMonths[m], 0, 3, global::System.StringComparison.OrdinalIgnoreCase) == 0) found = m;
					}
					if (found < 0) throw new ParseException("Unparseable date: \"" + source + "\"", pos);
					cal.set(Calendar.MONTH, found);
					pos += 3;
					continue;
				}
				// A number field followed directly by another number field takes only its width.
				bool abutting = k + 1 < tokens.Count && tokens[k + 1][0] != '\'';
				int start = pos;
				bool negative = false;
				if (pos < source.Length && source[pos] == '-' && t[0] == 'y') { negative = true; pos++; }
				int digitsStart = pos;
				while (pos < source.Length && source[pos] >= '0' && source[pos] <= '9' && (!abutting || pos - digitsStart < t.Length)) pos++;
				if (pos == digitsStart) throw new ParseException("Unparseable date: \"" + source + "\"", start);
				int value = int.Parse(source.Substring(digitsStart, pos - digitsStart), CultureInfo.InvariantCulture);
				if (negative) value = -value;
				switch (t[0])
				{
					// A two-digit year stays as read, so "24" is year 24. Java puts a yy year
					// within 80 years before and 20 years after the format's creation.
					case 'y': cal.set(Calendar.YEAR, value); break;
					case 'M': cal.set(Calendar.MONTH, value - 1); break;
					case 'd': cal.set(Calendar.DAY_OF_MONTH, value); break;
					case 'H': cal.set(Calendar.HOUR_OF_DAY, value); break;
					case 'h': cal.set(Calendar.HOUR_OF_DAY, value % 12); break;
					case 'm': cal.set(Calendar.MINUTE, value); break;
					case 's': cal.set(Calendar.SECOND, value); break;
					case 'S': cal.set(Calendar.MILLISECOND, value); break;
					default: throw new java.lang.IllegalArgumentException("Illegal pattern character '" + t[0] + "'");
				}
			}
			if (hasAmPm && pm) cal.set(Calendar.HOUR_OF_DAY, cal.get(Calendar.HOUR_OF_DAY) + 12);
			return cal.getTime();
		}
	}
}
