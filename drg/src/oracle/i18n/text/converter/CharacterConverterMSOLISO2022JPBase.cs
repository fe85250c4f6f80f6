/*
 * Converts between Unicode strings and ISO-2022-JP style byte streams, in which escape sequences
 * switch among the ASCII/JIS-Roman, JIS X 0208, JIS X 0212 and half-width katakana sets. Decoding
 * finds each escape byte 27 with getNextEscpSeq and classifies it with checkEscpSeq. It then hands
 * the following segment to toUnicodeChars, which looks codes up in the inherited two-level
 * m_ucsCharLevel1/m_ucsCharLevel2 tables. Encoding reads reverse tables that
 * buildUnicodeToOracleMapping builds from that decode table, writes bytes into 200-byte buckets
 * and inserts an escape whenever the set changes. A CharacterConverterBehavior object decides
 * whether unconvertible input throws or is replaced.
 */
using IKVM.Attributes;
using java.lang;
using java.sql;
using java.util;

namespace oracle.i18n.text.converter
{
	/// <summary>
	/// Subclasses supply toISO2022JPStringMain; the public toOracleString and toUnicodeString entry
	/// points only pick a behavior and delegate.
	/// </summary>
	[System.Serializable]
	public abstract class CharacterConverterMSOLISO2022JPBase : CharacterConverter12Byte
	{
		/// <summary>
		/// Strategy for conversion failures: REPORT_ERROR throws from onFailConversion and
		/// REPLACEMENT ignores the failure. The encoder compares the object it is given to
		/// REPLACEMENT by reference, so any other instance takes the error path there.
		/// </summary>
		[SourceFile("CharacterConverterMSOLISO2022JPBase.java")]
		[InnerClass(null, Modifiers.Public | Modifiers.Static | Modifiers.Abstract)]
		public abstract class CharacterConverterBehavior : java.lang.Object
		{
			/// <summary>
			/// Creates the two shared behavior singletons once, before the class is first used.
			/// </summary>
			[LineNumberTable(new byte[] { 162, 138, 234, 74 })]
			static CharacterConverterBehavior() {
				REPORT_ERROR = new ReportErrorBehavior();
				REPLACEMENT = new ReplacementBehavior();
			}
			
			[LineNumberTable(new byte[] { 162, 131, 102 })]
			public CharacterConverterBehavior() {
			}
			
			/// <summary>
			/// Called by the decoder with the byte index of an escape it cannot classify; throwing
			/// aborts the decode, while returning lets decoding continue past that segment.
			/// </summary>
			[Throws(new string[] { "java.sql.SQLException" })]
			public abstract void onFailConversion(int i);
			
			[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
			public static CharacterConverterBehavior REPORT_ERROR;
			
			[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
			public static CharacterConverterBehavior REPLACEMENT;
		}
		
		/// <summary>
		/// Bucket size for the encoder; insertToBucket and the final copy in toISO2022JPStringFWHW
		/// use the same value written out as 200.
		/// </summary>
		internal const int BUCKETSIZE = 200;
		
		/// <summary>
		/// Single byte written in mode 0 for a character with no mapping when the REPLACEMENT
		/// behavior is in effect.
		/// </summary>
		internal const byte REPLACEMENT_CHAR_IN_BYTE = 63;
		
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] REPLACEMENT_CHAR_IN_BYTES;
		
		/// <summary>
		/// 65536 entries give room for 256 second-level blocks of 256 slots, one per possible high
		/// byte, and for every pair collected while building the reverse table.
		/// </summary>
		protected internal static int MAXLIMIT;
		
		/// <summary>
		/// Mode values; they match what checkEscpSeq returns, what insertEscSeq accepts and the
		/// fwhw argument of toUnicodeChars.
		/// </summary>
		internal const int ASCII_JISROMAN = 0;
		
		internal const int JISX0208 = 1;
		
		internal const int JISX0212 = 2;
		
