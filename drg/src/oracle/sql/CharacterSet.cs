/*
 * Maps numeric character-set ids to CharacterSet objects and converts text between those sets and
 * Unicode strings. CharacterSetFactoryThin.make gives a few fixed ids their own Unicode classes.
 * For any other id it asks CharacterSetWithConverter.getInstance, which gets a converter table
 * from the shared ccFactory and offers it to each byte-layout subclass in turn until one accepts
 * its group id. Converter-backed sets pass string conversion to that table, while their decode and
 * encode methods read or write one character code at a time through a CharacterWalker cursor or a
 * CharacterBuffer. Two converter behaviors differ on unmappable characters: one may raise database
 * error 55, the other does nothing.
 */
using System;

using ikvm.@internal;
using ikvm.runtime;

using IKVM.Attributes;

namespace oracle.sql
{
	/// <summary>
	/// Abstract mapping from numeric id to CharacterSet; the short constants name the ids that main
	/// and CharacterSetFactoryThin use.
	/// </summary>
	internal abstract class CharacterSetFactory
	{
		[LineNumberTable(53)]
		internal CharacterSetFactory()
		{
		}

		/// <summary>
		/// Not a real set id; CharacterSetFactoryThin.make rewrites it to 31 (ISO_LATIN_1_CHARSET)
		/// before any lookup.
		/// </summary>
		public const short DEFAULT_CHARSET = -1;

		public const short ASCII_CHARSET = 1;

		public const short ISO_LATIN_1_CHARSET = 31;

		public const short UNICODE_1_CHARSET = 870;

		public const short UNICODE_2_CHARSET = 871;

		public abstract CharacterSet make(int p0);

