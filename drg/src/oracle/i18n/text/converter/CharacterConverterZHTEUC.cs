/*
 * Decodes bytes into Unicode as follows: bytes up to 127 stand alone, higher bytes start a
 * two-byte code, and a two-byte prefix listed in m_ucsCharLeadingCode extends to a four-byte code
 * with a plane offset. Each code is resolved through a two-level table. m_ucsCharLevel1, indexed
 * by high byte plus plane offset, gives a row start in m_ucsCharLevel2, which is then indexed by
 * the low byte. The strict decoder throws SQLException 17154 on truncated or unmapped input. The
 * replacement decoder substitutes m_ucsCharReplacement for unmapped codes and stops at truncation.
 * Encoding is left to the base class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;

using IKVM.Attributes;

using java.sql;

using oracle.i18n.util;

namespace oracle.i18n.text.converter
{
	[Serializable]
	public class CharacterConverterZHTEUC : CharacterConverterLC
	{
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterZHTEUC()
		{
			m_groupId = 5;
			averageCharsPerByte = 1f;
			maxCharsPerByte = 1f;
			maxBytesPerChar = 4f;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] {
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			// i2 counts the bytes still unread while i1 moves forward, so the loop ends exactly at
			// the range end, and twice the byte count bounds the output.
			char[] chars = new char[i2 * 2];
			int count = 0;
			while (i2 > 0)
			{
				int code = barr[i1];
				int length = 1;
				int planeOffset = 0;
				if (code > 127)
				{
					if (i2 < 2)
					{
						throw new SQLException(GDKMessage.getORAMessage(17154), null, 17154);
					}
					code = (code << 8) | barr[i1 + 1];
					length = 2;
					// A linear scan of the prefix table; a match means the two bytes read so far
					// only choose a plane, and two more bytes follow.
					for (int k = 0; k < m_ucsCharLeadingCode.Length; k++)
					{
						if (code == m_ucsCharLeadingCode[k][0])
						{
							if (i2 < 4)
							{
								throw new SQLException(GDKMessage.getORAMessage(17154), null, 17154);
							}
							planeOffset = m_ucsCharLeadingCode[k][1];
							// Shifting left by 16 pushes the prefix out of the low half, leaving
							// the third byte in bits 8-15 and the fourth in bits 0-7. The sign
							// extension from the sbyte cast is masked off by 0xFF00.
							code = (code << 16) | ((sbyte)barr[i1 + 2] << 8 & 0xFF00) | barr[i1 + 3];
							length = 4;
							break;
						}
					}
				}
				// For example, bytes 0xA4 0xA1 give highIndex 0xA4 and lowIndex 0xA1, while a
				// four-byte code uses its third byte plus the plane offset as highIndex.
				int highIndex = (code >> 8 & 0xFF) + planeOffset;
				int lowIndex = code & 0xFF;
				int unicode;
				// A level-1 entry of 65535 means no row exists for that high index, and -1 in
				// level 2 means no mapping; either one is unconvertible here.
				if (m_ucsCharLevel1[highIndex] != 65535 && m_ucsCharLevel2[m_ucsCharLevel1[highIndex] + lowIndex] != -1)
				{
					unicode = m_ucsCharLevel2[m_ucsCharLevel1[highIndex] + lowIndex];
				}
				else
				{
					throw new SQLException(GDKMessage.getORAMessage(17154), null, 17154);
				}
				if ((uint)unicode > 65535u)
				{
					chars[count++] = (char)((uint)unicode >> 16);
					chars[count++] = (char)(unicode & 0xFFFF);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
				i2 -= length;
				i1 += length;
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			char[] chars = new char[i2 * 2];
			int count = 0;
			while (i2 > 0)
			{
				int code = barr[i1];
				int length = 1;
				int planeOffset = 0;
				if (code > 127)
				{
					if (i2 < 2)
					{
						break;
					}
					code = (code << 8) | barr[i1 + 1];
					length = 2;
					for (int k = 0; k < m_ucsCharLeadingCode.Length; k++)
					{
						if (code == m_ucsCharLeadingCode[k][0])
						{
							planeOffset = m_ucsCharLeadingCode[k][1];
							// A four-byte sequence cut short ends decoding with what was produced
							// so far, as the truncated two-byte case does through break.
							if (i2 < 4)
							{
								return java.lang.String.newhelper(chars, 0, count);
							}
							code = (code << 16) | ((sbyte)barr[i1 + 2] << 8 & 0xFF00) | barr[i1 + 3];
							length = 4;
							break;
						}
					}
				}
				int highIndex = (code >> 8 & 0xFF) + planeOffset;
				int lowIndex = code & 0xFF;
				int unicode;
				if (m_ucsCharLevel1[highIndex] != 65535 && m_ucsCharLevel2[m_ucsCharLevel1[highIndex] + lowIndex] != -1)
				{
					unicode = m_ucsCharLevel2[m_ucsCharLevel1[highIndex] + lowIndex];
				}
				else
				{
					unicode = m_ucsCharReplacement;
				}
				if ((uint)unicode > 65535u)
				{
					chars[count++] = (char)((uint)unicode >> 16);
					chars[count++] = (char)(unicode & 0xFFFF);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
				i2 -= length;
				i1 += length;
			}
			return java.lang.String.newhelper(chars, 0, count);
		}

		[Throws(new string[]
		{
			"java.io.IOException",
			"java.io.CharConversionException",
			"java.lang.IndexOutOfBoundsException"
		})]
		public virtual int ByteToCharConvert(byte[] barr, int i1, int i2, char[] charr, int i3, int i4)
		{
			return 0;
		}

		[Throws(new string[]
		{
			"java.io.IOException",
			"java.io.CharConversionException",
			"java.lang.IndexOutOfBoundsException"
		})]
		public virtual int CharToByteConvert(char[] charr, int i1, int i2, byte[] barr, int i3, int i4)
		{
			return 0;
		}

		static CharacterConverterZHTEUC()
		{
			serialVersionUID = GDKOracleMetaData.getOracleVersionID();
		}

		[HideFromJava]
		protected CharacterConverterZHTEUC(SerializationInfo info, StreamingContext context)
			: base(info, context)
		{
		}
	}
}
