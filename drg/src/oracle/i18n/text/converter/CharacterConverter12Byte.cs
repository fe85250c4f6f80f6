/*
 * Converts text between Unicode strings and a character set whose bytes 0 to 127 stand alone and
 * whose higher bytes start a two-byte code, using table lookups. Decoding reads m_ucsCharLevel1
 * and m_ucsCharLevel2, keyed by the high and low byte of the code. Encoding reads the reverse
 * tables m_oraCharLevel1, m_oraCharSurrogateLevel and m_oraCharLevel2, which
 * buildUnicodeToOracleMapping derives from the decode tables plus extraUnicodeToOracleMapping. So
 * the decode tables must be filled before that build, and the build must run before any encoding
 * call. Each direction has a strict variant that throws SQLException (17154 decoding, 17155
 * encoding) and a variant that substitutes replacement characters.
 */
using System;
using System.Runtime.Serialization;
using oracle.i18n.util;
using java.sql;
using java.util;

namespace oracle.i18n.text.converter
{
	/// <summary>
	/// The constructor leaves every table null, so whatever loads the public decode tables must do
	/// so before any conversion or table build.
	/// </summary>
	[Serializable]
	public class CharacterConverter12Byte : CharacterConverterOGS
	{
		internal static long serialVersionUID = GDKOracleMetaData.getOracleVersionID();

		internal const int ORACHARMASK = 255;

		internal const int UCSCHARWIDTH = 16;

		internal const int ORACHARWIDTH = 16;

		internal const int BYTEWIDTH = 8;

		internal const int BELOW_CJK = 12287;

		internal const short MAX_7BIT = 127;

		protected internal static int MAXLIMIT = 42000;

		public char[] m_ucsCharLevel1;

		/// <summary>
		/// Holds the decoded value at block start plus low byte, or -1 when unmapped; a value above
		/// 0xFFFF is a surrogate pair packed as high unit &lt;&lt; 16 | low unit.
		/// </summary>
		public int[] m_ucsCharLevel2;

		public int m_ucsCharReplacement;

		/// <summary>
		/// Indexed by the high byte of a BMP char or the top byte of a packed surrogate pair; -1
		/// means no block. For BMP chars the offset points into m_oraCharLevel2, for surrogates
		/// into m_oraCharSurrogateLevel.
		/// </summary>
		public int[] m_oraCharLevel1;

		/// <summary>
		/// Two chained 256-slot levels used only for surrogate pairs; -1 marks an absent block.
		/// </summary>
		public int[] m_oraCharSurrogateLevel;

		public char[] m_oraCharLevel2;

		public char m_1ByteOraCharReplacement;

		public char m_2ByteOraCharReplacement;

		/// <summary>
		/// Example: 0x8140 reads m_ucsCharLevel2[m_ucsCharLevel1[0x81] + 0x40]. Either sentinel
		/// along the way means unmapped and throws 17154.
		/// </summary>
		internal virtual int toUnicode(int a)
		{
			int num = a >> 8 & 255;
			int num2 = a & 255;
			int result;
			if (m_ucsCharLevel1[num] != '\uFFFF' && m_ucsCharLevel2[m_ucsCharLevel1[num] + num2] != -1)
			{
				result = m_ucsCharLevel2[m_ucsCharLevel1[num] + num2];
			}
			else
			{
				string oRAMessage = GDKMessage.getORAMessage(17154);
				throw new SQLException(oRAMessage, null, 17154);
			}
			return result;
		}

		/// <summary>
		/// Same lookup as toUnicode, but an unmapped code yields m_ucsCharReplacement instead of
		/// throwing.
		/// </summary>
		internal virtual int toUnicodeWithReplacement(int a)
		{
			int num = a >> 8 & 255;
			int num2 = a & 255;
			int result;
			if (m_ucsCharLevel1[num] != '\uFFFF' && m_ucsCharLevel2[m_ucsCharLevel1[num] + num2] != -1)
			{
				result = m_ucsCharLevel2[m_ucsCharLevel1[num] + num2];
			}
			else
			{
				result = m_ucsCharReplacement;
			}
			return result;
		}

