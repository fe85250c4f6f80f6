/*
 * Converts text between a one-byte character set and UTF-16. m_ucsChar maps each byte to a Unicode
 * value. buildUnicodeToOracleMapping inverts that table, plus any extraUnicodeToOracleMapping
 * pairs, into staged lookup tables keyed by the bytes of a char or surrogate pair. The toOracle*
 * methods use those tables and the toUnicode* methods index m_ucsChar directly. Each conversion
 * comes in a strict form that raises an SQLException through DatabaseError and a WithReplacement
 * form that substitutes the replacement value instead.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using java.lang;
using java.sql;
using java.util;
using oracle.jdbc.driver;

namespace oracle.sql.converter
{
	/// <summary>
	/// The Unicode-to-Oracle tables start out null, so buildUnicodeToOracleMapping must run after
	/// m_ucsChar is filled and before any toOracle* call.
	/// </summary>
	[Serializable]
	public class CharacterConverter1Byte : CharacterConverterJDBC
	{
		internal const int ORACHARMASK = 255;

		internal const int UCSCHARWIDTH = 16;

		/// <summary>
		/// Unicode value substituted for unmapped bytes by the WithReplacement decoders; the strict
		/// string and char decoders also reject any byte whose mapping equals it.
		/// </summary>
		public int m_ucsReplacement;

		/// <summary>
		/// Indexed by byte value. -1 marks an unmapped byte, and a value above 0xFFFF holds a
		/// surrogate pair as (high &lt;&lt; 16) | low.
		/// </summary>
		public int[] m_ucsChar;

		/// <summary>
		/// 256 entries indexed by the high byte of a char, each giving the start of a 256-entry
		/// block in m_oraCharLevel2, or in m_oraCharSurrogateLevel for high-surrogate high bytes.
		/// After the build, unused entries point at the all-unmapped block at offset
		/// m_oraCharLevel2Size.
		/// </summary>
		public char[] m_oraCharLevel1;

		/// <summary>
		/// Intermediate blocks for surrogate pairs, indexed by the high surrogate's low byte and
		/// then the low surrogate's high byte; 0xFFFF means no block.
		/// </summary>
		public char[] m_oraCharSurrogateLevel;

		/// <summary>
		/// Blocks of 256 Oracle byte values indexed by a char's low byte; 0xFFFF marks an unmapped
		/// char.
		/// </summary>
		public char[] m_oraCharLevel2;

		/// <summary>
		/// Byte written by the WithReplacement encoders for any char or pair that has no mapping.
		/// </summary>
		public byte m_oraCharReplacement;

		/// <summary>
		/// noSurrogate, strictASCII and m_oraCharLevel2Size are all derived by
		/// buildUnicodeToOracleMapping rather than serialized.
		/// </summary>
		[NonSerialized]
		protected internal bool noSurrogate;

		[NonSerialized]
		protected internal bool strictASCII;

		[NonSerialized]
		protected internal int m_oraCharLevel2Size;

		/// <summary>
		/// Walks four levels, one per byte of the pair: high-surrogate high byte, high-surrogate
		/// low byte, low-surrogate high byte, low-surrogate low byte.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual byte toOracleCharacter(char high, char low)
		{
			int highValue = (int)high;
			int lowValue = (int)low;
			int highHi = highValue >> 8 & 255;
			int highLo = highValue & 255;
			int lowHi = lowValue >> 8 & 255;
			int lowLo = lowValue & 255;
			byte result;
			// Each test guards the next index, so the walk stops at the first missing level. The
			// first test catches a high byte that never received a block and still points at the
			// trailing empty block.
			if ((int)this.m_oraCharLevel1[highHi] != (ushort)this.m_oraCharLevel2Size && (int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] != 65535 && (int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] != 65535 && (int)this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] + lowLo] != 65535)
			{
				result = (byte)this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] + lowLo];
			}
			else
			{
				DatabaseError.throwSqlException(155);
				result = 0;
			}
			return result;
		}

		/// <summary>
		/// Strict single-byte decode, masked to 0..255. An unmapped byte raises error 154, so the
		/// -1 result is only reached if that call returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual int toUnicode(byte value)
		{
			int code = (int)value;
			int ucs = this.m_ucsChar[code & 255];
			int result;
			if (ucs == -1)
			{
				DatabaseError.throwSqlException(154);
				result = -1;
			}
			else
			{
				result = ucs;
			}
			return result;
		}

		/// <summary>
		/// Two-level BMP lookup. For example, 'A' (65) gives hi 0 and lo 65 and reads
		/// m_oraCharLevel2[m_oraCharLevel1[0] + 65].
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		internal virtual byte toOracleCharacter(char ch)
		{
			int code = (int)ch;
			int hi = code >> 8;
			int lo = code & 255;
			int mapped = (int)this.m_oraCharLevel2[(int)this.m_oraCharLevel1[hi] + lo];
			byte result;
			// An unassigned high byte lands in the trailing block, so it reaches this 0xFFFF check
			// like any other unmapped char.
			if ((int)((ushort)mapped) != 65535)
			{
				result = (byte)mapped;
			}
			else
			{
				DatabaseError.throwSqlException(155);
				result = 0;
			}
			return result;
		}

		/// <summary>
		/// Same lookup as toUnicode but returns m_ucsReplacement instead of raising.
		/// </summary>
		internal virtual int toUnicodeWithReplacement(byte value)
		{
			int code = (int)value;
			int ucs = this.m_ucsChar[code & 255];
			return (ucs != -1) ? ucs : this.m_ucsReplacement;
		}

		/// <summary>
		/// Same two-level lookup as the strict variant, with m_oraCharReplacement in place of error
		/// 155.
		/// </summary>
		internal virtual byte toOracleCharacterWithReplacement(char ch)
		{
			int code = (int)ch;
			int hi = code >> 8;
			int lo = code & 255;
			int mapped = (int)this.m_oraCharLevel2[(int)this.m_oraCharLevel1[hi] + lo];
			return (byte)(((ushort)mapped != 65535) ? mapped : this.m_oraCharReplacement);
		}

		/// <summary>
		/// Same four-level walk as the strict pair lookup, returning m_oraCharReplacement when any
		/// level is missing.
		/// </summary>
		internal virtual byte toOracleCharacterWithReplacement(char high, char low)
		{
			int highValue = (int)high;
			int lowValue = (int)low;
			int highHi = highValue >> 8 & 255;
			int highLo = highValue & 255;
			int lowHi = lowValue >> 8 & 255;
			int lowLo = lowValue & 255;
			byte result;
			if ((int)this.m_oraCharLevel1[highHi] != (ushort)this.m_oraCharLevel2Size && (int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] != 65535 && (int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] != 65535 && (int)this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] + lowLo] != 65535)
			{
				result = (byte)this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[highHi] + highLo] + lowHi] + lowLo];
			}
			else
			{
				result = this.m_oraCharReplacement;
			}
			return result;
		}

		/// <summary>
		/// Empty state only. The tables come from elsewhere or from buildUnicodeToOracleMapping.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverter1Byte()
		{
			this.m_ucsReplacement = 0;
			this.m_ucsChar = null;
			this.m_oraCharLevel1 = null;
			this.m_oraCharSurrogateLevel = null;
			this.m_oraCharLevel2 = null;
			this.m_oraCharReplacement = 0;
			this.noSurrogate = true;
			this.strictASCII = true;
			this.m_oraCharLevel2Size = 0;
			this.m_groupId = 0;
		}

		/// <summary>
		/// Decodes i2 bytes starting at i1. One input byte can yield two chars when its mapping is
		/// a packed pair.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			StringBuffer stringBuffer = new StringBuffer(i2);
			int index = i1;
			while (index < end)
			{
				int ucs = this.m_ucsChar[(int)barr[index]];
				// This compares against the replacement value rather than -1.
				if (ucs == this.m_ucsReplacement)
				{
					DatabaseError.throwSqlException(154);
				}
				// Unsigned compare sends packed pairs here. For example, 0xD800DC00 is appended as
				// 0xD800 then 0xDC00.
				if ((uint)ucs > 65535U)
				{
					stringBuffer.append((char)(ucs >> 16));
					stringBuffer.append((char)(ucs & 65535));
				}
				else
				{
					stringBuffer.append((char)ucs);
				}
				index++;
			}
			return stringBuffer.toString();
		}

		/// <summary>
		/// Lenient decode: unmapped bytes become the replacement value cast to a char, and packed
		/// pairs are split as in toUnicodeString.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			int end = i1 + i2;
			StringBuffer stringBuffer = new StringBuffer(i2);
			int index = i1;
			while (index < end)
			{
				int ucs = this.m_ucsChar[(int)barr[index]];
				if (ucs == -1)
				{
					stringBuffer.append((char)this.m_ucsReplacement);
				}
				else if ((uint)ucs > 65535U)
				{
					stringBuffer.append((char)(ucs >> 16));
					stringBuffer.append((char)(ucs & 65535));
				}
				else
				{
					stringBuffer.append((char)ucs);
				}
				index++;
			}
			return stringBuffer.toString();
		}

		/// <summary>
		/// Each char, or each surrogate pair, produces exactly one byte. Since count never exceeds
		/// length, the result is always copied into a right-sized array.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		public override byte[] toOracleString(string str)
		{
			int length = str.Length;
			byte[] result;
			if (length == 0)
			{
				result = new byte[0];
			}
			else
			{
				char[] chars = new char[length];
				str.CopyTo(0, chars, 0, length);
				byte[] buffer = new byte[length * 4];
				int count = 0;
				for (int index = 0; index < length; index++)
				{
					// A high surrogate (0xD800–0xDBFF) must be followed by a low surrogate
					// (0xDC00–0xDFFF). A lone high surrogate, or any pair when the tables hold no
					// surrogate level, raises error 155.
					if ((int)chars[index] >= 55296 && (int)chars[index] < 56320)
					{
						if (index + 1 < length && (int)chars[index + 1] >= 56320 && (int)chars[index + 1] <= 57343)
						{
							if (this.noSurrogate)
							{
								DatabaseError.throwSqlException(155);
							}
							else
							{
								buffer[count++] = this.toOracleCharacter(chars[index], chars[index + 1]);
							}
							// Skips the low surrogate already consumed with the pair.
							index++;
						}
						else
						{
							DatabaseError.throwSqlException(155);
						}
					}
					else if ((int)chars[index] < 128 && this.strictASCII)
					{
						// Fast path taken only when the build found ASCII mapping to itself; it
						// skips the table lookup.
						buffer[count++] = (byte)chars[index];
					}
					else
					{
						buffer[count++] = this.toOracleCharacter(chars[index]);
					}
				}
				if (count < buffer.Length)
				{
					byte[] trimmed = new byte[count];
					Array.Copy(buffer, 0, trimmed, 0, count);
					result = trimmed;
				}
				else
				{
					result = buffer;
				}
			}
			return result;
		}

		/// <summary>
		/// Mirrors toOracleString, but unpaired high surrogates and pairs without a surrogate table
		/// become m_oraCharReplacement instead of raising.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override byte[] toOracleStringWithReplacement(string str)
		{
			int length = str.Length;
			byte[] result;
			if (length == 0)
			{
				result = new byte[0];
			}
			else
			{
				char[] chars = new char[length];
				str.CopyTo(0, chars, 0, length);
				byte[] buffer = new byte[length * 4];
				int count = 0;
				for (int index = 0; index < length; index++)
				{
					if ((int)chars[index] >= 55296 && (int)chars[index] < 56320)
					{
						if (index + 1 < length && (int)chars[index + 1] >= 56320 && (int)chars[index + 1] <= 57343)
						{
							if (this.noSurrogate)
							{
								buffer[count++] = this.m_oraCharReplacement;
							}
							else
							{
								buffer[count++] = this.toOracleCharacterWithReplacement(chars[index], chars[index + 1]);
							}
							index++;
						}
						else
						{
							buffer[count++] = this.m_oraCharReplacement;
						}
					}
					else if ((int)chars[index] < 128 && this.strictASCII)
					{
						buffer[count++] = (byte)chars[index];
					}
					else
					{
						buffer[count++] = this.toOracleCharacterWithReplacement(chars[index]);
					}
				}
				if (count < buffer.Length)
				{
					byte[] trimmed = new byte[count];
					Array.Copy(buffer, 0, trimmed, 0, count);
					result = trimmed;
				}
				else
				{
					result = buffer;
				}
			}
			return result;
		}

		/// <summary>
		/// Decodes up to i3 bytes from barr[i1] into charr from i2 and returns the input index
		/// where decoding stopped. Decoding stops early once charr is full, so a caller can resume
		/// from that index.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		public override int toUnicodeChars(byte[] barr, int i1, char[] charr, int i2, int i3)
		{
			int end = i1 + i3;
			int outIndex = i2;
			int inIndex = i1;
			while (inIndex < end)
			{
				if (outIndex >= charr.Length)
				{
					break;
				}
				int ucs = this.m_ucsChar[(int)barr[inIndex]];
				if (ucs == this.m_ucsReplacement)
				{
					DatabaseError.throwSqlException(154);
				}
				if ((uint)ucs > 65535U)
				{
					if (outIndex + 2 >= charr.Length)
					{
						inIndex--;
						break;
					}
					charr[outIndex++] = (char)(ucs >> 16);
					charr[outIndex++] = (char)(ucs & 65535);
				}
				else
				{
					charr[outIndex++] = (char)ucs;
				}
				inIndex++;
			}
			return inIndex;
		}

		/// <summary>
		/// Collects {byte, unicode} pairs for all 256 byte values; bytes for which toUnicode raises
		/// SQLException are left out.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void extractCodepoints(Vector v)
		{
			int first = 0;
			int last = 255;
			for (int i = first; i <= last; i++)
			{
				try
				{
					int[] obj = new int[2];
					obj[0] = i;
					obj[1] = this.toUnicode((byte)i);
					v.addElement(obj);
				}
				catch (SQLException)
				{
					// unmapped byte values are skipped
				}
			}
		}

		/// <summary>
		/// Copies each extra mapping's first two values into a new two-element array, so the vector
		/// does not share the inner arrays.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void extractExtraMappings(Vector v)
		{
			if (this.extraUnicodeToOracleMapping != null)
			{
				for (int i = 0; i < this.extraUnicodeToOracleMapping.Length; i++)
				{
					int[] obj = new int[]
					{
						this.extraUnicodeToOracleMapping[i][0],
						this.extraUnicodeToOracleMapping[i][1]
					};
					v.addElement(obj);
				}
			}
		}

		public override bool hasExtraMappings()
		{
			return this.extraUnicodeToOracleMapping != null;
		}

		/// <summary>
		/// The sbyte cast sign-extends. For example, replacement byte 200 becomes sbyte -56 and
		/// then char 65480.
		/// </summary>
		public override char getOraChar1ByteRep()
		{
			return (char)(sbyte)this.m_oraCharReplacement;
		}

		public override char getOraChar2ByteRep()
		{
			return '\0';
		}

		/// <summary>
		/// Rebuilds all Oracle-direction tables. Block counts are collected first, then the arrays
		/// are allocated and filled, and finally the derived flags are set.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void buildUnicodeToOracleMapping()
		{
			this.m_oraCharLevel1 = new char[256];
			this.m_oraCharSurrogateLevel = null;
			this.m_oraCharLevel2 = null;
			Vector vector = new Vector(45055, 12287);
			Hashtable surrogateRanges = new Hashtable();
			Hashtable level2Ranges = new Hashtable();
			int count = this.m_ucsChar.Length;
			int level2Offset = 0;
			int surrogateOffset = 0;
			for (int i = 0; i < 256; i++)
			{
				// 0xFFFF marks a high byte with no block yet; the fill loops test for it before
				// assigning an offset.
				this.m_oraCharLevel1[i] = '\uFFFF';
			}
			for (int i = 0; i < count; i++)
			{
				int unicode = this.m_ucsChar[i];
				// Only mapped bytes are queued, as {unicode, byte} pairs in ascending byte order.
				if (unicode != -1)
				{
					int[] value = new int[]
					{
						unicode,
						i
					};
					vector.addElement(value);
					this.storeMappingRange(unicode, surrogateRanges, level2Ranges);
				}
			}
			if (this.extraUnicodeToOracleMapping != null)
			{
				count = this.extraUnicodeToOracleMapping.Length;
				for (int i = 0; i < count; i++)
				{
					int unicode = this.extraUnicodeToOracleMapping[i][0];
					this.storeMappingRange(unicode, surrogateRanges, level2Ranges);
				}
			}
			// Each non-null entry recorded by storeMappingRange reserves one 256-entry block. The
			// extra mappings are counted too, because they need room in the same arrays.
			Enumeration enumeration = surrogateRanges.keys();
			int surrogateSize = 0;
			int level2Size = 0;
			while (enumeration.hasMoreElements())
			{
				object key = enumeration.nextElement();
				if ((char[])surrogateRanges.get(key) != null)
				{
					surrogateSize += 256;
				}
			}
			enumeration = level2Ranges.keys();
			while (enumeration.hasMoreElements())
			{
				object key = enumeration.nextElement();
				if ((char[])level2Ranges.get(key) != null)
				{
					level2Size += 256;
				}
			}
			if (surrogateSize != 0)
			{
				this.m_oraCharSurrogateLevel = new char[surrogateSize];
			}
			if (level2Size != 0)
			{
				// One extra block beyond the counted ones stays all 0xFFFF and serves as the
				// target for unused level-1 entries.
				this.m_oraCharLevel2 = new char[level2Size + 256];
			}
			for (int i = 0; i < surrogateSize; i++)
			{
				this.m_oraCharSurrogateLevel[i] = '\uFFFF';
			}
			for (int i = 0; i < level2Size + 256; i++)
			{
				this.m_oraCharLevel2[i] = '\uFFFF';
			}
			for (int i = 0; i < vector.size(); i++)
			{
				int[] array = (int[])vector.elementAt(i);
				int byte3 = array[0] >> 24 & 255;
				int byte2 = array[0] >> 16 & 255;
				int byte1 = array[0] >> 8 & 255;
				int byte0 = array[0] & 255;
				// A top byte of 216–219 (0xD8–0xDB) means the value is a packed pair whose high
				// surrogate is in the high-surrogate range, so it takes the surrogate path.
				if (byte3 >= 216 && byte3 < 220)
				{
					// Blocks are handed out in order of first use: level-1 and surrogate blocks
					// advance surrogateOffset, while final blocks advance level2Offset.
					if ((int)this.m_oraCharLevel1[byte3] == 65535)
					{
						this.m_oraCharLevel1[byte3] = (char)surrogateOffset;
						surrogateOffset += 256;
					}
					if ((int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] == 65535)
					{
						this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] = (char)surrogateOffset;
						surrogateOffset += 256;
					}
					if ((int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] == 65535)
					{
						this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] = (char)level2Offset;
						level2Offset += 256;
					}
					// Written only when empty, so if several bytes decode to the same Unicode
					// value, the lowest byte wins.
					if ((int)this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] + byte0] == 65535)
					{
						this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] + byte0] = (char)(array[1] & 65535);
					}
				}
				else
				{
					if ((int)this.m_oraCharLevel1[byte1] == 65535)
					{
						this.m_oraCharLevel1[byte1] = (char)level2Offset;
						level2Offset += 256;
					}
					if ((int)this.m_oraCharLevel2[(int)this.m_oraCharLevel1[byte1] + byte0] == 65535)
					{
						this.m_oraCharLevel2[(int)this.m_oraCharLevel1[byte1] + byte0] = (char)(array[1] & 65535);
					}
				}
			}
			// Extra mappings are written without the empty check, so they override entries made
			// from m_ucsChar.
			if (this.extraUnicodeToOracleMapping != null)
			{
				count = this.extraUnicodeToOracleMapping.Length;
				for (int i = 0; i < count; i++)
				{
					int unicode = this.extraUnicodeToOracleMapping[i][0];
					int byte3 = unicode >> 24 & 255;
					int byte2 = unicode >> 16 & 255;
					int byte1 = unicode >> 8 & 255;
					int byte0 = unicode & 255;
					if (byte3 >= 216 && byte3 < 220)
					{
						if ((int)this.m_oraCharLevel1[byte3] == 65535)
						{
							this.m_oraCharLevel1[byte3] = (char)surrogateOffset;
							surrogateOffset += 256;
						}
						if ((int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] == 65535)
						{
							this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] = (char)surrogateOffset;
							surrogateOffset += 256;
						}
						if ((int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] == 65535)
						{
							this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] = (char)level2Offset;
							level2Offset += 256;
						}
						this.m_oraCharLevel2[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharSurrogateLevel[(int)this.m_oraCharLevel1[byte3] + byte2] + byte1] + byte0] = (char)(this.extraUnicodeToOracleMapping[i][1] & 255);
					}
					else
					{
						if ((int)this.m_oraCharLevel1[byte1] == 65535)
						{
							this.m_oraCharLevel1[byte1] = (char)level2Offset;
							level2Offset += 256;
						}
						this.m_oraCharLevel2[(int)this.m_oraCharLevel1[byte1] + byte0] = (char)(this.extraUnicodeToOracleMapping[i][1] & 65535);
					}
				}
			}
			// A surrogate table exists only when some mapping needed one; the encoders use this
			// flag to reject or replace pairs.
			if (this.m_oraCharSurrogateLevel == null)
			{
				this.noSurrogate = true;
			}
			else
			{
				this.noSurrogate = false;
			}
			this.strictASCII = true;
			// Compares the first 128 entries of m_oraCharLevel2 with their own indexes to decide
			// whether the ASCII fast path is allowed.
			for (int i = 0; i < 128; i++)
			{
				if ((int)this.m_oraCharLevel2[i] != i)
				{
					this.strictASCII = false;
					break;
				}
			}
			// Redirects every unused high byte to the trailing empty block, so BMP lookups never
			// read a 0xFFFF offset. The pair lookups detect this value through
			// m_oraCharLevel2Size.
			for (int i = 0; i < 256; i++)
			{
				if ((int)this.m_oraCharLevel1[i] == 65535)
				{
					this.m_oraCharLevel1[i] = (char)level2Size;
				}
			}
			this.m_oraCharLevel2Size = level2Size;
		}

		/// <summary>
		/// Returns the same value used by toUnicodeWithReplacement for unmapped bytes.
		/// </summary>
		public override int getUCS2CharRep()
		{
			return this.m_ucsReplacement;
		}

		[HideFromJava]
		protected CharacterConverter1Byte(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
