// Stand-in for java.lang.Number and the boxed number classes, Character and Math: parsing and
// printing as Java does it (invariant culture, Java's double-to-string form).
using CultureInfo = global::System.Globalization.CultureInfo;
using NumberStyles = global::System.Globalization.NumberStyles;

namespace java.lang
{
	public abstract class Number : Object
	{
		public abstract int intValue();
		public abstract long longValue();
		public abstract float floatValue();
		public abstract double doubleValue();

		public virtual short shortValue()
		{
			return (short)this.intValue();
		}

		public virtual byte byteValue()
		{
			return (byte)this.intValue();
		}
	}

	public sealed class Integer : Number, Comparable.__Interface
	{
		private readonly int value;

		public Integer(int value)
		{
			this.value = value;
		}

		public static Integer valueOf(int i)
		{
			// Each call makes a new box; Java returns a shared box for -128 to 127, so == between
			// such boxes can differ.
			return new Integer(i);
		}

		public static Integer valueOf(string s)
		{
			return new Integer(parseInt(s));
		}

		public static int parseInt(string s)
		{
			return (int)Long.parse(s, int.MinValue, int.MaxValue);
		}

		public static string toString(int i)
		{
			return i.ToString(CultureInfo.InvariantCulture);
		}

		public override int intValue() { return this.value; }
		public override long longValue() { return this.value; }
		public override float floatValue() { return this.value; }
		public override double doubleValue() { return this.value; }

		public int compareTo(object o)
		{
			int other = ((Integer)o).value;
			return this.value < other ? -1 : (this.value == other ? 0 : 1);
		}

		public override bool equals(object obj)
		{
			Integer o = obj as Integer;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return this.value; }

		public override string toString() { return toString(this.value); }
	}

	public sealed class Long : Number, Comparable.__Interface
	{
		private readonly long value;

		public Long(long value)
		{
			this.value = value;
		}

		public static Long valueOf(long l)
		{
			return new Long(l);
		}