		/// <summary>
		/// b == 0 means a is a single BMP char, looked up through level1 by its high byte and
		/// level2 by its low byte. Otherwise a and b form a surrogate pair walked through four
		/// levels: high and low byte of a, then high and low byte of b. Any sentinel leaves num3 at
		/// 0xFFFF.
		/// </summary>
		internal virtual char toOracleCharacterWithReplacement(char a, char b)
		{
			int num = b;
			int num2 = a;
			int num3 = 65535;
			int num5;
			int num4;
			if (num != 0)
			{
				num5 = (num2 >> 8 & 255);
				num4 = (num2 & 255);
				int num6 = num >> 8 & 255;
				int num7 = num & 255;
				if (m_oraCharLevel1[num5] != -1 && m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] != -1 && m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] != -1 && m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] + num7] != '\uFFFF')
				{
					num3 = m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] + num7];
				}
			}
			else
			{
				num5 = (num2 >> 8 & 255);
				num4 = (num2 & 255);
				if (m_oraCharLevel1[num5] != -1 && m_oraCharLevel2[m_oraCharLevel1[num5] + num4] != '\uFFFF')
				{
					num3 = m_oraCharLevel2[m_oraCharLevel1[num5] + num4];
				}
			}
			char result;
			// Unmapped chars above BELOW_CJK (12287) get the two-byte replacement, and that covers
			// every high surrogate. The rest get the one-byte replacement.
			if (num3 == '\uFFFF')
			{
				if (num2 > 12287)
				{
					result = m_2ByteOraCharReplacement;
				}
				else
				{
					result = m_1ByteOraCharReplacement;
				}
			}
			else
			{
				result = (char)num3;
			}
			return result;
		}

		/// <summary>
		/// Same table walk as toOracleCharacterWithReplacement, but an unmapped char throws 17155.
		/// </summary>
		internal virtual char toOracleCharacter(char a, char b)
		{
			int num = b;
			int num2 = a;
			int num3 = 65535;
			int num5;
			int num4;
			if (num != 0)
			{
				num5 = (num2 >> 8 & 255);
				num4 = (num2 & 255);
				int num6 = num >> 8 & 255;
				int num7 = num & 255;
				if (m_oraCharLevel1[num5] != -1 && m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] != -1 && m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] != -1 && m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] + num7] != '\uFFFF')
				{
					num3 = m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num5] + num4] + num6] + num7];
				}
			}
			else
			{
				num5 = (num2 >> 8 & 255);
				num4 = (num2 & 255);
				if (m_oraCharLevel1[num5] != -1 && m_oraCharLevel2[m_oraCharLevel1[num5] + num4] != '\uFFFF')
				{
					num3 = m_oraCharLevel2[m_oraCharLevel1[num5] + num4];
				}
			}
			char result;
			if (num3 == '\uFFFF')
			{
				string oRAMessage = GDKMessage.getORAMessage(17155);
				throw new SQLException(oRAMessage, null, 17155);
			}
			else
			{
				result = (char)num3;
			}
			return result;
		}

		public override char getOraChar1ByteRep()
		{
			return m_1ByteOraCharReplacement;
		}

		public override char getOraChar2ByteRep()
		{
			return m_2ByteOraCharReplacement;
		}

		/// <summary>
		/// Checks only the block sentinel; an unmapped entry inside an existing block is -1 in
		/// m_ucsCharLevel2 already, so -1 is returned either way.
		/// </summary>
		private int toUnicodeNoException(int a)
		{
			int num = a >> 8 & 255;
			int num2 = a & 255;
			int result;
			if (m_ucsCharLevel1[num] != '\uFFFF')
			{
				result = m_ucsCharLevel2[m_ucsCharLevel1[num] + num2];
			}
			else
			{
				result = -1;
			}
			return result;
		}

		/// <summary>
		/// maxBytesPerChar of 2 matches the longest code the encoders write.
		/// </summary>
		public CharacterConverter12Byte()
		{
			m_ucsCharLevel1 = null;
			m_ucsCharLevel2 = null;
			m_ucsCharReplacement = 0;
			m_oraCharLevel1 = null;
			m_oraCharSurrogateLevel = null;
			m_oraCharLevel2 = null;
			m_1ByteOraCharReplacement = '\0';
			m_2ByteOraCharReplacement = '\0';
			m_groupId = 1;
			averageCharsPerByte = 1f;
			maxCharsPerByte = 1f;
			maxBytesPerChar = 2f;
		}

		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			// Output holds at most two chars per input byte, since even a one-byte code may decode
			// to a packed surrogate pair.
			int num = i1 + i2;
			char[] array = new char[i2 * 2];
			int num2 = 0;
			for (int num3 = i1; num3 < num; num3++)
			{
				int a = barr[num3];
				// A lead byte in the last position has no trail byte and throws 17154.
				if (a > 127)
				{
					if (num3 >= num - 1)
					{
						string oRAMessage = GDKMessage.getORAMessage(17154);
						throw new SQLException(oRAMessage, null, 17154);
					}
					else
					{
						// The lead byte is shifted into the high byte and masked with HIBYTEMASK
						// before the trail byte is OR-ed in; num3 then skips the trail byte.
						a = ((sbyte)barr[num3] << 8 & HIBYTEMASK | barr[num3 + 1]);
						num3++;
					}
				}
				int num4 = toUnicode(a);
				// A value above 0xFFFF is written as two chars, high unit first, matching the
				// packing in m_ucsCharLevel2.
				if ((num4 & 4294967295L) > 65535L)
				{
					array[num2++] = (char)(num4 >> 16);
					array[num2++] = (char)(num4 & 65535);
				}
				else
				{
					array[num2++] = (char)num4;
				}
			}
			return new string(array, 0, num2);
		}

		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			int num = i1 + i2;
			char[] array = new char[i2 * 2];
			int num2 = 0;
			for (int num3 = i1; num3 < num; num3++)
			{
				int a = barr[num3];
				if (a > 127)
				{
					// A dangling lead byte at the end is dropped without output rather than
					// replaced.
					if (num - num3 < 2)
					{
						break;
					}
					a = ((sbyte)barr[num3] << 8 & HIBYTEMASK | barr[num3 + 1]);
					num3++;
				}
				int num4 = toUnicodeWithReplacement(a);
				if ((num4 & 4294967295L) > 65535L)
				{
					array[num2++] = (char)(num4 >> 16);
					array[num2++] = (char)(num4 & 65535);
				}
				else
				{
					array[num2++] = (char)num4;
				}
			}
			return new string(array, 0, num2);
		}

		public override byte[] toOracleString(string str)
		{
			int num = str.Length;
			if (num == 0)
			{
				return new byte[0];
			}
			char[] array = new char[num];
			str.CopyTo(0, array, 0, num);
			// Each char yields at most two bytes, so num * 4 always exceeds num2 and the result is
			// trimmed to num2 bytes.
			byte[] array2 = new byte[num * 4];
			int num2 = 0;
			for (int i = 0; i < num; i++)
			{
				int num3;
				// A high surrogate must be followed by a low surrogate (U+DC00 to U+DFFF) or 17155
				// is thrown. A lone low surrogate falls to the else branch and is looked up as an
				// ordinary char.
				if (array[i] >= '\ud800' && array[i] < '\udc00')
				{
					if (i + 1 >= num || array[i + 1] < '\udc00' || array[i + 1] > '\udfff')
					{
						string oRAMessage = GDKMessage.getORAMessage(17155);
						throw new SQLException(oRAMessage, null, 17155);
					}
					else
					{
						num3 = toOracleCharacter(array[i], array[i + 1]);
						i++;
					}
				}
				else
				{
					num3 = toOracleCharacter(array[i], '\0');
				}
				// Codes with a nonzero high byte are written as two bytes, high first. Codes below
				// 256 take one byte, so a two-byte code with a zero high byte cannot be emitted.
				if (num3 >> 8 != 0)
				{
					array2[num2++] = (byte)(num3 >> 8);
					array2[num2++] = (byte)num3;
				}
				else
				{
					array2[num2++] = (byte)num3;
				}
			}
			byte[] array3;
			if (num2 < array2.Length)
			{
				array3 = new byte[num2];
				Array.Copy(array2, 0, array3, 0, num2);
			}
			else
			{
				array3 = array2;
			}
			return array3;
		}

		public override byte[] toOracleStringWithReplacement(string str)
		{
			int num = str.Length;
			if (num == 0)
			{
				return new byte[0];
			}
			char[] array = new char[num];
			str.CopyTo(0, array, 0, num);
			byte[] array2 = new byte[num * 4];
			int num2 = 0;
			for (int i = 0; i < num; i++)
			{
				int num3;
				if (array[i] >= '\ud800' && array[i] < '\udc00')
				{
					// A broken surrogate writes both bytes of m_2ByteOraCharReplacement and
					// advances one char only, so the following char is still converted on its own.
					if (i + 1 >= num || array[i + 1] < '\udc00' || array[i + 1] > '\udfff')
					{
						array2[num2++] = (byte)(m_2ByteOraCharReplacement >> 8);
						array2[num2++] = (byte)m_2ByteOraCharReplacement;
						continue;
					}
					num3 = toOracleCharacterWithReplacement(array[i], array[i + 1]);
					i++;
				}
				else
				{
					num3 = toOracleCharacterWithReplacement(array[i], '\0');
				}
				if (num3 >> 8 != 0)
				{
					array2[num2++] = (byte)(num3 >> 8);
					array2[num2++] = (byte)num3;
				}
				else
				{
					array2[num2++] = (byte)num3;
				}
			}
			byte[] array3;
			if (num2 < array2.Length)
			{
				array3 = new byte[num2];
				Array.Copy(array2, 0, array3, 0, num2);
			}
			else
			{
				array3 = array2;
			}
			return array3;
		}

		/// <summary>
		/// The answer depends only on the encoded value: a char that really maps to a code equal to
		/// either replacement also returns true.
		/// </summary>
		protected internal override bool isOraCharacterReplacement(char ch1, char ch2)
		{
			int num = ch1;
			int num2 = ch2;
			int num3 = toOracleCharacterWithReplacement((char)num, (char)num2);
			bool result;
			if (num3 != (int)getOraChar1ByteRep() && num3 != (int)getOraChar2ByteRep())
			{
				result = false;
			}
			else
			{
				result = true;
			}
			return result;
		}

		/// <summary>
		/// Inverts the decode tables over codes 0 to 65534, then applies
		/// extraUnicodeToOracleMapping. storeMappingRange records each Unicode value in hashMap and
		/// hashMap2. Each non-null entry there then reserves 256 slots in m_oraCharSurrogateLevel
		/// or m_oraCharLevel2 respectively.
		/// </summary>
		public override void buildUnicodeToOracleMapping()
		{
			m_oraCharLevel1 = new int[256];
			m_oraCharSurrogateLevel = null;
			m_oraCharLevel2 = null;
			// Collects [Unicode value, code] pairs in ascending code order.
			Vector vector = new Vector(45055, 12287);
			Hashtable hashMap = new Hashtable();
			Hashtable hashMap2 = new Hashtable();
			int num = 0;
			int num2 = 0;
			for (int i = 0; i < 256; i++)
			{
				m_oraCharLevel1[i] = -1;
			}
			for (int i = 0; i < 65535; i++)
			{
				int num3;
				if ((num3 = toUnicodeNoException(i)) != -1)
				{
					int[] array = new int[2];
					array[0] = num3;
					array[1] = i;
					vector.addElement(array);
					storeMappingRange(num3, hashMap, hashMap2);
				}
			}
			if (extraUnicodeToOracleMapping != null)
			{
				int[][] array2 = extraUnicodeToOracleMapping;
				int num4 = array2.Length;
				for (int i = 0; i < num4; i++)
				{
					int num5 = array2[i][0];
					storeMappingRange(num5, hashMap, hashMap2);
				}
			}
			Enumeration enumerator = hashMap.keys();
			int num6 = 0;
			int num7 = 0;
			while (enumerator.hasMoreElements())
			{
				object current = enumerator.nextElement();
				char[] array3 = (char[])hashMap.get(current);
				if (array3 != null)
				{
					num6 += 256;
				}
			}
			enumerator = hashMap2.keys();
			while (enumerator.hasMoreElements())
			{
				object current2 = enumerator.nextElement();
				char[] array4 = (char[])hashMap2.get(current2);
				if (array4 != null)
				{
					num7 += 256;
				}
			}
			if (num6 != 0)
			{
				m_oraCharSurrogateLevel = new int[num6];
			}
			if (num7 != 0)
			{
				m_oraCharLevel2 = new char[num7];
			}
			// Fill with the sentinels the encode lookups test for.
			for (int i = 0; i < num6; i++)
			{
				m_oraCharSurrogateLevel[i] = -1;
			}
			for (int i = 0; i < num7; i++)
			{
				m_oraCharLevel2[i] = '\uFFFF';
			}
			for (int i = 0; i < vector.size(); i++)
			{
				int[] array5 = (int[])vector.elementAt(i);
				// Splits the Unicode value into four bytes. A top byte of 216 to 219 (0xD8 to
				// 0xDB) is a high surrogate from a packed pair; BMP values use only the low two
				// bytes.
				int num8 = array5[0] >> 24 & 255;
				int num9 = array5[0] >> 16 & 255;
				int num10 = array5[0] >> 8 & 255;
				int num11 = array5[0] & 255;
				if (num8 < 216 || num8 >= 220)
				{
					// Blocks are handed out on first use, 256 slots at a time: num counts slots in
					// m_oraCharLevel2 and num2 counts slots in m_oraCharSurrogateLevel.
					if (m_oraCharLevel1[num10] == -1)
					{
						m_oraCharLevel1[num10] = num;
						num += 256;
					}
					// Only the first code seen for a Unicode value is kept, so when several codes
					// decode to the same char, the lowest one is used for encoding.
					if (m_oraCharLevel2[m_oraCharLevel1[num10] + num11] == '\uFFFF')
					{
						m_oraCharLevel2[m_oraCharLevel1[num10] + num11] = (char)(array5[1] & 65535);
					}
				}
				else
				{
					// The slots follow the same walk toOracleCharacter uses for pairs: top byte
					// and second byte pick surrogate-level blocks, the third byte picks the final
					// block, and the low byte the slot.
					if (m_oraCharLevel1[num8] == -1)
					{
						m_oraCharLevel1[num8] = num2;
						num2 += 256;
					}
					if (m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] == -1)
					{
						m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] = num2;
						num2 += 256;
					}
					if (m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] == -1)
					{
						m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] = num;
						num += 256;
					}
					if (m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] + num11] == '\uFFFF')
					{
						m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] + num11] = (char)(array5[1] & 65535);
					}
				}
			}
			// Extra mappings are written without checking for an existing entry, so they override
			// any entry derived from the decode tables.
			if (extraUnicodeToOracleMapping != null)
			{
				int[][] array6 = extraUnicodeToOracleMapping;
				int num12 = array6.Length;
				for (int i = 0; i < num12; i++)
				{
					int num13 = array6[i][0];
					int num8 = num13 >> 24 & 255;
					int num9 = num13 >> 16 & 255;
					int num10 = num13 >> 8 & 255;
					int num11 = num13 & 255;
					if (num8 < 216 || num8 >= 220)
					{
						if (m_oraCharLevel1[num10] == -1)
						{
							m_oraCharLevel1[num10] = num;
							num += 256;
						}
						m_oraCharLevel2[m_oraCharLevel1[num10] + num11] = (char)(extraUnicodeToOracleMapping[i][1] & 65535);
					}
					else
					{
						if (m_oraCharLevel1[num8] == -1)
						{
							m_oraCharLevel1[num8] = num2;
							num2 += 256;
						}
						if (m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] == -1)
						{
							m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] = num2;
							num2 += 256;
						}
						if (m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] == -1)
						{
							m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] = num;
							num += 256;
						}
						m_oraCharLevel2[m_oraCharSurrogateLevel[m_oraCharSurrogateLevel[m_oraCharLevel1[num8] + num9] + num10] + num11] = (char)(extraUnicodeToOracleMapping[i][1] & 65535);
					}
				}
			}
		}

		/// <summary>
		/// Lists every decodable code from 0 through 65535 as [code, Unicode value]; toUnicode
		/// throws for unmapped codes, and those are skipped. The pair order is the reverse of
		/// extraUnicodeToOracleMapping's.
		/// </summary>
		public override void extractCodepoints(Vector v)
		{
			int num = 0;
			int num2 = 65535;
			for (int i = num; i <= num2; i++)
			{
				try
				{
					int[] array = new int[2];
					array[0] = i;
					array[1] = toUnicode(i);
					v.addElement(array);
				}
				catch (SQLException)
				{
				}
			}
		}

		/// <summary>
		/// Appends a fresh two-element copy of each extra mapping as [Unicode value, code]; nothing
		/// is added when there are none.
		/// </summary>
		public override void extractExtraMappings(Vector v)
		{
			if (extraUnicodeToOracleMapping == null)
			{
				return;
			}
			int num = extraUnicodeToOracleMapping.Length;
			for (int i = 0; i < num; i++)
			{
				int[] array = new int[2];
				array[0] = extraUnicodeToOracleMapping[i][0];
				array[1] = extraUnicodeToOracleMapping[i][1];
				v.addElement(array);
			}
		}

		public override bool hasExtraMappings()
		{
			return extraUnicodeToOracleMapping != null;
		}

		public override int getUCS2CharRep()
		{
			return m_ucsCharReplacement;
		}

		public virtual int ByteToCharConvert(byte[] barr, int i1, int i2, char[] charr, int i3, int i4)
		{
			return 0;
		}

		public virtual int CharToByteConvert(char[] charr, int i1, int i2, byte[] barr, int i3, int i4)
		{
			return 0;
		}

		/// <summary>
		/// Used by .NET serialization; restoring state is left entirely to the base constructor.
		/// </summary>
		protected CharacterConverter12Byte(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
