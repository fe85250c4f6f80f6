/*
 * Converts between Java strings and ISO-2022-JP bytes, using EUC-JP as the in-between form.
 * Decoding splits the input at ESC (27) bytes and classifies each escape into one of four modes.
 * It re-encodes each run as an EUC-JP bucket in a Vector, joins the buckets, and decodes the
 * result with the EUCJP charset. Encoding goes the other way: it encodes the string with the
 * JA16EUC charset named in the code and walks the bytes by lead byte. It emits an escape only when
 * the mode changes and packs the output into 200-byte buckets. A CharacterConverterBehavior passed
 * down to every helper decides what happens at each bad byte.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using java.nio.charset;

namespace oracle.i18n.text
{
	[SourceFile("OraCharsetISO2022JP.java")]
	public class OraCharsetISO2022JP : OraCharset
	{
		/// <summary>
		/// Strategy for bytes that cannot be converted. Helpers call onFailConversion with the
		/// offending offset. If that throws MalformedInputException the conversion stops; otherwise
		/// the helper carries on with a substitute byte.
		/// </summary>
		[SourceFile("OraCharsetISO2022JP.java")]
		[InnerClass(null, Modifiers.Private | Modifiers.Static | Modifiers.Abstract)]
		internal abstract class CharacterConverterBehavior : java.lang.Object
		{
			[LineNumberTable(new byte[] {
				161, 164, 102
			})]
			public CharacterConverterBehavior()
				: base()
			{
			}

			/// <summary>
			/// Used by toString and convert, which turn any Java exception into SQLException.
			/// </summary>
			[Modifiers(Modifiers.Public | Modifiers.Final | Modifiers.Static)]
			public static CharacterConverterBehavior REPORT_ERROR;

			/// <summary>
			/// Used by the WithReplacement entry points, which turn any Java exception into an
			/// empty result.
			/// </summary>
			[Modifiers(Modifiers.Public | Modifiers.Final | Modifiers.Static)]
			public static CharacterConverterBehavior REPLACEMENT;

			[ThrowsAttribute(new string[] {
				"java.nio.charset.MalformedInputException"
			})]
			public abstract void onFailConversion(int offset);

			[LineNumberTable(new byte[] {
				161, 171, 234, 74
			})]
			static CharacterConverterBehavior()
			{
				// Both instances are created once and shared by every conversion; their classes
				// define the failure handling.
				REPORT_ERROR = new adh();
				REPLACEMENT = new adi();
			}
		}

		internal const byte REPLACEMENT_CHAR_IN_BYTE = 63;

		/// <summary>
		/// The one-byte replacement array given to every encoder from newEncoder; it is filled in
		/// by the static constructor.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] REPLACEMENT_CHAR_IN_BYTES;

		/// <summary>
		/// The mode numbers 0 to 3 must agree across checkEscpSeq, convertToEUCJP and insertEscSeq.
		/// </summary>
		internal const int ASCII_JISROMAN = 0;

		internal const int JISX0208 = 1;

		internal const int JISX0212 = 2;

		internal const int HALF_WIDTH_KATAKANA = 3;

		/// <summary>
		/// Size of each output bucket in JavaCharsToISO2022JP; the final copy loop relies on every
		/// bucket but the last being full.
		/// </summary>
		internal const int BUCKETSIZE = 200;

		[LineNumberTable(new byte[] { 3, 104 })]
		internal OraCharsetISO2022JP(string name, int oracleId)
			: base(name, oracleId)
		{
		}

		/// <summary>
		/// Bytes before the first escape are treated as mode 0. Each later run, from one escape to
		/// the next, is converted under the mode its escape selects, skipping the 3- or 4-byte
		/// escape itself. Example: ESC $ B 0x30 0x21 gives nextEsc 0, no later escape so nextEsc
		/// becomes 5, mode 1, and bytes 3..4 become EUC 0xB0 0xA1.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.nio.charset.MalformedInputException" })]
		[LineNumberTable(new byte[] {
			160, 151, 98, 98, 98, 98,
			102, 162, 168, 138, 133, 116,
			132, 100, 148, 230, 69, 99,
			173, 133, 100, 162, 138, 142,
			103, 188, 133, 106, 252, 70,
			237, 69, 104, 142, 150, 21,
			12, 232, 74, 159, 9, 161,
			104
		})]
		private string ISO2022JPToJavaChars(byte[] b, int offset, int len, CharacterConverterBehavior behaviour)
		{
			int escPos = offset;
			bool done = false;
			int total = 0;
			int outIndex = 0;
			java.util.Vector vector = new java.util.Vector(0);
			int nextEsc = getNextEscpSeq(b, escPos);
			// With no escape at all, the whole array is converted as mode 0 and the loop is
			// skipped.
			if (nextEsc == -1)
			{
				total += convertToEUCJP(b, vector, 0, b.Length - 1, 0, behaviour);
				done = true;
			}
			else if (nextEsc != 0)
			{
				// Converts the text that comes before the first escape.
				total += convertToEUCJP(b, vector, 0, nextEsc - 1, 0, behaviour);
			}
			while (!done)
			{
				escPos = nextEsc;
				// Searching from nextEsc + 1 steps past the ESC byte just found.
				nextEsc = getNextEscpSeq(b, nextEsc + 1);
				if (nextEsc == -1)
				{
					// The last run extends to the end of the array.
					nextEsc = b.Length;
					done = true;
				}
				int mode = checkEscpSeq(b, escPos);
				switch (mode)
				{
				case 0:
				case 1:
				case 3:
					// An escape directly followed by another escape or by the end has an empty
					// run; it is skipped because convertToEUCJP throws on an empty range.
					if (escPos + 3 != nextEsc)
					{
						total += convertToEUCJP(b, vector, escPos + 3, nextEsc - 1, mode, behaviour);
					}
					break;
				case 2:
					if (escPos + 4 != nextEsc)
					{
						total += convertToEUCJP(b, vector, escPos + 4, nextEsc - 1, mode, behaviour);
					}
					break;
				default:
					// For an unknown escape, no bytes up to the next escape are converted.
					behaviour.onFailConversion(escPos);
					break;
				}
			}
			// total is the sum of all bucket lengths, so outIndex ends exactly at the end of
			// eucBytes.
			byte[] eucBytes = new byte[total];
			for (int i = 0; i < vector.size(); i++)
			{
				byte[] bucket = (byte[])vector.elementAt(i);
				for (int j = 0; j < bucket.Length; j++)
				{
					eucBytes[outIndex] = bucket[j];
					outIndex++;
				}
			}
			try
			{
				return java.lang.String.newhelper(eucBytes, "EUCJP");
			}
			catch (global::System.Exception ex)
			{
				// Only Java exceptions are absorbed here; any other exception is rethrown.
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
			// A failed EUC-JP decode is reported at offset 0; if the behavior does not throw, an
			// empty string is returned.
			behaviour.onFailConversion(0);
			return java.lang.String.newhelper("");
		}

		/// <summary>
		/// Linear scan for the next ESC byte at or after offset; returns -1 when none remains.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			50, 133, 103, 226, 61, 231,
			69
		})]
		private int getNextEscpSeq(byte[] b, int offset)
		{
			while (offset < b.Length)
			{
				if (b[offset] == 27)
				{
					return offset;
				}
				offset++;
			}
			return -1;
		}

		/// <summary>
		/// Converts the inclusive range b_start..b_end into one new EUC-JP bucket appended to vect
		/// and returns that bucket's length for the caller's total. An empty range throws
		/// MalformedInputException(b_start).
		/// </summary>
		[ThrowsAttribute(new string[] { "java.nio.charset.MalformedInputException" })]
		[LineNumberTable(new byte[] {
			63, 100, 162, 101, 140, 220,
			108, 104, 135, 138, 220, 111,
			170, 240, 54, 235, 80, 177,
			102, 200, 108, 104, 135, 138,
			174, 143, 202, 247, 53, 235,
			81, 177, 198, 124, 104, 151,
			138, 110, 147, 174, 143, 170,
			247, 51, 238, 83, 110, 104,
			137, 138, 110, 147, 174, 143,
			202, 247, 50, 238, 85
		})]
		private int convertToEUCJP(byte[] byte_string, java.util.Vector vect, int b_start, int b_end, int mode, CharacterConverterBehavior behaviour)
		{
			int result = 0;
			if (b_end < b_start)
			{
				throw new java.nio.charset.MalformedInputException(b_start);
			}
			switch (mode)
			{
			case 0:
			{
				byte[] array = new byte[b_end - b_start + 1];
				vect.add(array);
				result = b_end - b_start + 1;
				int pos = 0;
				for (int j = b_start; j <= b_end; j++)
				{
					// Mode 0 keeps printable ASCII plus LF and CR; any other byte becomes '?' and
					// is reported.
					if ((byte_string[j] >= 32 && byte_string[j] <= 126) || byte_string[j] == 10 || byte_string[j] == 13)
					{
						array[pos++] = byte_string[j];
					}
					else
					{
						array[pos++] = 63;
						behaviour.onFailConversion(j);
					}
				}
				break;
			}
			case 1:
			{
				// A zero remainder means an odd byte count, so the trailing byte is dropped to
				// keep whole pairs. Example: start 3, end 5 gives 3 bytes, and end becomes 4.
				if ((b_end - b_start) % 2 == 0)
				{
					b_end--;
					behaviour.onFailConversion(b_start);
				}
				byte[] array = new byte[b_end - b_start + 1];
				vect.add(array);
				result = b_end - b_start + 1;
				int pos = 0;
				for (int m = b_start; m <= b_end; m++)
				{
					if (byte_string[m] >= 33 && byte_string[m] <= 126)
					{
						// Setting the high bit maps the JIS range 0x21-0x7E onto EUC 0xA1-0xFE;
						// for example 0x30 becomes 0xB0.
						array[pos++] = (byte)(byte_string[m] | 128);
					}
					else
					{
						array[pos++] = 191;
						behaviour.onFailConversion(m);
					}
				}
				break;
			}
			case 2:
			{
				if ((b_end - b_start) % 2 == 0)
				{
					b_end--;
				}
				// Each pair gets a 143 prefix, so the output is 3 bytes per 2 input bytes.
				// Example: 4 input bytes give 6 output bytes.
				byte[] array = new byte[(int)((b_end - b_start + 1) * 1.5)];
				vect.add(array);
				result = (int)((b_end - b_start + 1) * 1.5);
				int pos = 0;
				for (int k = b_start; k <= b_end; k++)
				{
					// pos % 3 == 0 marks the start of each three-byte output group.
					if (pos % 3 == 0)
					{
						array[pos++] = 143;
					}
					if (byte_string[k] >= 33 && byte_string[k] <= 126)
					{
						array[pos++] = (byte)(byte_string[k] | 128);
					}
					else
					{
						array[pos++] = 191;
						behaviour.onFailConversion(k);
					}
				}
				break;
			}
			case 3:
			{
				// Each half-width byte gets a 142 prefix, which doubles the length. Example: 0x31
				// becomes 142, 0xB1.
				byte[] array = new byte[(b_end - b_start + 1) * 2];
				vect.add(array);
				result = (b_end - b_start + 1) * 2;
				int pos = 0;
				for (int k = b_start; k <= b_end; k++)
				{
					if (pos % 2 == 0)
					{
						array[pos++] = 142;
					}
					if (byte_string[k] >= 33 && byte_string[k] <= 126)
					{
						array[pos++] = (byte)(byte_string[k] | 128);
					}
					else
					{
						array[pos++] = 191;
						behaviour.onFailConversion(k);
					}
				}
				break;
			}
			}
			return result;
		}

		/// <summary>
		/// Reads the bytes after ESC. "(" then "B" or "J" gives 0, "(" then "I" gives 3, "$" then
		/// "@" or "B" gives 1, and "$ ( D" gives 2. Anything else, or fewer than two following
		/// bytes, gives -1.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.nio.charset.MalformedInputException" })]
		[LineNumberTable(new byte[] {
			160, 123, 103, 130, 169, 114,
			98, 105, 130, 169, 114, 130,
			114, 130
		})]
		private int checkEscpSeq(byte[] b, int offset)
		{
			if (offset + 2 >= b.Length)
			{
				return -1;
			}
			if (b[offset + 1] == 40)
			{
				if (b[offset + 2] == 66 || b[offset + 2] == 74)
				{
					return 0;
				}
				if (b[offset + 2] == 73)
				{
					return 3;
				}
			}
			else if (b[offset + 1] == 36)
			{
				if (b[offset + 2] == 64 || b[offset + 2] == 66)
				{
					return 1;
				}
				if (b[offset + 2] == 40 && b[offset + 3] == 68)
				{
					return 2;
				}
			}
			return -1;
		}

		/// <summary>
		/// Classifies each EUC byte by its lead byte. ASCII, LF and CR are one byte; 161-254 starts
		/// a two-byte pair with the high bits cleared; 142 starts a half-width katakana byte; 143
		/// starts a three-byte sequence whose last two bytes are kept. mode tracks the current set,
		/// and total counts every byte written, escapes included.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.nio.charset.MalformedInputException" })]
		[LineNumberTable(new byte[] {
			161, 50, 98, 109, 104, 130,
			108, 234, 69, 223, 3, 226,
			61, 97, 103, 167, 139, 191,
			1, 195, 131, 106, 132, 162,
			118, 100, 137, 150, 132, 106,
			98, 164, 159, 8, 100, 137,
			136, 132, 106, 98, 164, 188,
			100, 137, 139, 132, 106, 98,
			164, 159, 10, 100, 233, 69,
			103, 233, 70, 99, 106, 196,
			104, 145, 127, 7, 137, 22,
			238, 61, 235, 72
		})]
		private byte[] JavaCharsToISO2022JP(string str_bytes, CharacterConverterBehavior behaviour)
		{
			int mode = -1;
			int bucketIndex = 0;
			int idx = 0;
			int total = 0;
			int outIndex = 0;
			java.util.Vector vector = new java.util.Vector(0);
			// The first bucket is allocated up front so insertToBucket always has a last element
			// to write into.
			byte[] value = new byte[BUCKETSIZE];
			vector.add(value);
			byte[] eucBytes;
			try
			{
				eucBytes = java.lang.String.instancehelper_getBytes(str_bytes, "X-ORACLE-JA16EUC");
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				behaviour.onFailConversion(idx);
				return new byte[0];
			}
			idx = 0;
			while (idx < eucBytes.Length)
			{
				if ((eucBytes[idx] >= 32 && eucBytes[idx] <= 126) || eucBytes[idx] == 10 || eucBytes[idx] == 13)
				{
					if (mode != 0)
					{
						// mode starts at -1, so an ASCII byte at index 0 sets mode 0 without
						// writing an escape.
						if (idx != 0)
						{
							bucketIndex = insertEscSeq(bucketIndex, vector, 0);
							total += 3;
						}
						mode = 0;
					}
					bucketIndex = insertToBucket(bucketIndex, vector, new byte[1]
					{
						eucBytes[idx]
					});
					idx++;
					total++;
					continue;
				}
				if (eucBytes[idx] >= 161 && eucBytes[idx] <= 254)
				{
					if (mode != 1)
					{
						bucketIndex = insertEscSeq(bucketIndex, vector, 1);
						mode = 1;
						total += 3;
					}
					bucketIndex = insertToBucket(bucketIndex, vector, new byte[2]
					{
						(byte)(eucBytes[idx] & 127),
						(byte)(eucBytes[idx + 1] & 127)
					});
					idx += 2;
					total += 2;
					continue;
				}
				if (eucBytes[idx] == 142)
				{
					if (mode != 3)
					{
						bucketIndex = insertEscSeq(bucketIndex, vector, 3);
						mode = 3;
						total += 3;
					}
					bucketIndex = insertToBucket(bucketIndex, vector, new byte[1] { (byte)(eucBytes[idx + 1] & 127) });
					idx += 2;
					total++;
					continue;
				}
				if (eucBytes[idx] == 143)
				{
					if (mode != 2)
					{
						bucketIndex = insertEscSeq(bucketIndex, vector, 2);
						mode = 2;
						total += 4;
					}
					bucketIndex = insertToBucket(bucketIndex, vector, new byte[2]
					{
						(byte)(eucBytes[idx + 1] & 127),
						(byte)(eucBytes[idx + 2] & 127)
					});
					idx += 3;
					total += 2;
					continue;
				}
				// Any other lead byte is reported and skipped on its own.
				behaviour.onFailConversion(idx);
				idx++;
			}
			// Output always ends in mode 0, which appends ESC ( B when needed.
			if (mode != 0)
			{
				insertEscSeq(bucketIndex, vector, 0);
				total += 3;
			}
			byte[] result = new byte[total];
			for (int i = 0; i < vector.size(); i++)
			{
				// A full 200 bytes are copied while at least 200 remain, otherwise total % 200.
				// Example: total 450 copies 200, 200, then 50.
				int count = ((total - outIndex) / BUCKETSIZE > 0) ? BUCKETSIZE : (total % BUCKETSIZE);
				byte[] bucket = (byte[])vector.elementAt(i);
				for (int j = 0; j < count; j++)
				{
					result[outIndex] = bucket[j];
					outIndex++;
				}
			}
			return result;
		}

		/// <summary>
		/// Appends strToAdd to the last bucket starting at bucketSize_idx and returns the new fill
		/// index. On overflow it opens a new bucket in the middle of the copy, so a character may
		/// straddle two buckets. Example: index 199 with 2 bytes writes slot 199, then slot 0 of a
		/// new bucket, and returns 1.
		/// </summary>
		[LineNumberTable(new byte[] {
			161, 7, 141, 138, 136, 107,
			104, 131, 240, 56, 235, 77,
			135, 16, 235, 69
		})]
		private static int insertToBucket(int bucketSize_idx, java.util.Vector vect, byte[] strToAdd)
		{
			if (bucketSize_idx + strToAdd.Length - 1 >= BUCKETSIZE)
			{
				for (int i = 0; i < strToAdd.Length; i++)
				{
					if (bucketSize_idx >= BUCKETSIZE)
					{
						byte[] value = new byte[BUCKETSIZE];
						vect.add(value);
						bucketSize_idx = 0;
					}
					((byte[])vect.lastElement())[bucketSize_idx++] = strToAdd[i];
				}
				return bucketSize_idx;
			}
			// Fast path for when everything fits in the current bucket.
			for (int j = 0; j < strToAdd.Length; j++)
			{
				((byte[])vect.lastElement())[bucketSize_idx++] = strToAdd[j];
			}
			return bucketSize_idx;
		}

		/// <summary>
		/// Writes the escape for mode (3 bytes, or 4 for mode 2), matching the counts callers add
		/// to total.
		/// </summary>
		[LineNumberTable(new byte[] {
			161, 33, 98, 99, 120, 100,
			120, 100, 125, 100, 150
		})]
		private static int insertEscSeq(int bucketSize_idx, java.util.Vector vect, int mode)
		{
			byte[] strToAdd = null;
			if (mode == 0)
			{
				strToAdd = new byte[3] { 27, 40, 66 };
			}
			else if (mode == 1)
			{
				strToAdd = new byte[3] { 27, 36, 66 };
			}
			else if (mode == 2)
			{
				strToAdd = new byte[4] { 27, 36, 40, 68 };
			}
			else if (mode == 3)
			{
				strToAdd = new byte[3] { 27, 40, 73 };
			}
			return insertToBucket(bucketSize_idx, vect, strToAdd);
		}

		[LineNumberTable(58)]
		public override CharsetDecoder newDecoder()
		{
			return new OraCharsetDecoder(this, 0.5f, 1f);
		}

		[LineNumberTable(63)]
		public override CharsetEncoder newEncoder()
		{
			return new OraCharsetEncoder(this, 10f, 10f, REPLACEMENT_CHAR_IN_BYTES);
		}

		/// <summary>
		/// Any Java exception from decoding becomes SQLException with code 17154.
		/// </summary>
		[LineNumberTable(new byte[] {
			21, 191, 8, 129
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override string toString(byte[] barr, int i1, int i2)
		{
			try
			{
				return ISO2022JPToJavaChars(barr, i1, i2, CharacterConverterBehavior.REPORT_ERROR);
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				throw new java.sql.SQLException(oracle.i18n.text.converter.GDKMessage.getORAMessage(17154), null, 17154);
			}
		}

		/// <summary>
		/// Any Java exception from decoding yields an empty string.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			37, 191, 8, 129
		})]
		internal override string toStringWithReplacement(byte[] barr, int i1, int i2)
		{
			try
			{
				return ISO2022JPToJavaChars(barr, i1, i2, CharacterConverterBehavior.REPLACEMENT);
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				return "";
			}
		}

		/// <summary>
		/// Any Java exception from encoding becomes SQLException with code 17155.
		/// </summary>
		[LineNumberTable(new byte[] {
			160, 235, 159, 6, 129
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override byte[] convert(string str)
		{
			try
			{
				return JavaCharsToISO2022JP(str, CharacterConverterBehavior.REPORT_ERROR);
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				throw new java.sql.SQLException(oracle.i18n.text.converter.GDKMessage.getORAMessage(17155), null, 17155);
			}
		}

		/// <summary>
		/// Any Java exception from encoding yields an empty array.
		/// </summary>
		[LineNumberTable(new byte[] {
			160, 250, 159, 6, 129
		})]
		internal override byte[] convertWithReplacement(string str)
		{
			try
			{
				return JavaCharsToISO2022JP(str, CharacterConverterBehavior.REPLACEMENT);
			}
			catch (global::System.Exception ex)
			{
				if (ByteCodeHelper.MapException<java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				return new byte[0];
			}
		}

		[LineNumberTable(40)]
		static OraCharsetISO2022JP()
		{
			REPLACEMENT_CHAR_IN_BYTES = new byte[1] { 63 };
		}
	}
}