		internal static long parse(string s, long min, long max)
		{
			if (s == null) throw new NumberFormatException("null");
			long result;
			// Java takes an optional sign and decimal digits only.
			bool ok = s.Length > 0 && s.IndexOfAny(new char[] { ' ', '\t', '\r', '\n' }) < 0
				&& long.TryParse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, out result)
				&& result >= min && result <= max;
			if (!ok) throw NumberFormatException.forInputString(s);
			return long.Parse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture);
		}

		public override int intValue() { return (int)this.value; }
		public override long longValue() { return this.value; }
		public override float floatValue() { return this.value; }
		public override double doubleValue() { return this.value; }

		public int compareTo(object o)
		{
			long other = ((Long)o).value;
			return this.value < other ? -1 : (this.value == other ? 0 : 1);
		}

		public override bool equals(object obj)
		{
			Long o = obj as Long;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return (int)(this.value ^ (this.value >> 32)); }

		public override string toString() { return this.value.ToString(CultureInfo.InvariantCulture); }
	}

	public sealed class Short : Number
	{
		private readonly short value;

		public Short(short value)
		{
			this.value = value;
		}

		public static short parseShort(string s)
		{
			return (short)Long.parse(s, short.MinValue, short.MaxValue);
		}

		public override int intValue() { return this.value; }
		public override long longValue() { return this.value; }
		public override float floatValue() { return this.value; }
		public override double doubleValue() { return this.value; }

		public override bool equals(object obj)
		{
			Short o = obj as Short;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return this.value; }

		public override string toString() { return this.value.ToString(CultureInfo.InvariantCulture); }
	}

	public sealed class Byte : Number
	{
		private readonly byte value;

		public Byte(byte value)
		{
			this.value = value;
		}

		public static Byte valueOf(byte b)
		{
			return new Byte(b);
		}

		public override int intValue() { return (sbyte)this.value; }
		public override long longValue() { return (sbyte)this.value; }
		public override float floatValue() { return (sbyte)this.value; }
		public override double doubleValue() { return (sbyte)this.value; }

		public override bool equals(object obj)
		{
			Byte o = obj as Byte;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return (sbyte)this.value; }

		public override string toString() { return ((sbyte)this.value).ToString(CultureInfo.InvariantCulture); }
	}

	public sealed class Double : Number, Comparable.__Interface
	{
		private readonly double value;

		public Double(double value)
		{
			this.value = value;
		}

		public static Double valueOf(double d)
		{
			return new Double(d);
		}

		public static double parseDouble(string s)
		{
			if (s == null) throw new NullPointerException();
			string t = String.instancehelper_trim(s);
			if (t.EndsWith("d") || t.EndsWith("D") || t.EndsWith("f") || t.EndsWith("F")) t = t.Substring(0, t.Length - 1);
			double result;
			// Hex forms such as 0x1.8p1, which Java's parseDouble accepts, fail here.
			if (t.Length == 0 || !double.TryParse(t, NumberStyles.Float, CultureInfo.InvariantCulture, out result))
			{
				if (t == "NaN") return double.NaN;
				if (t == "Infinity" || t == "+Infinity") return double.PositiveInfinity;
				if (t == "-Infinity") return double.NegativeInfinity;
				throw NumberFormatException.forInputString(s);
			}
			return result;
		}

		// Java prints a double with at least one digit after the point, and switches to
		// computerized scientific notation outside 10^-3 .. 10^7.
		public static string toString(double d)
		{
			return Format(d, d.ToString("R", CultureInfo.InvariantCulture));
		}

		internal static string Format(double d, string shortest)
		{
			if (double.IsNaN(d)) return "NaN";
			if (double.IsPositiveInfinity(d)) return "Infinity";
			if (double.IsNegativeInfinity(d)) return "-Infinity";
			if (d == 0) return (1 / d) < 0 ? "-0.0" : "0.0";
			// Split the shortest round-trip form into sign, digits and decimal exponent.
			string s = shortest;
			bool negative = s[0] == '-';
			if (negative) s = s.Substring(1);
			int exp = 0;
			int e = s.IndexOfAny(new char[] { 'E', 'e' });
			if (e >= 0)
			{
				exp = int.Parse(s.Substring(e + 1), NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture);
				s = s.Substring(0, e);
			}
			int point = s.IndexOf('.');
			string digits = point >= 0 ? s.Remove(point, 1) : s;
			int intLen = (point >= 0 ? point : s.Length) + exp;
			int lead = 0;
			while (lead < digits.Length - 1 && digits[lead] == '0') { lead++; intLen--; }
			digits = digits.Substring(lead).TrimEnd('0');
			if (digits.Length == 0) digits = "0";
			double abs = global::System.Math.Abs(d);
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();
			if (negative) sb.Append('-');
			if (abs >= 1e-3 && abs < 1e7)
			{
				if (intLen <= 0)
				{
					sb.Append("0.").Append('0', -intLen).Append(digits);
				}
				else if (intLen >= digits.Length)
				{
					sb.Append(digits).Append('0', intLen - digits.Length).Append(".0");
				}
				else
				{
					sb.Append(digits, 0, intLen).Append('.').Append(digits, intLen, digits.Length - intLen);
				}
			}
			else
			{
				sb.Append(digits[0]).Append('.');
				sb.Append(digits.Length > 1 ? digits.Substring(1) : "0");
				sb.Append('E').Append((intLen - 1).ToString(CultureInfo.InvariantCulture));
			}
			return sb.ToString();
		}

		public override int intValue() { return (int)this.value; }
		public override long longValue() { return (long)this.value; }
		public override float floatValue() { return (float)this.value; }
		public override double doubleValue() { return this.value; }

		public int compareTo(object o)
		{
			// NaN sorts below every value and -0.0 equals 0.0 here, while Java's compareTo puts
			// NaN above all values and -0.0 below 0.0.
			return this.value.CompareTo(((Double)o).value);
		}

		public override bool equals(object obj)
		{
			Double o = obj as Double;
			// .NET Equals counts 0.0 and -0.0 as equal, while Java's equals compares bits and
			// keeps them apart.
			return o != null && o.value.Equals(this.value);
		}

		public override int hashCode()
		{
			// Raw bits are hashed, so NaNs with different payloads hash apart, where Java's
			// doubleToLongBits folds every NaN to one value.
			long bits = global::System.BitConverter.DoubleToInt64Bits(this.value);
			return (int)(bits ^ (bits >> 32));
		}

		public override string toString() { return toString(this.value); }
	}

	public sealed class Float : Number, Comparable.__Interface
	{
		private readonly float value;

		public Float(float value)
		{
			this.value = value;
		}

		public static Float valueOf(float f)
		{
			return new Float(f);
		}

		public static string toString(float f)
		{
			return Double.Format(f, f.ToString("R", CultureInfo.InvariantCulture));
		}

		public override int intValue() { return (int)this.value; }
		public override long longValue() { return (long)this.value; }
		public override float floatValue() { return this.value; }
		public override double doubleValue() { return this.value; }

		public int compareTo(object o)
		{
			// Same NaN and -0.0 ordering as Double.compareTo above, unlike Java.
			return this.value.CompareTo(((Float)o).value);
		}

		public override bool equals(object obj)
		{
			Float o = obj as Float;
			// 0.0f and -0.0f are equal here, unlike Java.
			return o != null && o.value.Equals(this.value);
		}

		public override int hashCode()
		{
			// Raw bits, so NaN payloads are not folded as by Java's floatToIntBits.
			return global::System.BitConverter.ToInt32(global::System.BitConverter.GetBytes(this.value), 0);
		}

		public override string toString() { return toString(this.value); }
	}

	public sealed class Boolean : Object
	{
		public static readonly Boolean TRUE = new Boolean(true);
		public static readonly Boolean FALSE = new Boolean(false);
		private readonly bool value;

		public Boolean(bool value)
		{
			this.value = value;
		}

		public static Boolean valueOf(bool b)
		{
			return b ? TRUE : FALSE;
		}

		public override bool equals(object obj)
		{
			Boolean o = obj as Boolean;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return this.value ? 1231 : 1237; }

		public override string toString() { return this.value ? "true" : "false"; }
	}

	public sealed class Character : Object
	{
		private readonly char value;

		public Character(char value)
		{
			this.value = value;
		}

		public static int digit(char ch, int radix)
		{
			int d;
			if (ch >= '0' && ch <= '9') d = ch - '0';
			else if (ch >= 'a' && ch <= 'z') d = ch - 'a' + 10;
			else if (ch >= 'A' && ch <= 'Z') d = ch - 'A' + 10;
			else if (char.IsDigit(ch)) d = (int)char.GetNumericValue(ch);
			else return -1;
			// There is no radix range check: Java gives -1 for a radix outside 2 to 36, while this
			// stub can give a digit.
			return d < radix ? d : -1;
		}

		public static string toString(char c)
		{
			return c.ToString();
		}

		public override bool equals(object obj)
		{
			Character o = obj as Character;
			return o != null && o.value == this.value;
		}

		public override int hashCode() { return this.value; }

		public override string toString() { return this.value.ToString(); }
	}

	public sealed class Math
	{
		private Math()
		{
		}

		public static int abs(int a) { return a < 0 ? -a : a; }
		public static long abs(long a) { return a < 0 ? -a : a; }
		public static float abs(float a) { return global::System.Math.Abs(a); }
		public static double abs(double a) { return global::System.Math.Abs(a); }
		public static double exp(double a) { return global::System.Math.Exp(a); }
		public static double log(double a) { return global::System.Math.Log(a); }
		public static double pow(double a, double b) { return global::System.Math.Pow(a, b); }
		public static double floor(double a) { return global::System.Math.Floor(a); }

		// Java rounds half up: floor(a + 0.5).
		public static long round(double a)
		{
			if (double.IsNaN(a)) return 0;
			// The sum a + 0.5 is rounded before flooring, so 0.49999999999999994 gives 1 where
			// Java gives 0, and values beyond the long range do not saturate as Java's do.
			return (long)global::System.Math.Floor(a + 0.5d);
		}

		public static int round(float a)
		{
			if (float.IsNaN(a)) return 0;
			// Values beyond the int range do not saturate as Java's do.
			return (int)global::System.Math.Floor(a + 0.5f);
		}
	}
}