		internal const int HALF_WIDTH_KATAKANA = 3;
		
		/// <summary>
		/// Escape sequences written on a mode change; each starts with byte 27, which
		/// getNextEscpSeq searches for. Only the JISX0212 one is four bytes long.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] JISROMAN_ESCSEQ;
		
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] JISX0208_ESCSEQ;
		
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] JISX0212_ESCSEQ;
		
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] HALF_WIDTH_KATAKANA_ESCSEQ;
		
		/// <summary>
		/// Values for the width argument of toISO2022JPStringFWHW, which tests only for 1; any
		/// other value sends extra-mapped characters down the half-width path.
		/// </summary>
		internal const int FULLWIDTH_MODE = 1;
		
		internal const int HALFWIDTH_MODE = 2;
		
		public int[] m_oraCharExtraLevel1;
		
		public char[] m_oraCharExtraLevel2;
		
		/// <summary>
		/// Called by toOracleString with REPORT_ERROR and by toOracleStringWithReplacement with
		/// REPLACEMENT.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		public abstract byte[] toISO2022JPStringMain(string str, CharacterConverterBehavior ccmsolisojpbccb);
		
		/// <summary>
		/// Decodes the inclusive byte range start..end of one segment. Mode 0 skips the tables and
		/// builds the string straight from the bytes. Modes 1 and 2 read byte pairs while i &lt;
		/// end, and mode 3 reads single bytes. Each code is looked up through m_ucsCharLevel1
		/// (65535 means no block) and m_ucsCharLevel2 (-1 means no entry), with
		/// m_ucsCharReplacement for unmapped codes. For example, mode 1 with start 3 and end 6
		/// decodes the pairs at 3–4 and 5–6.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 130, 171, 100, 139, 132, 143, 141, 169, 100, 166, 191, 4, 213, 136, 255, 8, 48, 233, 83, 136, 169, 98, 164, 191, 4, 213, 136, 255, 8, 48, 233, 83 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		private string toUnicodeChars(byte[] sourceBytes, int start, int end, int fwhw, CharacterConverterBehavior ccmsolisojpbccb)
		{
			string text = "";
			bool invalidRange = end < start;
			if (invalidRange)
			{
				// A zero-length decode with no escape arrives here as end = start - 1, so
				// toUnicodeString reports an error and toUnicodeStringWithReplacement returns an
				// empty string for it.
				throw new SQLException();
			}
			bool isSingleByte = fwhw == 0;
			if (isSingleByte)
			{
				return java.lang.String.newhelper(sourceBytes, start, end - start + 1);
			}
			bool isDoubleByte = fwhw == 1 || fwhw == 2;
			if (isDoubleByte)
			{
				for (int i = start; i < end; i += 2)
				{
					int high = (int)(sbyte)sourceBytes[i];
					int low = (int)(sbyte)sourceBytes[i + 1];
					int ucsChar;
					// Level 1 gives the offset of the 256-slot block for the high byte, and the
					// low byte indexes into that block.
					bool isMapped = m_ucsCharLevel1[high] != 65535 && m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low] != -1;
					if (isMapped)
					{
						ucsChar = (int)m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low];
					}
					else
					{
						ucsChar = m_ucsCharReplacement;
					}
					text = text + ((char)ucsChar).ToString();
				}
			}
			else
			{
				bool isKatakana = fwhw == 3;
				if (isKatakana)
				{
					for (int j = start; j <= end; j++)
					{
						// Katakana bytes are looked up as if their high byte were 0.
						int high = 0;
						int low = (int)(sbyte)sourceBytes[j];
						int ucsChar;
						bool isMapped = m_ucsCharLevel1[high] != 65535 && m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low] != -1;
						if (isMapped)
						{
							ucsChar = (int)m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low];
						}
						else
						{
							ucsChar = m_ucsCharReplacement;
						}
						text = text + ((char)ucsChar).ToString();
					}
				}
			}
			return text;
		}
		
		/// <summary>
		/// Classifies the escape at start by the bytes that follow it, returning mode 0–3, or -1
		/// when fewer than three bytes remain or the pattern is unknown. Second byte 40 with third
		/// byte 66 or 74 gives 0, and with 73 gives 3. Second byte 36 with third byte 64 or 66
		/// gives 1, and with third byte 40 and fourth byte 68 gives 2. The byte at start is not
		/// checked, since callers pass positions found by getNextEscpSeq.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 162, 75, 103, 130, 169, 114, 98, 105, 130, 169, 114, 130, 114, 130 })]
		private int checkEscpSeq(byte[] sourceBytes, int start)
		{
			bool tooShort = start + 2 >= sourceBytes.Length;
			int result;
			if (tooShort)
			{
				result = -1;
			}
			else
			{
				bool isSingleByteSet = (int)(sbyte)sourceBytes[start + 1] == 40;
				if (isSingleByteSet)
				{
					bool isJisRoman = (int)(sbyte)sourceBytes[start + 2] == 66 || (int)(sbyte)sourceBytes[start + 2] == 74;
					if (isJisRoman)
					{
						result = 0;
					}
					else
					{
						bool isKatakana = (int)(sbyte)sourceBytes[start + 2] == 73;
						if (isKatakana)
						{
							result = 3;
						}
						else
						{
							result = -1;
						}
					}
				}
				else
				{
					bool isMultiByteSet = (int)(sbyte)sourceBytes[start + 1] == 36;
					if (isMultiByteSet)
					{
						bool isJisX0208 = (int)(sbyte)sourceBytes[start + 2] == 64 || (int)(sbyte)sourceBytes[start + 2] == 66;
						if (isJisX0208)
						{
							result = 1;
						}
						else
						{
							bool isJisX0212 = (int)(sbyte)sourceBytes[start + 2] == 40 && (int)(sbyte)sourceBytes[start + 3] == 68;
							if (isJisX0212)
							{
								result = 2;
							}
							else
							{
								result = -1;
							}
						}
					}
					else
					{
						result = -1;
					}
				}
			}
			return result;
		}
		
		/// <summary>
		/// Maps one code to UCS-2: 0–127 pass through, and larger codes are split and looked up
		/// like a two-byte segment, e.g. 0x2422 uses high byte 0x24 and low byte 0x22. Unmapped
		/// codes give m_ucsCharReplacement. buildUnicodeToOracleMapping calls this for every code
		/// to invert the table.
		/// </summary>
		[LineNumberTable(new byte[] { 51, 105, 194, 106, 232, 69, 159, 4, 148, 135 })]
		internal override int toUnicodeWithReplacement(int i)
		{
			bool isAscii = i >= 0 && i <= 127;
			int result;
			if (isAscii)
			{
				result = i;
			}
			else
			{
				int high = i >> 8 & 255;
				int low = i & 255;
				int ucsChar;
				bool isMapped = m_ucsCharLevel1[high] != 65535 && m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low] != -1;
				if (isMapped)
				{
					ucsChar = (int)m_ucsCharLevel2[(int)m_ucsCharLevel1[high] + low];
				}
				else
				{
					ucsChar = m_ucsCharReplacement;
				}
				result = ucsChar;
			}
			return result;
		}
		
		/// <summary>
		/// Encodes str and tracks the current mode, so an escape is written only on a change.
		/// byteCount must equal the bytes written, since it sizes the joined result. Each character
		/// is tried as ASCII (mode 0), then in the extra table (two bytes in mode 1 when i is 1,
		/// else the low byte in mode 3), then in the main table (two bytes in mode 1), and is
		/// otherwise replaced or rejected. For example, "aXb" with X mapped gives 1 + 3 + 2 + 3 + 1
		/// = 10 bytes.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 233, 103, 103, 103, 98, 99, 131, 108, 137, 
			99, 135, 138, 139, 143, 131, 98, 107, 166, 152, 
			235, 69, 110, 236, 74, 191, 13, 135, 132, 98, 
			107, 134, 149, 159, 11, 203, 132, 98, 107, 134, 
			149, 156, 171, 191, 13, 132, 98, 107, 134, 149, 
			191, 11, 203, 136, 131, 98, 107, 134, 135, 149, 
			200, 255, 1, 159, 161, 235, 160, 105, 99, 106, 
			198, 105, 101, 144, 127, 9, 137, 21, 238, 61, 
			235, 72
		})]
		public virtual byte[] toISO2022JPStringFWHW(string str, CharacterConverterBehavior ccmsolisojpbccb, int i)
		{
			int length = str.Length;
			char[] chars = new char[length];
			ArrayList buckets = new ArrayList(0);
			int mode = 0;
			int byteCount = 0;
			int position = 0;
			byte[] firstBucket = new byte[200];
			buckets.add(firstBucket);
			bool isEmpty = length == 0;
			byte[] result;
			if (isEmpty)
			{
				result = new byte[0];
			}
			else
			{
				str.CopyTo(0, chars, 0, length);
				for (int j = 0; j < length; j++)
				{
					bool isAscii = chars[j] >= '\0' && chars[j] <= '\u007f';
					if (isAscii)
					{
						if (mode != 0)
						{
							mode = 0;
							position = insertEscSeq(position, buckets, mode);
							// Every escape written by the encoder is three bytes long, because it
							// never enters mode 2; that is why a fixed 3 is added.
							byteCount += 3;
						}
						position = insertToBucket(position, buckets, new byte[] { (byte)chars[j] });
						byteCount++;
					}
					else
					{
						int high = chars[j] >> 8 & 255;
						int low = chars[j] & 255;
						bool hasExtraMapping = m_oraCharExtraLevel1[high] != -1 && m_oraCharExtraLevel2[m_oraCharExtraLevel1[high] + low] != '\uffff';
						if (hasExtraMapping)
						{
							bool isFullWidth = i == 1;
							if (isFullWidth)
							{
								if (mode != 1)
								{
									mode = 1;
									position = insertEscSeq(position, buckets, mode);
									byteCount += 3;
								}
								int oraChar = m_oraCharExtraLevel2[m_oraCharExtraLevel1[high] + low];
								position = insertToBucket(position, buckets, new byte[] { (byte)(oraChar >> 8 & 255), (byte)(oraChar & 255) });
								byteCount += 2;
							}
							else
							{
								if (mode != 3)
								{
									mode = 3;
									position = insertEscSeq(position, buckets, mode);
									byteCount += 3;
								}
								int oraChar = m_oraCharExtraLevel2[m_oraCharExtraLevel1[high] + low];
								position = insertToBucket(position, buckets, new byte[] { (byte)(oraChar & 255) });
								byteCount++;
							}
						}
						else
						{
							bool hasMapping = m_oraCharLevel1[high] != -1 && m_oraCharLevel2[m_oraCharLevel1[high] + low] != '\uffff';
							if (hasMapping)
							{
								if (mode != 1)
								{
									mode = 1;
									position = insertEscSeq(position, buckets, mode);
									byteCount += 3;
								}
								int oraChar = m_oraCharLevel2[m_oraCharLevel1[high] + low];
								position = insertToBucket(position, buckets, new byte[] { (byte)(oraChar >> 8 & 255), (byte)(oraChar & 255) });
								byteCount += 2;
							}
							else
							{
								// Reference comparison: only the REPLACEMENT singleton takes this
								// path, and any other behavior object raises the SQLException
								// below.
								bool useReplacement = ccmsolisojpbccb == CharacterConverterBehavior.REPLACEMENT;
								if (useReplacement)
								{
									if (mode != 0)
									{
										mode = 0;
										position = insertEscSeq(position, buckets, mode);
										byteCount += 3;
									}
									position = insertToBucket(position, buckets, new byte[] { REPLACEMENT_CHAR_IN_BYTE });
									byteCount++;
								}
								else
								{
									string message = GDKMessage.getORAMessage(17155);
									throw new SQLException(message, null, 17155);
								}
							}
						}
					}
				}
				// Output that ends outside mode 0 gets a closing escape back to mode 0; its three
				// bytes are counted even though the returned position is not needed.
				if (mode != 0)
				{
					insertEscSeq(position, buckets, 0);
					byteCount += 3;
				}
				byte[] bytes = new byte[byteCount];
				int offset = 0;
				for (int k = 0; k < buckets.size(); k++)
				{
					int count;
					// Every bucket before the last is full, and the last holds the remainder. With
					// byteCount 450 the copies are 200, 200 and 450 % 200 = 50 bytes.
					bool isFullBucket = (byteCount - offset) / 200 > 0;
					if (isFullBucket)
					{
						count = 200;
					}
					else
					{
						count = byteCount % 200;
					}
					for (int l = 0; l < count; l++)
					{
						bytes[offset] = ((byte[])buckets.get(k))[l];
						offset++;
					}
				}
				result = bytes;
			}
			return result;
		}
		
		/// <summary>
		/// Appends bytes to the last bucket from position and returns the next free slot there,
		/// which the caller must pass back on its next call. When the bytes would pass slot 199, it
		/// writes them one at a time and opens a new 200-byte bucket on reaching 200. For example,
		/// a three-byte escape at position 199 puts one byte in the old bucket and two in a new
		/// one, and returns 2.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 46, 141, 138, 136, 107, 104, 131, 248, 56,
			235, 77, 135, 24, 235, 69
		})]
		private static int insertToBucket(int position, ArrayList buckets, byte[] escseq)
		{
			bool overflows = position + escseq.Length - 1 >= 200;
			if (overflows)
			{
				for (int i = 0; i < escseq.Length; i++)
				{
					bool bucketFull = position >= 200;
					if (bucketFull)
					{
						byte[] bucket = new byte[200];
						buckets.add(bucket);
						position = 0;
					}
					((byte[])buckets.get(buckets.size() - 1))[position] = (byte)((int)escseq[i] & 255);
					position++;
				}
			}
			else
			{
				for (int j = 0; j < escseq.Length; j++)
				{
					((byte[])buckets.get(buckets.size() - 1))[position] = (byte)((int)escseq[j] & 255);
					position++;
				}
			}
			return position;
		}
		
		/// <summary>
		/// Sets the inherited size ratios: at most 10 bytes per character and at most one character
		/// per byte.
		/// </summary>
		[LineNumberTable(new byte[] { 14, 232, 57, 103, 231, 71, 107, 107, 107 })]
		public CharacterConverterMSOLISO2022JPBase()
		{
			m_oraCharExtraLevel1 = null;
			m_oraCharExtraLevel2 = null;
			averageCharsPerByte = 1f;
			maxCharsPerByte = 1f;
			maxBytesPerChar = 10f;
		}
		
		/// <summary>
		/// Selects the escape sequence for mode and appends it through insertToBucket, returning
		/// the updated position.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 101, 98, 99, 104, 100, 104, 100, 104, 100,
			134
		})]
		private static int insertEscSeq(int position, ArrayList buckets, int mode)
		{
			byte[] escseq = null;
			bool isJisRoman = mode == 0;
			if (isJisRoman)
			{
				escseq = JISROMAN_ESCSEQ;
			}
			else
			{
				bool isJisX0208 = mode == 1;
				if (isJisX0208)
				{
					escseq = JISX0208_ESCSEQ;
				}
				else
				{
					bool isJisX0212 = mode == 2;
					if (isJisX0212)
					{
						escseq = JISX0212_ESCSEQ;
					}
					else
					{
						bool isKatakana = mode == 3;
						if (isKatakana)
						{
							escseq = HALF_WIDTH_KATAKANA_ESCSEQ;
						}
					}
				}
			}
			return insertToBucket(position, buckets, escseq);
		}
		
		/// <summary>
		/// Encodes with REPLACEMENT; any exception other than a java.lang.Error becomes an empty
		/// byte array instead of propagating.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 217, 159, 6, 193 })]
		public override byte[] toOracleStringWithReplacement(string str)
		{
			byte[] result;
			try
			{
				byte[] array = toISO2022JPStringMain(str, CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior.REPLACEMENT);
				result = array;
			}
			catch (System.Exception ex) when (!(ex is global::java.lang.Error))
			{
				result = new byte[0];
			}
			return result;
		}
		
		/// <summary>
		/// Encodes with REPORT_ERROR, so an unmappable character surfaces as an SQLException.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(314)]
		public override byte[] toOracleString(string str)
		{
			return toISO2022JPStringMain(str, CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior.REPORT_ERROR);
		}
		
		/// <summary>
		/// Decodes i2 bytes starting at offset i1 with REPLACEMENT; any failure other than a
		/// java.lang.Error yields an empty string.
		/// </summary>
		[LineNumberTable(new byte[] { 120, 159, 8, 193 })]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			string result;
			try
			{
				string text = toUnicodeStringMain(barr, i1, i2, CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior.REPLACEMENT);
				result = text;
			}
			catch (System.Exception ex) when (!(ex is global::java.lang.Error))
			{
				result = "";
			}
			return result;
		}
		
		/// <summary>
		/// Any non-Error exception, including the one thrown by onFailConversion, is rethrown as a
		/// new SQLException with code 17154.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 94, 159, 8, 129 })]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			string result;
			try
			{
				string text = toUnicodeStringMain(barr, i1, i2, CharacterConverterMSOLISO2022JPBase.CharacterConverterBehavior.REPORT_ERROR);
				result = text;
			}
			catch (System.Exception ex) when (!(ex is global::java.lang.Error))
			{
				string message = GDKMessage.getORAMessage(17154);
				throw new SQLException(message, null, 17154);
			}
			return result;
		}
		
		/// <summary>
		/// Splits the range [start, start + end) at each escape byte. Bytes before the first escape
		/// are decoded as mode 0. Each escape's segment runs to the next escape or to the limit and
		/// is decoded in the mode checkEscpSeq reports, skipping the 3- or 4-byte escape itself.
		/// For example, start 0, end 10 and three-byte escapes at 2 and 6 give segments 0–1, 5–5
		/// and 9–9. Unknown escapes go to onFailConversion, and with REPLACEMENT their segment is
		/// dropped.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 68, 98, 98, 98, 102, 130, 171, 137, 132,
			127, 6, 132, 99, 159, 5, 230, 69, 98, 171,
			132, 99, 162, 138, 142, 102, 191, 13, 133, 105,
			255, 13, 70, 173
		})]
		private string toUnicodeStringMain(byte[] sourceBytes, int start, int end, CharacterConverterBehavior ccmsolisojpbccb)
		{
			int escPosition = start;
			bool finished = false;
			string text = "";
			// end is the byte count, so the range stops before start + end.
			int limit = start + end;
			int nextEscPosition = this.getNextEscpSeq(sourceBytes, escPosition);
			bool noEscape = nextEscPosition == -1 || nextEscPosition >= limit;
			if (noEscape)
			{
				// With no escape found in the range, the range is decoded as raw bytes.
				text += this.toUnicodeChars(sourceBytes, start, limit - 1, 0, ccmsolisojpbccb);
				finished = true;
			}
			else
			{
				bool hasLeadingText = nextEscPosition != start;
				if (hasLeadingText)
				{
					text += this.toUnicodeChars(sourceBytes, start, nextEscPosition - 1, 0, ccmsolisojpbccb);
				}
			}
			while (!finished)
			{
				escPosition = nextEscPosition;
				nextEscPosition = this.getNextEscpSeq(sourceBytes, nextEscPosition + 1);
				// getNextEscpSeq scans to the end of the array, not to limit, so an escape at or
				// past limit counts as absent.
				bool isLastSegment = nextEscPosition == -1 || nextEscPosition >= limit;
				if (isLastSegment)
				{
					nextEscPosition = limit;
					finished = true;
				}
				int escMode = this.checkEscpSeq(sourceBytes, escPosition);
				if (escMode == 0 || escMode == 1 || escMode == 3)
				{
					// A segment with no bytes after its escape is skipped, which also keeps
					// toUnicodeChars from throwing on an empty range.
					bool hasText = escPosition + 3 != nextEscPosition;
					if (hasText)
					{
						text += this.toUnicodeChars(sourceBytes, escPosition + 3, nextEscPosition - 1, escMode, ccmsolisojpbccb);
					}
				}
				else
				{
					bool isJisX0212 = escMode == 2;
					if (isJisX0212)
					{
						bool hasText = escPosition + 4 != nextEscPosition;
						if (hasText)
						{
							text += this.toUnicodeChars(sourceBytes, escPosition + 4, nextEscPosition - 1, escMode, ccmsolisojpbccb);
						}
					}
					else
					{
						ccmsolisojpbccb.onFailConversion(escPosition);
					}
				}
			}
			return text;
		}
		
		/// <summary>
		/// Returns the index of the first byte 27 at or after start, or -1 when none remains in the
		/// array.
		/// </summary>
		[LineNumberTable(new byte[] { 162, 118, 133, 103, 226, 61, 231, 69 })]
		private int getNextEscpSeq(byte[] sourceBytes, int start)
		{
			while (start < sourceBytes.Length)
			{
				bool isEscape = (int)(sbyte)sourceBytes[start] == 27;
				if (isEscape)
				{
					return start;
				}
				start++;
			}
			return -1;
		}
		
		public override bool hasExtraMappings()
		{
			return this.extraUnicodeToOracleMapping != null;
		}
		
		[Throws(new string[] { "java.sql.SQLException" })]
		internal override int toUnicode(int i)
		{
			return i;
		}
		
		[LineNumberTable(new byte[]
		{
			159, 134, 165, 234, 70, 240, 72, 122, 122, 127,
			0
		})]
		static CharacterConverterMSOLISO2022JPBase()
		{
			MAXLIMIT = 65536;
			REPLACEMENT_CHAR_IN_BYTES = new byte[]
			{
				63
			};
			JISROMAN_ESCSEQ = new byte[]
			{
				27,
				40,
				66
			};
			JISX0208_ESCSEQ = new byte[]
			{
				27,
				36,
				66
			};
			JISX0212_ESCSEQ = new byte[]
			{
				27,
				36,
				40,
				68
			};
			HALF_WIDTH_KATAKANA_ESCSEQ = new byte[]
			{
				27,
				40,
				73
			};
		}
		
		/// <summary>
		/// Inverts the decode table. Every code 0–65534 with a real UCS mapping becomes a (ucs,
		/// code) pair, and the pairs go into a scratch two-level table where each new high byte of
		/// ucs claims the next 256-slot block. The scratch buffer is then trimmed into
		/// m_oraCharLevel2. When extraUnicodeToOracleMapping exists, its (ucs, code) rows are
		/// packed the same way into the extra tables, which the encoder checks before the main
		/// ones.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 147, 112, 144, 235, 75, 98, 159, 10, 131,
			140, 10, 232, 69, 140, 9, 232, 69, 172, 106,
			106, 105, 105, 230, 57, 232, 75, 141, 113, 143,
			140, 106, 168, 149, 252, 51, 235, 86, 140, 136,
			13, 232, 70, 171, 98, 140, 10, 200, 140, 9,
			232, 69, 137, 172, 109, 205, 108, 138, 140, 106,
			168, 213, 241, 43, 235, 93, 140, 136, 13, 232,
			72
		})]
		public override void buildUnicodeToOracleMapping()
		{
			m_oraCharLevel1 = new int[256];
			m_oraCharExtraLevel1 = new int[256];
			char[] buffer = new char[MAXLIMIT];
			int level2Size = 0;
			int[][] pairs = new int[MAXLIMIT][];
			for (int j = 0; j < MAXLIMIT; j++)
			{
				pairs[j] = new int[2];
			}
			int pairCount = 0;
			for (int j = 0; j < 256; j++)
			{
				m_oraCharLevel1[j] = -1;
			}
			for (int j = 0; j < MAXLIMIT; j++)
			{
				buffer[j] = '\uffff';
			}
			for (int j = 0; j < 65535; j++)
			{
				int ucsChar = toUnicodeWithReplacement(j);
				bool isMapped = ucsChar != m_ucsCharReplacement;
				if (isMapped)
				{
					pairs[pairCount][0] = ucsChar;
					pairs[pairCount][1] = j;
					pairCount++;
				}
			}
			for (int j = 0; j < pairs.Length; j++)
			{
				int high = pairs[j][0] >> 8 & 255;
				int low = pairs[j][0] & 255;
				// Each high byte seen for the first time takes the next block, so the second
				// distinct high byte gets offset 256, and its low byte 0x41 lands at 256 + 0x41.
				bool isNewBlock = m_oraCharLevel1[high] == -1;
				if (isNewBlock)
				{
					m_oraCharLevel1[high] = level2Size;
					level2Size += 256;
				}
				// When several codes decode to the same UCS character, the first pair placed keeps
				// the slot.
				bool isFree = buffer[m_oraCharLevel1[high] + low] == '\uffff';
				if (isFree)
				{
					buffer[m_oraCharLevel1[high] + low] = (char)(pairs[j][1] & 65535);
				}
			}
			m_oraCharLevel2 = new char[level2Size];
			for (int j = 0; j < level2Size; j++)
			{
				m_oraCharLevel2[j] = buffer[j];
			}
			bool hasExtra = this.extraUnicodeToOracleMapping != null;
			if (hasExtra)
			{
				level2Size = 0;
				for (int j = 0; j < 256; j++)
				{
					m_oraCharExtraLevel1[j] = -1;
				}
				for (int j = 0; j < MAXLIMIT; j++)
				{
					buffer[j] = '\uffff';
				}
				int extraCount = this.extraUnicodeToOracleMapping.Length;
				for (int j = 0; j < extraCount; j++)
				{
					int ucsChar = this.extraUnicodeToOracleMapping[j][0];
					int oraChar = this.extraUnicodeToOracleMapping[j][1];
					int high = ucsChar >> 8 & 255;
					int low = ucsChar & 255;
					bool isNewBlock = m_oraCharExtraLevel1[high] == -1;
					if (isNewBlock)
					{
						m_oraCharExtraLevel1[high] = level2Size;
						level2Size += 256;
					}
					// As in the main table, the first row for a UCS character wins over later
					// duplicates.
					bool isFree = buffer[m_oraCharExtraLevel1[high] + low] == '\uffff';
					if (isFree)
					{
						buffer[m_oraCharExtraLevel1[high] + low] = (char)oraChar;
					}
				}
				m_oraCharExtraLevel2 = new char[level2Size];
				for (int j = 0; j < level2Size; j++)
				{
					m_oraCharExtraLevel2[j] = buffer[j];
				}
			}
		}
		
		/// <summary>
		/// These getters expose the inherited replacement values unchanged.
		/// </summary>
		public override char getOraChar1ByteRep()
		{
			return m_1ByteOraCharReplacement;
		}
		
		public override char getOraChar2ByteRep()
		{
			return m_2ByteOraCharReplacement;
		}
		
		public override int getUCS2CharRep()
		{
			return m_ucsCharReplacement;
		}
	}
}
