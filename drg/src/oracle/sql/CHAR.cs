/*
 * Holds character data as encoded bytes together with the character set that decodes them, and
 * converts it on demand to strings, numbers, dates, streams and JDBC values. Every public
 * constructor funnels into setValue, which picks the charset (falling back to DEFAULT_CHARSET),
 * records its numeric id in dvn and hands the bytes to Datum's shared-byte storage.
 * getCharacterSet lazily rebuilds charSet from dvn whenever it is missing. The numeric, date and
 * boolean conversions all parse the text from stringValue, which decodes the bytes with
 * replacement.
 */
using oracle.jdbc.driver;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using System;

namespace oracle.sql
{
	[Serializable]
	[Signature("Loracle/sql/Datum;")]
	[SourceFile("CHAR.java")]
	public class CHAR : Datum
	{
		[Modifiers(Modifiers.Final | Modifiers.Public | Modifiers.Static), Signature("Loracle/sql/CharacterSet;")]
		public static CharacterSet DEFAULT_CHARSET;
		[Signature("Loracle/sql/CharacterSet;")]
		private CharacterSet charSet;
		/// <summary>
		/// Numeric charset id, copied from charSet in setValue and returned by oracleId; a 0 here
		/// is turned into -1 the first time getCharacterSet has to resolve a missing charset.
		/// </summary>
		private int dvn;
		[Modifiers(Modifiers.Final | Modifiers.Static | Modifiers.Private), Signature("[B")]
		private static byte[] empty;
		[Modifiers(Modifiers.Final | Modifiers.Private | Modifiers.Static), Signature("Ljava/lang/String;")]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:32_PST_2008";
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public static void dvo()
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			56, 200, 104
		})]
		public CHAR(byte[] barr, CharacterSet cs)
		{
			this.setValue(barr, cs);
		}
		public virtual int oracleId()
		{
			// After the protected no-arg constructor this is 0, and it becomes -1 once
			// getCharacterSet has run, so the result can depend on call order.
			return this.dvn;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 80, 200, 136, 
			167, 191, 3, 141, 
			177
		})]
		public virtual CharacterSet getCharacterSet()
		{
			// Rebuilds only when no charset object is held; once one is set, later calls return
			// that same instance.
			if (this.charSet == null)
			{
				if (this.dvn == 0)
				{
					this.dvn = -1;
				}
				// Reuses the shared default when the id is -1 or matches the default's id, instead
				// of building another charset; any other id gets a new one from CharacterSet.make.
				if (CHAR.DEFAULT_CHARSET != null && (this.dvn == -1 || this.dvn == CHAR.DEFAULT_CHARSET.getOracleId()))
				{
					this.charSet = CHAR.DEFAULT_CHARSET;
				}
				else
				{
					this.charSet = CharacterSet.make(this.dvn);
				}
			}
			return this.charSet;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 126, 218
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string getString()
		{
			// Decodes only the first getLength() bytes with the strict toString, unlike toString
			// and stringValue, which decode the whole array with replacement; characterStreamValue
			// reads through this path.
			return this.getCharacterSet().toString(this.shareBytes(), 0, (int)this.getLength());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			76, 200, 135, 106, 
			105
		})]
		public CHAR(byte[] barr, int i1, int i2, CharacterSet cs)
		{
			// Copies the slice so the value does not share barr: barr of length 10 with i1 = 2 and
			// i2 = 3 keeps bytes 2, 3 and 4. Array.Copy throws if the range runs past the end of
			// barr.
			byte[] array = new byte[i2];
			Array.Copy(barr, i1, array, 0, i2);
			this.setValue(array, cs);
		}
		/// <summary>
		/// Converts any object through its ToString and then encodes that text like the string
		/// constructor does; a null obj fails on the ToString call before any charset work.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 65, 205
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public CHAR(object obj, CharacterSet cs) : this(obj.ToString(), cs)
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(396)]
		public override string stringValue()
		{
			// Every numeric, date and boolean conversion below parses this text, which is the
			// replacement-decoded form and not getString's result.
			return this.toString();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(283)]
		public override string toString()
		{
			return this.getStringWithReplacement();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			100, 200, 131, 167, 
			110
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public CHAR(string str, CharacterSet cs)
		{
			// The fallback has to happen here because the string is encoded with cs before
			// setValue could apply its own null fallback.
			if (cs == null)
			{
				cs = CHAR.DEFAULT_CHARSET;
			}
			// The same charset that encoded the text is recorded, so later decoding uses the
			// encoding that produced the bytes.
			this.setValue(cs.convertWithReplacement(str), cs);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 201, 113, 241, 
			70, 113
		})]
		internal virtual void setValue(byte[] a, CharacterSet b)
		{
			// Order matters: charSet must be chosen before dvn is read from it, which leaves dvn
			// matching the stored charset.
			this.charSet = ((b != null) ? b : CHAR.DEFAULT_CHARSET);
			this.dvn = this.charSet.getOracleId();
			// A null array is stored as the shared empty array, so readers of shareBytes get an
			// array rather than null.
			this.setShareBytes((a != null) ? a : CHAR.empty);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 150, 103, 240, 
			69
		})]
		public virtual string getStringWithReplacement()
		{
			byte[] array = this.shareBytes();
			// Decodes the full stored array, not just getLength() bytes, using the charset's
			// replacement decoding.
			return this.getCharacterSet().toStringWithReplacement(array, 0, array.Length);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 101, 195, 252, 
			72, 226, 58, 225, 
			69, 231, 69
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override long longValue()
		{
			long result = 0L;
			try
			{
				// Parses decimal text with Long.valueOf: "42" gives 42, while "4.2" or "42 " fail
				// and are reported through DatabaseError as SQL error 59.
				result = java.lang.Long.valueOf(this.stringValue()).longValue();
			}
			catch (java.lang.NumberFormatException)
			{
				DatabaseError.throwSqlException(59);
			}
			return result;
		}
		[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(86)]
		protected internal CHAR()
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(295)]
		public override bool equals(object obj)
		{
			// Both sides must be CHAR with equal charsets before Datum's own comparison runs;
			// calling getCharacterSet on both rebuilds any charset that is missing.
			return obj is CHAR && this.getCharacterSet().equals(((CHAR)obj).getCharacterSet()) && base.equals(obj);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(346), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override object toJdbc()
		{
			// The JDBC form is the replacement-decoded string.
			return this.stringValue();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 251, 135, 255, 
			76, 74, 194
		})]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			string name = c.getName();
			// Matches the class name against eight fixed names; any other class, such as
			// java.lang.Integer, gives false.
			return ((object)name).Equals("java.lang.String") || ((object)name).Equals("java.lang.Long") || ((object)name).Equals("java.math.BigDecimal") || ((object)name).Equals("java.io.InputStream") || ((object)name).Equals("java.sql.Date") || ((object)name).Equals("java.sql.Time") || ((object)name).Equals("java.sql.Timestamp") || ((object)name).Equals("java.io.Reader");
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 40, 130, 135, 131, 
			132, 148, 196, 226, 
			69
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override bool booleanValue()
		{
			string text = this.stringValue();
			// Only null or the exact one-character text "0" give false; "00", " 0" and "false" all
			// give true.
			return text != null && (text.Length != 1 || text[0] != '0');
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 73, 135, 242, 
			69, 167, 195
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override int intValue()
		{
			long num = this.longValue();
			// "3000000000" parses as a long but exceeds 2147483647, so SQL error 26 is raised
			// instead of returning a truncated int.
			if (num > 2147483647L || num < -2147483648L)
			{
				DatabaseError.throwSqlException(26);
			}
			return (int)num;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 131, 198, 252, 
			72, 226, 58, 225, 
			69, 231, 69
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override float floatValue()
		{
			float result = 0f;
			try
			{
				// Float.valueOf accepts forms such as "1.5", "1e3" or "NaN"; text it rejects
				// becomes SQL error 59.
				result = java.lang.Float.valueOf(this.stringValue()).floatValue();
			}
			catch (java.lang.NumberFormatException)
			{
				DatabaseError.throwSqlException(59);
			}
			return result;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 161, 198, 253, 
			72, 226, 58, 225, 
			69, 231, 69
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override double doubleValue()
		{
			// The float literal 0f widens to 0.0; a parse failure raises SQL error 59, as in
			// floatValue.
			double result = 0f;
			try
			{
				result = (double)java.lang.Double.valueOf(this.stringValue()).doubleValue();
			}
			catch (java.lang.NumberFormatException)
			{
				DatabaseError.throwSqlException(59);
			}
			return result;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 191, 135, 236, 
			69, 167, 196
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override byte byteValue()
		{
			long num = this.longValue();
			// Values outside -128..127 raise SQL error 26; an in-range negative wraps through
			// sbyte, so "-5" yields 251.
			if (num > 127L || num < -128L)
			{
				DatabaseError.throwSqlException(26);
			}
			return (byte)(sbyte)((int)num);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 219, 204
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.sql.Date dateValue()
		{
			// Date.valueOf expects yyyy-[m]m-[d]d text and throws IllegalArgumentException
			// otherwise, which is not turned into an SQLException here.
			return java.sql.Date.valueOf(this.stringValue());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 237, 204
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.sql.Time timeValue()
		{
			// Expects hh:mm:ss text; a format error surfaces as IllegalArgumentException.
			return java.sql.Time.valueOf(this.stringValue());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 255, 204
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.sql.Timestamp timestampValue()
		{
			// Expects yyyy-[m]m-[d]d hh:mm:ss[.f...] text; format errors surface as
			// IllegalArgumentException.
			return java.sql.Timestamp.valueOf(this.stringValue());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			162, 17, 194, 252, 
			73, 226, 57, 225, 
			69, 236, 70
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.math.BigDecimal bigDecimalValue()
		{
			java.math.BigDecimal result = null;
			try
			{
				// A parse failure here raises SQL error 12 naming this method, unlike the error 59
				// used by the other numeric conversions.
				result = new java.math.BigDecimal(this.stringValue());
			}
			catch (java.lang.NumberFormatException)
			{
				DatabaseError.throwSqlException(12, "bigDecimalValue");
			}
			return result;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			162, 48, 204
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.Reader characterStreamValue()
		{
			// Reads the text from getString, which covers only getLength() bytes, not the
			// replacement-decoded form.
			return new java.io.StringReader(this.getString());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(692), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.InputStream asciiStreamValue()
		{
			// Both the ascii and binary stream conversions delegate to Datum's getStream, so they
			// return the same kind of stream.
			return this.getStream();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(706), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.InputStream binaryStreamValue()
		{
			return this.getStream();
		}
		[LineNumberTable(730)]
		public override object makeJdbcArray(int i)
		{
			// Array of i null slots, matching the string type that toJdbc returns.
			return new string[i];
		}
		[LineNumberTable(new byte[]
		{
			15, 235, 161, 4, 235, 
			161, 244
		})]
		static CHAR()
		{
			CHAR.empty = new byte[0];
			CHAR._Copyright_2004_Oracle_All_Rights_Reserved_ = null;
			// Id -1 is also the id that getCharacterSet maps an unset 0 to, so values without a
			// charset id fall back to this default.
			oracle.sql.CHAR.DEFAULT_CHARSET = CharacterSet.make(-1);
		}
		[HideFromJava]
		protected CHAR(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