		/// <summary>
		/// Console self-test: for each of the ids 1, 31, 870 and 871 and each of four samples, it
		/// converts to bytes and back and prints FAILED lines for mismatches, then PASSED while the
		/// passed flag is still set.
		/// </summary>
		public static void main(string[] args)
		{
			// The 871 set is the Unicode reference for isLossyFrom and the source of the bytes in
			// the without-replacement check.
			CharacterSet unicode = CharacterSet.make(871);
			int[] ids = new int[] { 1, 31, 870, 871 };
			for (int idIndex = 0; idIndex < ids.Length; idIndex++)
			{
				CharacterSet charSet = CharacterSet.make(ids[idIndex]);
				// Each of the four lines below quadruples the 16-character string, so longText
				// ends at 16 × 4^4 = 4096 characters.
				string longText = "longlonglonglong";
				longText = longText + longText + longText + longText;
				longText = longText + longText + longText + longText;
				longText = longText + longText + longText + longText;
				longText = longText + longText + longText + longText;
				string[] samples = new string[] { "abc", "ab?c", "XYZ", longText };
				for (int sampleIndex = 0; sampleIndex < samples.Length; sampleIndex++)
				{
					string sample = samples[sampleIndex];
					string shown = sample;
					// Only the printed label is cut: the long sample shows as its first 16
					// characters plus "...", while the full text is still converted.
					if (sample.Length > 16)
					{
						shown = shown.Substring(0, 16) + "...";
					}
					java.lang.System.@out.println("testing " + charSet + " against <" + shown + ">");
					bool passed = true;
					try
					{
						// The replacement variants run first; their output, replaced, must then
						// come back unchanged through a strict convert and toString.
						byte[] bytes = charSet.convertWithReplacement(sample);
						string replaced = charSet.toStringWithReplacement(bytes, 0, bytes.Length);
						bytes = charSet.convert(replaced);
						string roundTrip = charSet.toString(bytes, 0, bytes.Length);
						if (!replaced.Equals(roundTrip))
						{
							java.lang.System.@out.println("    FAILED roundTrip " + roundTrip);
							passed = false;
						}
						// For a lossy set, a strict conversion of the raw sample may throw
						// SQLException, which is accepted silently, or succeed and be compared
						// with the replacement round trip; that mismatch is printed but leaves
						// passed set.
						if (charSet.isLossyFrom(unicode))
						{
							try
							{
								byte[] strictBytes = charSet.convert(sample);
								string strictText = charSet.toString(strictBytes, 0, strictBytes.Length);
								if (!strictText.Equals(roundTrip))
								{
									java.lang.System.@out.println("    FAILED roundtrip, no throw");
								}
							}
							catch (java.sql.SQLException)
							{
							}
						}
						else
						{
							// For a set not lossy from 871, the text must come back exactly, and
							// transcoding 871 bytes through convert(CharacterSet, ...) must also
							// give the sample.
							if (!roundTrip.Equals(sample))
							{
								java.lang.System.@out.println("    FAILED roundTrip " + roundTrip);
								passed = false;
							}
							byte[] unicodeBytes = unicode.convert(sample);
							byte[] converted = charSet.convert(unicode, unicodeBytes, 0, unicodeBytes.Length);
							string convertedText = charSet.toString(converted, 0, converted.Length);
							if (!convertedText.Equals(sample))
							{
								java.lang.System.@out.println("    FAILED withoutReplacement " + convertedText);
								passed = false;
							}
						}
					}
					catch (java.lang.Exception ex)
					{
						// An exception from any step ends this sample's checks with a FAILED line
						// carrying its text.
						java.lang.System.@out.println("    FAILED with Exception " + ex.toString());
					}
					if (passed)
					{
						// LOSSY marks sets for which isLossyFrom(unicode) held, so only the weaker
						// checks ran.
						java.lang.System.@out.println("    PASSED " + (charSet.isLossyFrom(unicode) ? "LOSSY" : ""));
					}
				}
			}
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Converter behavior that ignores failures: both onFailConversion overloads return without
	/// doing anything, so a failure report never raises an exception here.
	/// </summary>
	[InnerClass(null, Modifiers.Static)]
	[SourceFile("CharacterSet.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class ReplacementConverterBehavior : CharacterSet.CharacterConverterBehavior
	{
		[LineNumberTable(2791)]
		internal ReplacementConverterBehavior(string name) : base(name)
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void onFailConversion()
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void onFailConversion(char c)
		{
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Base for converter-backed sets: each instance wraps one CharacterConverters table,
	/// m_converter, and forwards string conversions to it; subclasses add byte-level decode and
	/// encode.
	/// </summary>
	public abstract class CharacterSetWithConverter : CharacterSet
	{
		[LineNumberTable(180)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override byte[] convert(string str)
		{
			// Strict direction: unlike convertWithReplacement, this is declared to throw
			// SQLException.
			return m_converter.toOracleString(str);
		}

		[LineNumberTable(new byte[]
		{
			30,
			137,
			103
		})]
		internal CharacterSetWithConverter(int id, oracle.sql.converter.CharacterConverters converters) : base(id)
		{
			m_converter = converters;
		}

		[LineNumberTable(new byte[]
		{
			42,
			140,
			131,
			226,
			69,
			130,
			171,
			226,
			69,
			171,
			162,
			171,
			162,
			172,
			163,
			172,
			163,
			172,
			163,
			172,
			163,
			172,
			195
		})]
		internal static CharacterSet getInstance(int id)
		{
			// A null table means the id is unknown here; CharacterSetFactoryThin then falls back
			// to CharacterSetUnknown.
			oracle.sql.converter.CharacterConverters characterConverters = ccFactory.make(id);
			if (characterConverters == null)
			{
				return null;
			}
			CharacterSet characterSet;
			// Each subclass getInstance tests the converter's group id and the first non-null
			// result wins, e.g. group 0 gives CharacterSet1Byte, 4 gives CharacterSetSJIS, 1 gives
			// CharacterSet12Byte; CharacterSetLCFixed's result is returned as is, null included.
			if ((characterSet = CharacterSet1Byte.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSetSJIS.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSetShift.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSet2ByteFixed.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSetGB18030.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSet12Byte.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSetJAEUC.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			if ((characterSet = CharacterSetZHTEUC.getInstance(id, characterConverters)) != null)
			{
				return characterSet;
			}
			return CharacterSetLCFixed.getInstance(id, characterConverters);
		}

		[LineNumberTable(159)]
		public override bool isLossyFrom(CharacterSet cs)
		{
			// Compares only ids, so every other id counts as lossy; isConvertibleFrom below is
			// exactly its negation.
			return cs.getOracleId() != getOracleId();
		}

		[LineNumberTable(164)]
		public override bool isConvertibleFrom(CharacterSet cs)
		{
			return cs.getOracleId() == getOracleId();
		}

		[LineNumberTable(169)]
		public override string toStringWithReplacement(byte[] barr, int i1, int i2)
		{
			return m_converter.toUnicodeStringWithReplacement(barr, i1, i2);
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(175)]
		public override string toString(byte[] barr, int i1, int i2)
		{
			return m_converter.toUnicodeString(barr, i1, i2);
		}

		[LineNumberTable(185)]
		public override byte[] convertWithReplacement(string str)
		{
			return m_converter.toOracleStringWithReplacement(str);
		}

		[LineNumberTable(new byte[]
		{
			160,
			77,
			142,
			204
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override byte[] convert(CharacterSet cs, byte[] barr, int i1, int i2)
		{
			// The same id means the bytes are already in this encoding and go to useOrCopy
			// unconverted; otherwise they are decoded with cs's strict toString and re-encoded
			// with this set's strict convert, either of which may raise SQLException.
			if (cs.getOracleId() == getOracleId())
			{
				return CharacterSet.useOrCopy(barr, i1, i2);
			}
			return convert(cs.toString(barr, i1, i2));
		}

		[LineNumberTable(67)]
		static CharacterSetWithConverter()
		{
			// Runs once when the class initializes; since ccFactory is public and not readonly,
			// assigning another factory such as CharacterConverterFactoryOGS changes the tables
			// that later getInstance calls use.
			ccFactory = new oracle.sql.converter.CharacterConverterFactoryJDBC();
		}

		public static oracle.sql.converter.CharacterConverterFactory ccFactory;

		/// <summary>
		/// Set in the constructor and used by every conversion method above.
		/// </summary>
		internal oracle.sql.converter.CharacterConverters m_converter;

	}
}

namespace oracle.sql.converter
{
	/// <summary>
	/// Source of CharacterConverters per id; CharacterSetWithConverter.getInstance treats a null
	/// result as an unknown id.
	/// </summary>
	public abstract class CharacterConverterFactory
	{
		[LineNumberTable(43)]
		public CharacterConverterFactory()
		{
		}

		public abstract CharacterConverters make(int i);
	}
}

namespace oracle.sql.converter
{
	public class CharacterConverterFactoryOGS : CharacterConverterFactory
	{
		[LineNumberTable(46)]
		public CharacterConverterFactoryOGS()
		{
		}

		[LineNumberTable(48)]
		public override CharacterConverters make(int i)
		{
			return oracle.i18n.text.converter.CharacterConverterOGS.getInstance(i);
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Overrides nothing, so it maps ids exactly as CharacterSetFactoryThin does.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class CharacterSetFactoryDefault : CharacterSetFactoryThin
	{
		[LineNumberTable(44)]
		internal CharacterSetFactoryDefault()
		{
		}
	}
}

namespace oracle.sql
{
	internal class CharacterSetFactoryThin : CharacterSetFactory
	{
		[LineNumberTable(75)]
		internal CharacterSetFactoryThin()
		{
		}

		[LineNumberTable(new byte[]
		{
			36,
			196,
			228,
			75,
			136,
			137,
			144,
			137,
			136,
			137,
			136,
			137,
			136,
			201,
			135,
			131,
			194
		})]
		public override CharacterSet make(int id)
		{
			// Order: -1 becomes 31, then ids 2000, 870/871, 873, 872 and 2002 get dedicated
			// Unicode classes, then converter tables are tried, and what is left becomes
			// CharacterSetUnknown, so the result is never null; make(-1) thus ends in
			// CharacterSetWithConverter.getInstance(31).
			if (id == -1)
			{
				id = 31;
			}
			if (id == 2000)
			{
				return new CharacterSetAL16UTF16(id);
			}
			if (id == 870 || id == 871)
			{
				return new CharacterSetUTF(id);
			}
			if (id == 873)
			{
				return new CharacterSetAL32UTF8(id);
			}
			if (id == 872)
			{
				return new CharacterSetUTFE(id);
			}
			if (id == 2002)
			{
				return new CharacterSetAL16UTF16LE(id);
			}
			CharacterSet characterSet = CharacterSetWithConverter.getInstance(id);
			if (characterSet != null)
			{
				return characterSet;
			}
			return new CharacterSetUnknown(id);
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Cursor over a byte range that CharacterSet.decode advances by one character per
	/// nextCharacter call; next is the read position and end is exclusive.
	/// </summary>
	public sealed class CharacterWalker
	{
		internal CharacterSet charSet;

		internal byte[] bytes;

		internal int next;

		internal int end;

		internal int shiftstate;

		[LineNumberTable(new byte[]
		{
			58,
			104,
			103,
			103,
			103,
			138,
			137,
			167,
			138,
			136
		})]
		public CharacterWalker(CharacterSet cs, byte[] barr, int i1, int i2)
		{
			charSet = cs;
			bytes = barr;
			next = i1;
			// end is computed from the unclamped i1 before next is raised to 0, so i1 = -2, i2 = 5
			// gives next 0 and end 3; a 4-byte array with i1 1, i2 10 has end capped at 4.
			end = i1 + i2;
			if (next < 0)
			{
				next = 0;
			}
			if (end > barr.Length)
			{
				end = barr.Length;
			}
		}

		[LineNumberTable(new byte[]
		{
			87,
			159,
			3,
			129
		})]
		[Throws(new string[]
		{
			"java.util.NoSuchElementException"
		})]
		public int nextCharacter()
		{
			try
			{
				// Decode errors are rethrown as NoSuchElementException carrying the same message,
				// so callers see one exception type.
				return charSet.decode(this);
			}
			catch (java.sql.SQLException ex)
			{
				throw new java.util.NoSuchElementException(ex.getMessage());
			}
		}

		public bool hasMoreCharacters()
		{
			return next < end;
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Converter behavior that reports failures: the no-argument overload always raises database
	/// error 55, the char overload only for U+FFFD.
	/// </summary>
	[InnerClass(null, Modifiers.Static)]
	[Modifiers(Modifiers.Super)]
	[SourceFile("CharacterSet.java")]
	internal sealed class ReportErrorConverterBehavior : CharacterSet.CharacterConverterBehavior
	{
		[LineNumberTable(2771)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal ReportErrorConverterBehavior(string name) : base(name)
		{
		}

		[LineNumberTable(new byte[]
		{
			170,
			94,
			103
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void onFailConversion()
		{
			oracle.jdbc.driver.DatabaseError.throwSqlException(55);
		}

		[LineNumberTable(new byte[]
		{
			156,
			217,
			131,
			136,
			135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override void onFailConversion(char c)
		{
			int code = c;
			// 65533 is U+FFFD, the Unicode replacement character; any other char returns normally.
			if (code == 65533)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(55);
			}
		}
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Layout for converters in group 1: bytes 0–127 are single characters and any higher byte
	/// leads a two-byte code.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class CharacterSet12Byte : CharacterSetWithConverter
	{
		[LineNumberTable(new byte[]
		{
			40,
			137,
			202
		})]
		internal static CharacterSet12Byte getInstance(int id, oracle.sql.converter.CharacterConverters converters)
		{
			if (converters.getGroupId() == 1)
			{
				return new CharacterSet12Byte(id, converters);
			}
			return null;
		}

		[LineNumberTable(new byte[]
		{
			31,
			104
		})]
		internal CharacterSet12Byte(int id, oracle.sql.converter.CharacterConverters converters) : base(id, converters)
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			52,
			142,
			142,
			197,
			143,
			114,
			208,
			208
		})]
		internal override int decode(CharacterWalker walker)
		{
			// A C# byte is unsigned, so ch lies in 0–255 and the MAX_7BIT test selects lead bytes
			// 128–255.
			int ch = (int)walker.bytes[walker.next];
			walker.next++;
			if (ch > MAX_7BIT)
			{
				// The trail byte must exist in the array; a lead byte at the last index throws
				// SQLException, which nextCharacter turns into NoSuchElementException.
				if (walker.bytes.Length > walker.next)
				{
					// The trail byte is read as unsigned, so lead 0x81 with trail 0x40 gives
					// 0x8140 and with trail 0xA1 gives 0x81A1.
					ch = (ch << 8 | (int)walker.bytes[walker.next]);
					walker.next++;
				}
				else
				{
					throw new java.sql.SQLException("destination too small");
				}
			}
			return ch;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			76,
			98,
			130,
			136,
			101,
			231,
			70,
			135,
			132,
			127,
			8,
			135
		})]
		internal override void encode(CharacterBuffer buffer, int ch)
		{
			int shift = 0;
			int count = 1;
			// Counts how many bytes the value needs: ch 0x8140 stops at shift 8 with count 2, so
			// the write loop below emits 0x81 and 0x40.
			while (ch >> (shift + 8) != 0)
			{
				shift = (short)(shift + 8);
				count = (short)(count + 1);
			}
			// need gets the full count before any byte is written; the loop below then writes from
			// the highest byte down, so 0x41 gives one byte and 0x8140 gives 0x81, 0x40.
			CharacterSet.need(buffer, count);
			while (shift >= 0)
			{
				buffer.bytes[buffer.next++] = (byte)(ch >> shift & 255);
				shift = (short)(shift - 8);
			}
		}

		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverter12Byte";

		/// <summary>
		/// Highest byte value that decode returns as a complete single-byte character.
		/// </summary>
		internal const int MAX_7BIT = 127;

		internal static java.lang.Class m_charConvSuperclass;
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Layout for converters in group 0: every byte is one character code 0–255.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class CharacterSet1Byte : CharacterSetWithConverter
	{
		[LineNumberTable(new byte[]
		{
			37,
			136,
			202
		})]
		internal static CharacterSet1Byte getInstance(int id, oracle.sql.converter.CharacterConverters converters)
		{
			if (converters.getGroupId() == 0)
			{
				return new CharacterSet1Byte(id, converters);
			}
			return null;
		}

		[LineNumberTable(new byte[]
		{
			28,
			104
		})]
		internal CharacterSet1Byte(int id, oracle.sql.converter.CharacterConverters converters) : base(id, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			49,
			142,
			142
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override int decode(CharacterWalker walker)
		{
			// No lead-byte or bounds check: each call consumes exactly one byte.
			int result = (int)walker.bytes[walker.next];
			walker.next++;
			return result;
		}

		[LineNumberTable(new byte[]
		{
			58,
			135,
			136,
			111,
			142
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void encode(CharacterBuffer buffer, int ch)
		{
			// One byte is requested even when nothing is written: a ch of 256 or more is dropped
			// and next stays unchanged.
			CharacterSet.need(buffer, 1);
			if (ch < 256)
			{
				buffer.bytes[buffer.next] = (byte)ch;
				buffer.next++;
			}
		}

		[LineNumberTable(122)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override int toCharWithReplacement(byte[] bytes, int offset, char[] chars, int charOffset, int count)
		{
			// Forwards to m_converter.toUnicodeChars with the same offsets and count.
			return m_converter.toUnicodeChars(bytes, offset, chars, charOffset, count);
		}

		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverter1Byte";

		internal static java.lang.Class m_charConvSuperclass;
	}
}

namespace oracle.sql
{
	/// <summary>
	/// Layout for converters in group 4: bytes 0–127 and 161–223 stand alone, every other byte
	/// leads a two-byte code.
	/// </summary>
	[Modifiers(Modifiers.Super)]
	internal sealed class CharacterSetSJIS : oracle.sql.CharacterSetWithConverter
	{
		[LineNumberTable(new byte[]
		{
			39,
			137,
			202
		})]
		internal static CharacterSetSJIS getInstance(int id, oracle.sql.converter.CharacterConverters converters)
		{
			if (converters.getGroupId() == 4)
			{
				return new CharacterSetSJIS(id, converters);
			}
			return null;
		}

		[LineNumberTable(new byte[]
		{
			30,
			104
		})]
		internal CharacterSetSJIS(int id, oracle.sql.converter.CharacterConverters converters) : base(id, converters)
		{
		}

		[LineNumberTable(new byte[]
		{
			51,
			142,
			142,
			213,
			143,
			114,
			208,
			208
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override int decode(CharacterWalker walker)
		{
			int ch = (int)walker.bytes[walker.next];
			walker.next++;
			// Example: 0x41 and 0xB1 (177) stand alone, while 0x81 (129), 0xA0 (160) and 0xE0
			// (224) take the next byte as trail.
			if (ch > MAX_8BIT_SB || (ch > MAX_7BIT && ch < MIN_8BIT_SB))
			{
				if (walker.bytes.Length > walker.next)
				{
					// As in CharacterSet12Byte, the trail byte is read as unsigned.
					ch = (ch << 8 | (int)walker.bytes[walker.next]);
					walker.next++;
				}
				else
				{
					throw new java.sql.SQLException("destination too small");
				}
			}
			return ch;
		}

		[LineNumberTable(new byte[]
		{
			75,
			98,
			130,
			136,
			101,
			231,
			70,
			135,
			132,
			127,
			8,
			135
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override void encode(CharacterBuffer buffer, int ch)
		{
			int shift = 0;
			int count = 1;
			// The loop stops after at most four bytes, so it also ends for a negative ch.
			while (shift < 24 && ch >> (shift + 8) != 0)
			{
				shift = (short)(shift + 8);
				count = (short)(count + 1);
			}
			// Example: ch 0x829F stops at shift 8 with count 2, so 0x82 then 0x9F are written; ch
			// 0xB1 writes one byte.
			CharacterSet.need(buffer, count);
			while (shift >= 0)
			{
				buffer.bytes[buffer.next++] = (byte)(ch >> shift & 255);
				shift = (short)(shift - 8);
			}
		}

		internal const string CHAR_CONV_SUPERCLASS_NAME = "oracle.sql.converter.CharacterConverterSJIS";

		internal const short MAX_7BIT = 127;

		/// <summary>
		/// Bounds, inclusive, of the range 161–223 that decode treats as single 8-bit characters.
		/// </summary>
		internal const short MIN_8BIT_SB = 161;

		internal const short MAX_8BIT_SB = 223;

		internal static java.lang.Class m_charConvSuperclass;
	}
}
