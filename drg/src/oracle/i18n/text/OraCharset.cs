/*
 * Maps charset names with the X-ORACLE- prefix to cached Charset subclasses, and holds static
 * routines that convert between Java chars and the UTF, AL32UTF8 and AL16UTF16 byte forms (big-
 * and little-endian). getInstance strips the prefix and asks CharsetMeta for a numeric id. It
 * builds a dedicated subclass for the Unicode ids, hands every other id to
 * OraCharsetWithConverter, and caches the result. The UTF and AL32UTF8 decoders report truncated
 * or suspect input through a CharacterConverterBehavior. The encoders write into caller-sized
 * arrays and return byte counts, which stringUTFLength and string32UTF8Length can compute
 * beforehand.
 */
using java.lang;
using java.nio.charset;
using java.util;
using System.Runtime.CompilerServices;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	/// <summary>
	/// Base of the X-ORACLE- charsets. Each instance carries the numeric id that getInstance
	/// resolved, and contains() compares charsets by that id.
	/// </summary>
	public abstract class OraCharset : Charset
	{
		/// <summary>
		/// Sets up the REP_CHAR_UTF8 bytes and leaves the cache unallocated until the first
		/// getInstance call that reaches a lookup.
		/// </summary>
		static OraCharset()
		{
			REP_CHAR_UTF8 = new byte[]
			{
				239,
				191,
				189
			};
			OraCharset.OraCharsetCache = null;
		}

		/// <summary>
		/// No aliases are passed to Charset. The id is kept so that contains() can compare charsets
		/// without looking at their names.
		/// </summary>
		internal OraCharset(string name, int oracleId) : base(name, null)
		{
			this.oracleId = oracleId;
		}

		/// <summary>
		/// Only names with the X-ORACLE- prefix are handled, and any case is accepted. The cache
		/// key is the upper-cased rest of the name, so names that differ only in case share one
		/// instance. Access to the cache is serialized.
		/// </summary>
		[MethodImpl(MethodImplOptions.Synchronized)]
		internal static OraCharset getInstance(string charsetName)
		{
			if (!String.instancehelper_startsWith(String.instancehelper_toUpperCase(charsetName, Locale.US), "X-ORACLE-"))
			{
				return null;
			}
			// Example: "x-oracle-al32utf8" gives the key "AL32UTF8". The instance itself is still
			// built with charsetName as passed, so it keeps the spelling of the first request that
			// created it.
			string key = String.instancehelper_toUpperCase(String.instancehelper_substring(charsetName, String.instancehelper_length("X-ORACLE-")), Locale.US);
			OraCharset result;
			if (OraCharset.OraCharsetCache != null)
			{
				result = (OraCharset)OraCharset.OraCharsetCache.get(key);
				if (result != null)
				{
					return result;
				}
			}
			else
			{
				// The map is created lazily, on the first call that passes the prefix check.
				OraCharset.OraCharsetCache = new HashMap();
			}
			string charSetId = CharsetMeta.getInstance().getCharSetId(key);
			int id = (charSetId != null) ? Integer.parseInt(charSetId) : -1;
			// Unknown names return null and are not cached, so each later request for them goes
			// through CharsetMeta again.
			if (id == -1)
			{
				return null;
			}
			// The literals match the UNICODE_1, UNICODE_2, UTFE, AL32UTF8, AL16UTF16, AL16UTF16LE
			// and ISO2022JP constants below. Ids 870 and 871 both get OraCharsetUTF.
			if (id != 870)
			{
				if (id != 871)
				{
					if (id != 872)
					{
						if (id != 873)
						{
							if (id != 2000)
							{
								if (id != 2002)
								{
									if (id != 9999)
									{
										// Every other id goes here, including 9994 and 9995, which
										// have constants but no case of their own.
										result = OraCharsetWithConverter.getInstance(charsetName, id);
									}
									else
									{
										result = new OraCharsetISO2022JP(charsetName, id);
									}
								}
								else
								{
									result = new OraCharsetAL16UTF16LE(charsetName, id);
								}
							}
							else
							{
								result = new OraCharsetAL16UTF16(charsetName, id);
							}
						}
						else
						{
							result = new OraCharsetAL32UTF8(charsetName, id);
						}
					}
					else
					{
						result = new OraCharsetUTFE(charsetName, id);
					}
				}
				else
				{
					result = new OraCharsetUTF(charsetName, id);
				}
			}
			else
			{
				result = new OraCharsetUTF(charsetName, id);
			}
			OraCharset.OraCharsetCache.put(key, result);
			return result;
		}

		public override bool contains(Charset charSet0)
		{
			// Only other X-ORACLE- charsets can be contained. The cast below then reads their id.
			string str = String.instancehelper_toUpperCase((string)charSet0.name(), Locale.US);
			if (!String.instancehelper_startsWith(str, "X-ORACLE-"))
			{
				return false;
			}
			int otherId = ((OraCharset)charSet0).oracleId;
			if (this.oracleId == otherId)
			{
				return true;
			}
			CharsetMeta instance = CharsetMeta.getInstance();
			// CharsetMeta supplies, per id, an int[] of the ids that this charset contains. The
			// check runs one way: a.contains(b) looks for b's id only in a's list.
			object obj = instance.getContainsCharset(this.oracleId);
			if (obj != null)
			{
				int[] array = (int[])obj;
				for (int i = 0; i < array.Length; i++)
				{
					if (array[i] == otherId)
					{
						return true;
					}
				}
			}
			return false;
		}

		/// <summary>
		/// Subclasses supply the byte/string conversions. Each direction has a plain form and a
		/// WithReplacement form.
		/// </summary>
		internal abstract string toStringWithReplacement(byte[] bytes, int offset, int length);

		internal abstract string toString(byte[] bytes, int offset, int length);

		internal abstract byte[] convertWithReplacement(string str);

		internal abstract byte[] convert(string str);

		/// <summary>
		/// Decodes UTF bytes in which every UTF-16 unit, surrogates included, has its own one-,
		/// two- or three-byte sequence. end is clamped to the array. Every char written consumes at
		/// least one byte, so chars needs room for len entries. Returns the number of chars
		/// written.
		/// </summary>
		internal static int UTFToJavaChar(byte[] barr, int offset, int len, char[] chars, OraCharset.CharacterConverterBehavior conversionBehavior)
		{
			int pos = offset;
			int end = offset + len;
			if (end > barr.Length)
			{
				end = barr.Length;
			}
			int count = 0;
			while (pos < end)
			{
				// lead is sign-extended, but masking with 240 still yields the top nibble.
				// Example: 0xC3 becomes -61, and -61 & 240 = 192, so the case is 12.
				int lead = (sbyte)barr[pos++];
				int highNibble = lead & 240;
				char c;
				switch (highNibble / 16)
				{
				case 0:
				case 1:
				case 2:
				case 3:
				case 4:
				case 5:
				case 6:
				case 7:
					chars[count++] = (char)(lead & 255);
					continue;
				case 12:
				case 13:
					// A lead byte with no continuation byte left ends the loop, writes nothing and
					// reports the failure.
					if (pos >= end)
					{
						pos = end;
						conversionBehavior.onFailConversion();
						continue;
					}
					c = (char)UTFUtility.conv2ByteUTFtoUTF16((byte)lead, barr[pos++]);
					chars[count++] = c;
					// Each decoded two-byte char is passed to onFailConversion(char), and the
					// behavior decides what to do with it.
					conversionBehavior.onFailConversion(c);
					continue;
				case 14:
					if (pos + 1 >= end)
					{
						pos = end;
						conversionBehavior.onFailConversion();
						continue;
					}
					c = (char)UTFUtility.conv3ByteUTFtoUTF16((byte)lead, barr[pos++], barr[pos++]);
					// lead is compared through an sbyte cast because it holds the sign-extended
					// value. Only a sequence equal to REP_CHAR_UTF8 skips onFailConversion(char).
					if (lead != (sbyte)OraCharset.REP_CHAR_UTF8[0] || barr[pos - 2] != OraCharset.REP_CHAR_UTF8[1] || barr[pos - 1] != OraCharset.REP_CHAR_UTF8[2])
					{
						conversionBehavior.onFailConversion(c);
					}
					if (UTFUtility.isHiSurrogate(c))
					{
						if (pos >= end)
						{
							continue;
						}
						lead = (sbyte)barr[pos];
						// 0xE0 read as sbyte is -32, so this asks whether the next sequence is
						// also three bytes long. If it is not, that byte is left unread, to be
						// decoded on the next pass.
						if ((sbyte)(lead & 240) != -32)
						{
							chars[count++] = '\ufffd';
							conversionBehavior.onFailConversion();
							continue;
						}
						pos++;
						if (pos + 1 >= end)
						{
							pos = end;
							conversionBehavior.onFailConversion();
							continue;
						}
						char low = (char)UTFUtility.conv3ByteUTFtoUTF16((byte)lead, barr[pos++], barr[pos++]);
						if (UTFUtility.isLoSurrogate(low))
						{
							chars[count++] = c;
						}
						else
						{
							// An unpaired high surrogate becomes U+FFFD, and the following unit is
							// still written as decoded.
							chars[count++] = '\ufffd';
							conversionBehavior.onFailConversion();
						}
						chars[count++] = low;
						continue;
					}
					chars[count++] = c;
					continue;
				}
				// Reached only for top nibbles 8 to 11 and 15, which cannot start a sequence here.
				// Each such byte becomes one U+FFFD.
				chars[count++] = '\ufffd';
				conversionBehavior.onFailConversion();
			}
			return count;
		}

		/// <summary>
		/// Same scheme as UTFToJavaChar, but three-byte sequences are not joined into pairs, and
		/// four-byte sequences (nibble 15) become a surrogate pair. That is at most two chars for
		/// four bytes, so len entries in chars still suffice.
		/// </summary>
		internal static int AL32UTF8ToJavaChar(byte[] barr, int offset, int len, char[] chars, OraCharset.CharacterConverterBehavior conversionBehavior)
		{
			int pos = offset;
			int end = offset + len;
			if (end > barr.Length)
			{
				end = barr.Length;
			}
			int count = 0;
			while (pos < end)
			{
				int lead = (sbyte)barr[pos++];
				int highNibble = lead & 240;
				char c;
				switch (highNibble / 16)
				{
				case 0:
				case 1:
				case 2:
				case 3:
				case 4:
				case 5:
				case 6:
				case 7:
					chars[count++] = (char)(lead & 255);
					continue;
				case 12:
				case 13:
					if (pos >= end)
					{
						pos = end;
						conversionBehavior.onFailConversion();
						continue;
					}
					c = (char)UTFUtility.conv2ByteUTFtoUTF16((byte)lead, barr[pos++]);
					chars[count++] = c;
					conversionBehavior.onFailConversion(c);
					continue;
				case 14:
					if (pos + 1 >= end)
					{
						pos = end;
						conversionBehavior.onFailConversion();
						continue;
					}
					c = (char)UTFUtility.conv3ByteAL32UTF8toUTF16((byte)lead, barr[pos++], barr[pos++]);
					chars[count++] = c;
					if (lead == (sbyte)OraCharset.REP_CHAR_UTF8[0] && barr[pos - 2] == OraCharset.REP_CHAR_UTF8[1] && barr[pos - 1] == OraCharset.REP_CHAR_UTF8[2])
					{
						continue;
					}
					conversionBehavior.onFailConversion(c);
					continue;
				case 15:
					if (pos + 2 >= end)
					{
						pos = end;
						conversionBehavior.onFailConversion();
						continue;
					}
					// The helper writes into chars at count and returns how many units it wrote. A
					// result of 1 is reported as a failure.
					int written = UTFUtility.conv4ByteAL32UTF8toUTF16((byte)lead, barr[pos++], barr[pos++], barr[pos++], chars, count);
					if (written == 1)
					{
						conversionBehavior.onFailConversion();
						count++;
						continue;
					}
					count += 2;
					continue;
				}
				chars[count++] = '\ufffd';
				conversionBehavior.onFailConversion();
			}
			return count;
		}

		/// <summary>
		/// Decodes big-endian 16-bit units and stops when chars is full or the range is used up.
		/// Bytes are read in pairs. Example: D8 3D gives ((-40) &lt;&lt; 8) + 61 = -10179, and the
		/// ushort cast turns that into 0xD83D. conversionBehavior is not consulted.
		/// </summary>
		internal static int AL16UTF16BytesToJavaChars(byte[] barr, int offset, int len, char[] chars, OraCharset.CharacterConverterBehavior conversionBehavior)
		{
			int end = offset + len;
			int count = 0;
			int pos = offset;
			while (count < chars.Length && pos < end)
			{
				int unit = (ushort)(((sbyte)barr[pos] << 8) + barr[pos + 1]);
				if (UTFUtility.isHiSurrogate((char)unit))
				{
					pos += 2;
					// A pair is emitted only if two slots and another unit remain. Otherwise the
					// high surrogate is not written, and the two pos steps end the loop.
					if (count + 1 < chars.Length && pos < end)
					{
						int next = (ushort)(((sbyte)barr[pos] << 8) + barr[pos + 1]);
						if (UTFUtility.isLoSurrogate((char)next))
						{
							chars[count++] = (char)unit;
						}
						else
						{
							chars[count++] = '\ufffd';
						}
						// The second unit is written as read whether or not it paired, and the pos
						// step below skips past it.
						chars[count++] = (char)next;
					}
				}
				else
				{
					chars[count++] = (char)unit;
				}
				pos += 2;
			}
			return count;
		}

		/// <summary>
		/// Little-endian twin of AL16UTF16BytesToJavaChars: the low byte comes first in each pair,
		/// and the surrogate handling is the same.
		/// </summary>
		internal static int AL16UTF16LEBytesToJavaChars(byte[] barr, int offset, int len, char[] chars, OraCharset.CharacterConverterBehavior conversionBehavior)
		{
			int end = offset + len;
			int count = 0;
			int pos = offset;
			while (count < chars.Length && pos < end)
			{
				int unit = (ushort)(((sbyte)barr[pos + 1] << 8) + barr[pos]);
				if (UTFUtility.isHiSurrogate((char)unit))
				{
					pos += 2;
					if (count + 1 < chars.Length && pos < end)
					{
						int next = (ushort)(((sbyte)barr[pos + 1] << 8) + barr[pos]);
						if (UTFUtility.isLoSurrogate((char)next))
						{
							chars[count++] = (char)unit;
						}
						else
						{
							chars[count++] = '\ufffd';
						}
						chars[count++] = (char)next;
					}
				}
				else
				{
					chars[count++] = (char)unit;
				}
				pos += 2;
			}
			return count;
		}

		/// <summary>
		/// Writes at most as many chars as fit in whole byte pairs, high byte first. Example: 5
		/// chars into a 7-byte array gives limit 3 and returns 6, and the last byte is left
		/// untouched.
		/// </summary>
		internal static int javaCharsToAL16UTF16Bytes(char[] chars, int num_chars, byte[] barr)
		{
			int limit = Math.min(num_chars, barr.Length >> 1);
			int charIndex = 0;
			int byteIndex = 0;
			while (charIndex < limit)
			{
				barr[byteIndex] = (byte)((int)chars[charIndex] >> 8);
				barr[byteIndex + 1] = (byte)(chars[charIndex] & 255);
				charIndex++;
				byteIndex += 2;
			}
			return byteIndex;
		}

		/// <summary>
		/// Same limits as javaCharsToAL16UTF16Bytes, with the low byte written first.
		/// </summary>
		internal static int javaCharsToAL16UTF16LEBytes(char[] chars, int num_chars, byte[] barr)
		{
			int limit = Math.min(num_chars, barr.Length >> 1);
			int charIndex = 0;
			int byteIndex = 0;
			while (charIndex < limit)
			{
				barr[byteIndex] = (byte)(chars[charIndex] & 255);
				barr[byteIndex + 1] = (byte)((int)chars[charIndex] >> 8);
				charIndex++;
				byteIndex += 2;
			}
			return byteIndex;
		}

		/// <summary>
		/// Counts the chars that the UTF bytes from i1 to i1+i2 stand for, without decoding them. A
		/// four-byte lead counts two chars, and a sequence cut off at the end counts nothing.
		/// </summary>
		public static int UTFStringLength(byte[] barr, int i1, int i2)
		{
			int length = 0;
			int pos = i1;
			int end = i1 + i2;
			while (pos < end)
			{
				switch (((int)((sbyte)barr[pos]) & 240) >> 4)
				{
				case 0:
				case 1:
				case 2:
				case 3:
				case 4:
				case 5:
				case 6:
				case 7:
					pos++;
					length++;
					break;
				case 12:
				case 13:
					if (pos + 1 >= end)
					{
						pos = end;
					}
					else
					{
						length++;
						pos += 2;
					}
					break;
				case 14:
					if (pos + 2 >= end)
					{
						pos = end;
					}
					else
					{
						length++;
						pos += 3;
					}
					break;
				case 15:
					if (pos + 3 >= end)
					{
						pos = end;
					}
					else
					{
						length += 2;
						pos += 4;
					}
					break;
				default:
					pos++;
					length++;
					break;
				}
			}
			return length;
		}

		/// <summary>
		/// Encodes each char on its own in one, two or three bytes, so a surrogate pair takes six
		/// bytes. Nothing is bounds-checked on outBuf; stringUTFLength gives the exact size for a
		/// whole string. Returns the number of bytes written.
		/// </summary>
		internal static int javaCharsToUTF(char[] javaChars, int offset, int length, byte[] outBuf, int outOffset)
		{
			int start = offset;
			int end = offset + length;
			// end was already computed from the raw offset. With offset -2 and length 5, end is 3,
			// start becomes 0, and three chars are encoded.
			if (start < 0)
			{
				start = 0;
			}
			if (end > javaChars.Length)
			{
				end = javaChars.Length;
			}
			if (outOffset < 0)
			{
				outOffset = 0;
			}
			int outPos = outOffset;
			int i = start;
			while (i < end)
			{
				int ch = javaChars[i];
				if (ch >= 0 && ch <= 127)
				{
					outBuf[outPos++] = (byte)ch;
				}
				else if (ch > 2047)
				{
					outBuf[outPos++] = (byte)(224 | (ch >> 12 & 15));
					outBuf[outPos++] = (byte)(128 | (ch >> 6 & 63));
					outBuf[outPos++] = (byte)(128 | (ch >> 0 & 63));
				}
				else
				{
					// Example: U+00E9 (233) gives 192|3 = 0xC3 and 128|41 = 0xA9.
					outBuf[outPos++] = (byte)(192 | (ch >> 6 & 31));
					outBuf[outPos++] = (byte)(128 | (ch >> 0 & 63));
				}
				i++;
			}
			return outPos - outOffset;
		}

		/// <summary>
		/// Like javaCharsToUTF, except that a valid surrogate pair becomes one four-byte sequence
		/// and a lone high surrogate becomes the REP_CHAR_UTF8 bytes. A lone low surrogate still
		/// falls through to the three-byte branch.
		/// </summary>
		internal static int javaCharsToAL32UTF8(char[] javaChars, int offset, int length, byte[] outBuf, int outOffset)
		{
			int start = offset;
			int end = offset + length;
			if (start < 0)
			{
				start = 0;
			}
			if (end > javaChars.Length)
			{
				end = javaChars.Length;
			}
			if (outOffset < 0)
			{
				outOffset = 0;
			}
			int outPos = outOffset;
			int i = start;
			while (i < end)
			{
				int ch = javaChars[i];
				if (ch >= 0 && ch <= 127)
				{
					outBuf[outPos++] = (byte)ch;
				}
				else if (UTFUtility.isHiSurrogate((char)ch))
				{
					if (i + 1 < end && UTFUtility.isLoSurrogate(javaChars[i + 1]))
					{
						int low = javaChars[i + 1];
						// Example: pair D83D DE00. plane = (0x360 & 15) + 1 = 1, and the output is
						// F0, 16|15|128 = 9F, 16|8|128 = 98, 80.
						int plane = (ch >> 6 & 15) + 1;
						outBuf[outPos++] = (byte)(plane >> 2 | 240);
						outBuf[outPos++] = (byte)((plane & 3) << 4 | ch >> 2 & 15 | 128);
						outBuf[outPos++] = (byte)((ch & 3) << 4 | low >> 6 & 15 | 128);
						outBuf[outPos++] = (byte)(low & 63 | 128);
						i++;
					}
					else
					{
						outBuf[outPos++] = OraCharset.REP_CHAR_UTF8[0];
						outBuf[outPos++] = OraCharset.REP_CHAR_UTF8[1];
						outBuf[outPos++] = OraCharset.REP_CHAR_UTF8[2];
					}
				}
				else if (ch > 2047)
				{
					outBuf[outPos++] = (byte)(224 | (ch >> 12 & 15));
					outBuf[outPos++] = (byte)(128 | (ch >> 6 & 63));
					outBuf[outPos++] = (byte)(128 | (ch >> 0 & 63));
				}
				else
				{
					outBuf[outPos++] = (byte)(192 | (ch >> 6 & 31));
					outBuf[outPos++] = (byte)(128 | (ch >> 0 & 63));
				}
				i++;
			}
			return outPos - outOffset;
		}

		/// <summary>
		/// Gives exactly the byte count that javaCharsToUTF produces for the whole string: 1, 2 or
		/// 3 bytes per char, with no pairing of surrogates.
		/// </summary>
		public static int stringUTFLength(string str)
		{
			int length = 0;
			char[] array = String.instancehelper_toCharArray(str);
			int count = array.Length;
			for (int i = 0; i < count; i++)
			{
				int ch = array[i];
				if (ch >= 0 && ch <= 127)
				{
					length++;
				}
				else if (ch > 2047)
				{
					length += 3;
				}
				else
				{
					length += 2;
				}
			}
			return length;
		}

		/// <summary>
		/// Gives exactly the byte count that javaCharsToAL32UTF8 produces for the whole string.
		/// </summary>
		public static int string32UTF8Length(string str)
		{
			int length = 0;
			char[] array = String.instancehelper_toCharArray(str);
			int count = array.Length;
			for (int i = 0; i < count; i++)
			{
				int ch = array[i];
				if (ch >= 0 && ch <= 127)
				{
					length++;
				}
				else if (ch > 2047)
				{
					if (UTFUtility.isHiSurrogate((char)ch))
					{
						// A high surrogate followed by a low surrogate counts 4 bytes and the low
						// surrogate is skipped. A lone high surrogate counts 3 bytes for the
						// replacement character.
						if (i + 1 < count && UTFUtility.isLoSurrogate(array[i + 1]))
						{
							length += 4;
							i++;
						}
						else
						{
							length += 3;
						}
					}
					else
					{
						length += 3;
					}
				}
				else
				{
					length += 2;
				}
			}
			return length;
		}

		private const int CONCAIN_CHARSET_TABLE = 2;

		private const int AL16UTF16_CHARSET = 2000;

		private const int AL16UTF16LE_CHARSET = 2002;

		private const int UNICODE_1_CHARSET = 870;

		private const int UNICODE_2_CHARSET = 871;

		private const int UTFE_CHARSET = 872;

		private const int AL32UTF8_CHARSET = 873;

		/// <summary>
		/// 9999 is the only ISO-2022-JP id that getInstance builds directly, as
		/// OraCharsetISO2022JP.
		/// </summary>
		private const int ISO2022JP_CHARSET = 9999;

		private const int ISO2022_JP_OUTLOOK_CHARSET = 9994;

		private const int ISO2022_JP_OUTLOOK_HWKANA_CHARSET = 9995;

		/// <summary>
		/// javaCharsToAL32UTF8 writes these three bytes for a lone high surrogate. The decoders
		/// accept the same three bytes without calling onFailConversion(char).
		/// </summary>
		private static readonly byte[] REP_CHAR_UTF8;

		internal const string ORACHARSET_PREFIX = "X-ORACLE-";

		/// <summary>
		/// Lazily allocated and keyed by the upper-cased name suffix. In the code here only
		/// getInstance reads or writes it, and that method is synchronized.
		/// </summary>
		private static HashMap OraCharsetCache;

		protected internal int oracleId;

		/// <summary>
		/// Strategy handed to the decoders. onFailConversion() is called for truncated or
		/// undecodable input, and onFailConversion(char) for a decoded char that the decoder flags.
		/// The static constructor creates two shared instances.
		/// </summary>
		internal abstract class CharacterConverterBehavior
		{
			static CharacterConverterBehavior()
			{
				OraCharset.CharacterConverterBehavior.NULL_CHARS = new char[1];
				OraCharset.CharacterConverterBehavior.REPORT_ERROR = new ReportErrorBehavior("Report Error");
				OraCharset.CharacterConverterBehavior.REPLACEMENT = new ReplacementBehavior("Replacement");
			}

			public CharacterConverterBehavior(string name)
			{
				this.m_name = name;
			}

			/// <summary>
			/// A one-element array whose only element is the default char '\0'.
			/// </summary>
			public static readonly char[] NULL_CHARS;

			public const char UTF16_REPLACEMENT_CHAR = '\ufffd';

			public static readonly OraCharset.CharacterConverterBehavior REPORT_ERROR;

			public static readonly OraCharset.CharacterConverterBehavior REPLACEMENT;

			private string m_name;

			public abstract void onFailConversion();

			public abstract void onFailConversion(char c);
		}
	}
}
