// Stand-in for java.lang.String (IKVM shape): Java strings are System.String, and the Java
// instance methods are static instancehelper_ methods taking the string first.
using SysString = global::System.String;
using StringComparison = global::System.StringComparison;

namespace java.lang
{
	public sealed class String
	{
		private String()
		{
		}

		private static string check(string s)
		{
			if (s == null) throw new NullPointerException();
			return s;
		}

		public static string instancehelper_toString(string s)
		{
			return check(s);
		}

		public static bool instancehelper_isEmpty(string s)
		{
			return check(s).Length == 0;
		}

		public static int instancehelper_length(string s)
		{
			return check(s).Length;
		}

		public static char instancehelper_charAt(string s, int index)
		{
			check(s);
			if (index < 0 || index >= s.Length) throw new StringIndexOutOfBoundsException(index);
			return s[index];
		}

		// Java's trim removes every char up to and including U+0020 at both ends.
		public static string instancehelper_trim(string s)
		{
			check(s);
			int start = 0;
			int end = s.Length;
			while (start < end && s[start] <= ' ') start++;
			while (end > start && s[end - 1] <= ' ') end--;
			return s.Substring(start, end - start);
		}

		public static string instancehelper_toLowerCase(string s)
		{
			// Uses the invariant culture, whereas Java's toLowerCase() uses the default locale.
			return check(s).ToLowerInvariant();
		}

		public static bool instancehelper_equals(string s, object other)
		{
			check(s);
			string o = other as string;
			return o != null && SysString.Equals(s, o, StringComparison.Ordinal);
		}

		public static bool instancehelper_equalsIgnoreCase(string s, string other)
		{
			check(s);
			return other != null && SysString.Equals(s, other, StringComparison.OrdinalIgnoreCase);
		}

		public static int instancehelper_compareTo(string s, string other)
		{
			check(s);
			return SysString.CompareOrdinal(s, check(other));
		}

		public static int instancehelper_compareToIgnoreCase(string s, string other)
		{
			check(s);
			return SysString.CompareOrdinal(s.ToUpperInvariant().ToLowerInvariant(), check(other).ToUpperInvariant().ToLowerInvariant());
		}

		public static int instancehelper_indexOf(string s, string str)
		{
			return check(s).IndexOf(check(str), StringComparison.Ordinal);
		}

		public static bool instancehelper_startsWith(string s, string prefix)
		{
			return check(s).StartsWith(check(prefix), StringComparison.Ordinal);
		}

		public static string instancehelper_substring(string s, int beginIndex)
		{
			check(s);
			if (beginIndex < 0 || beginIndex > s.Length) throw new StringIndexOutOfBoundsException(beginIndex);
			return s.Substring(beginIndex);
		}

		public static string instancehelper_substring(string s, int beginIndex, int endIndex)
		{
			check(s);
			if (beginIndex < 0) throw new StringIndexOutOfBoundsException(beginIndex);
			if (endIndex > s.Length) throw new StringIndexOutOfBoundsException(endIndex);
			if (beginIndex > endIndex) throw new StringIndexOutOfBoundsException(endIndex - beginIndex);
			return s.Substring(beginIndex, endIndex - beginIndex);
		}

		public static string instancehelper_concat(string s, string str)
		{
			return SysString.Concat(check(s), check(str));
		}

		public static string instancehelper_replaceAll(string s, string regex, string replacement)
		{
			// The pattern is compiled as a .NET regex, not a Java one, so syntax only Java
			// supports, such as possessive quantifiers, is not understood here.
			return new global::System.Text.RegularExpressions.Regex(regex).Replace(check(s), JavaRegex.Replacement(replacement));
		}

		// Java's split drops trailing empty strings.
		public static string[] instancehelper_split(string s, string regex)
		{
			// .NET's Regex.Split also puts the text of any capturing groups into the result array,
			// which Java's split never does.
			string[] parts = new global::System.Text.RegularExpressions.Regex(regex).Split(check(s));
			int n = parts.Length;
			while (n > 0 && parts[n - 1].Length == 0) n--;
			if (n == parts.Length) return parts;
			if (n == 0 && s.Length == 0) return new string[] { "" };
			string[] result = new string[n];
			global::System.Array.Copy(parts, result, n);
			return result;
		}

		public static int instancehelper_hashCode(string s)
		{
			check(s);
			int h = 0;
			for (int i = 0; i < s.Length; i++) h = 31 * h + s[i];
			return h;
		}

		public static string valueOf(object obj)
		{
			if (obj == null) return "null";
			if (obj is bool) return ((bool)obj) ? "true" : "false";
			if (obj is double) return Double.toString((double)obj);
			if (obj is float) return Float.toString((float)obj);
			Object o = obj as Object;
			if (o != null) return o.toString();
			return obj.ToString();
		}

		public static string valueOf(int i)
		{
			return i.ToString(global::System.Globalization.CultureInfo.InvariantCulture);
		}

		public static string valueOf(long l)
		{
			return l.ToString(global::System.Globalization.CultureInfo.InvariantCulture);
		}

		public static string valueOf(char c)
		{
			return c.ToString();
		}

		public static string valueOf(bool b)
		{
			return b ? "true" : "false";
		}

		public static string valueOf(double d)
		{
			return Double.toString(d);
		}

		public static string valueOf(float f)
		{
			return Float.toString(f);
		}

	}

	internal static class JavaRegex
	{
		// Java writes group references in a replacement as $1; .NET reads the same form, but a
		// literal '\x' in Java's replacement must become 'x' and a literal '$' must be doubled.
		public static string Replacement(string replacement)
		{
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();
			for (int i = 0; i < replacement.Length; i++)
			{
				char c = replacement[i];
				// A lone backslash at the end of the replacement falls to the else branch and is
				// kept as a literal, whereas Java throws IllegalArgumentException for it.
				if (c == '\\' && i + 1 < replacement.Length)
				{
					i++;
					if (replacement[i] == '$') sb.Append("$$"); else sb.Append(replacement[i]);
				}
				else
				{
					sb.Append(c);
				}
			}
			return sb.ToString();
		}
	}
}
