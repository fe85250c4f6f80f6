using System;
using System.Runtime.Serialization;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter 
{ 
    using SQLException = java.sql.SQLException;
    using GDKOracleMetaData = oracle.i18n.util.GDKOracleMetaData;
    using Vector = java.util.Vector;
    using ikvm.@internal;
    using IKVM.Attributes;

    [Serializable]
    public class CharacterConverterJAEUC : CharacterConverterLC 
    { 
		[Modifiers(Modifiers.Static | Modifiers.Final)] 
		internal static long serialVersionUID = GDKOracleMetaData.getOracleVersionID();

		internal const int LEADINGCODE = 0x8f;

		[MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override int toUnicode(int oraChar)
		{
			int planeOffset = 0;
			// Bits 16 and up equal to 143 select the second plane of the level-1 table by adding
			// 256 to the index. Any other upper value is ignored and the first plane is used.
			if ((oraChar >> 16 & 65535) == 143)
			{
				planeOffset = 256;
			}
			int level1Index = (oraChar >> 8 & 255) + planeOffset;
			int lowByte = (oraChar & 255);
			if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
			{
				return this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
			}
			string message = GDKMessage.getORAMessage(17154);
			int errorNumber = 17154;
			throw new SQLException(message, null, errorNumber);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterJAEUC()
		{
		    // Input may take up to 4 bytes per char. Each byte maps to at most one char.
		    this.m_groupId = 2;
			this.averageCharsPerByte = 1f;
			this.maxCharsPerByte = 1f;
			this.maxBytesPerChar = 4f;
		}

        
        /// <summary>
		/// Converts Oracle chars to Unicode code points.
		/// </summary>
		/// <param name="oraChar"> an Oracle Character to be converted </param>
		/// <returns>  the Unicode code point </returns>
		internal override int toUnicodeWithReplacement(int oraChar)
		{
			// This follows the same plane and lookup rules as toUnicode. An unmapped code returns
			// m_ucsCharReplacement instead of throwing.
			int planeOffset = 0;
			if ((oraChar >> 16 & 65535) == 143)
			{
				planeOffset = 256;
			}
			int level1Index = (oraChar >> 8 & 255) + planeOffset;
			int lowByte = (oraChar & 255);
			int result;
			if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
			{
				result = this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
			}
			else
			{
				result = this.m_ucsCharReplacement;
			}
			return result;
		}

							
        /// <summary>
		/// Converts a string of Oracle a-char to a Unicode string.
		/// </summary>
		/// <param name="barr"> the byte array that is to be converted to Unicode String. </param>
		/// <param name="i1"> the offset value of the byte array from where the conversion needs to be started. </param>
		/// <param name="i2"> the length of the region that needs to be converted. </param>
		/// <returns>  the converted Unicode String from the Oracle Character bytes. </returns>
		/// <exception cref="SQLException"> </exception>
		[MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			// Each input byte yields at most two chars, so i2 * 2 always fits. For example, 3
			// bytes give room for 6 chars.
			char[] chars = new char[i2 * 2];
			int count = 0;
			while (i2 > 0)
			{
				int code = (int)barr[i1];
				int planeOffset = 0;
				int byteCount;
				if (code == 143)
				{
					// A lead byte 143 needs two more bytes. A shorter tail is rejected here rather
					// than read past the region.
					if (i2 < 3)
					{
						string message = GDKMessage.getORAMessage(17154);
						int errorNumber = 17154;
						throw new SQLException(message, null, errorNumber);
					}
					// In a three-byte sequence, the lead byte 143 only selects the second plane.
					// The code is built from the two bytes that follow it, and the lookup adds 256
					// to the first-level index. For example, bytes 8F A1 B2 use level-1 slot 0xA1
					// + 256 and low byte 0xB2.
					code = ((int)barr[i1 + 1] << 8 & 65280 | (int)barr[i1 + 2]);
					byteCount = 3;
					planeOffset = 256;
				}
				else
				{
					// Bytes 0 to 127 stand alone. Any other lead byte starts a two-byte code,
					// which is formed from this byte and the next.
					if (code <= 127)
					{
						byteCount = 1;
					}
					else
					{
						if (i2 < 2)
						{
							string message2 = GDKMessage.getORAMessage(17154);
							int errorNumber2 = 17154;
							throw new SQLException(message2, null, errorNumber2);
						}
						code = ((int)barr[i1] << 8 & 65280 | (int)barr[i1 + 1]);
						byteCount = 2;
					}
				}
				int level1Index = (code >> 8 & 255) + planeOffset;
				int lowByte = (code & 255);
				int unicode;
				// A level-1 entry of 65535 marks an empty row. A level-2 entry of -1 marks an
				// unmapped code. Either one fails the character with error 17154.
				if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
				{
					unicode = this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
				}
				else
				{
					string message3 = GDKMessage.getORAMessage(17154);
					int errorNumber3 = 17154;
					throw new SQLException(message3, null, errorNumber3);
				}
				// A mapped value above 65535 holds two UTF-16 units packed as high and low halves.
				// It is written as two chars, high half first. This is why the buffer is sized at
				// two chars per input byte.
				if ((unicode & 4294967295L) > 65535L)
				{
					chars[count++] = (char)(unicode >> 16);
					chars[count++] = (char)(unicode & 65535);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
				i2 -= byteCount;
				i1 += byteCount;
			}
			return new string(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			char[] chars = new char[i2 * 2];
			int count = 0;
			while (i2 > 0)
			{
				int code = (int)barr[i1];
				int planeOffset = 0;
				int byteCount;
				if (code == 143)
				{
					if (i2 < 3)
					{
						// Replacement mode stops at a truncated trailing sequence instead of
						// throwing. The chars converted so far are returned and the partial bytes
						// are dropped.
						break;
					}
					code = ((int)barr[i1 + 1] << 8 & 65280 | (int)barr[i1 + 2]);
					byteCount = 3;
					planeOffset = 256;
				}
				else
				{
					if (code <= 127)
					{
						byteCount = 1;
					}
					else
					{
						if (i2 < 2)
						{
							// A lone lead byte at the end is dropped the same way as a truncated
							// three-byte sequence.
							break;
						}
						code = ((int)barr[i1] << 8 & 65280 | (int)barr[i1 + 1]);
						byteCount = 2;
					}
				}
				int level1Index = (code >> 8 & 255) + planeOffset;
				int lowByte = (code & 255);
				int unicode;
				if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
				{
					unicode = this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
				}
				else
				{
					// An unmapped code becomes the replacement char and conversion continues.
					unicode = this.m_ucsCharReplacement;
				}
				if ((unicode & 4294967295L) > 65535L)
				{
					chars[count++] = (char)(unicode >> 16);
					chars[count++] = (char)(unicode & 65535);
				}
				else
				{
					chars[count++] = (char)unicode;
				}
				i2 -= byteCount;
				i1 += byteCount;
			}
			return new string(chars, 0, count);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public override void extractCodepoints(Vector v)
		{
			// Codes that toUnicode rejects throw SQLException. Those codes are skipped, so v
			// receives only mapped [code, unicode] pairs.
			for (int i = 0; i <= 65535; i++)
			{
				try
				{
					int[] pair = new int[]
					{
						i,
						this.toUnicode(i)
					};
					v.addElement(pair);
				}
				catch (SQLException)
				{
				}
			}
			// 143 shifted left 16 bits gives the first code of the plane that toUnicode maps with
			// the 256 offset. This loop covers all 65536 codes of that plane.
			int first = 9371648;
			int last = first + 65535;
			for (int j = first; j <= last; j++)
			{
				try
				{
					int[] pair2 = new int[]
					{
						j,
						this.toUnicode(j)
					};
					v.addElement(pair2);
				}
				catch (SQLException)
				{
				}
			}
		}
        
        /// <summary>
		/// Convert bytes to chars. 
		/// </summary>
		/// <param name="barr"> the input array </param>
		/// <param name="i1"> input offset of buffer to begin converting </param>
		/// <param name="i2"> input length to be converted. </param>
		/// <param name="charr"> the output array </param>
		/// <param name="i3"> output offset to begin writing results </param>
		/// <param name="i4"> maximum number of characters to write in output buffer </param>
		/// <returns>  the number of characters written. </returns>
		/// <exception cref="IOException"> </exception>
		/// <exception cref="CharConversionException"> </exception>
		/// <exception cref="IndexOutOfBoundsException"> </exception>
		[ThrowsAttribute(new string[]
		{
			"java.io.IOException",
			"java.io.CharConversionException",
			"java.lang.IndexOutOfBoundsException"
		})]
		public virtual int ByteToCharConvert(byte[] barr, int i1, int i2, char[] charr, int i3, int i4)
		{
			return 0;
		}

		/// <summary>
		/// Convert chars to bytes 
		/// </summary>
		/// <param name="charr"> the input array </param>
		/// <param name="i1"> input offset of buffer to begin converting </param>
		/// <param name="i2"> input length to be converted </param>
		/// <param name="barr"> the output array </param>
		/// <param name="i3"> output offset to begin writing results </param>
		/// <param name="i4"> maximum number of characters to write in output buffer </param>
		/// <returns>  the number of byte written to the output buffer. </returns>
		/// <exception cref="IOException"> </exception>
		/// <exception cref="CharConversionException"> </exception>
		/// <exception cref="IndexOutOfBoundsException"> </exception>
		[ThrowsAttribute(new string[]
		{
			"java.io.IOException",
			"java.io.CharConversionException",
			"java.lang.IndexOutOfBoundsException"
		})]
		public virtual int CharToByteConvert(char[] charr, int i1, int i2, byte[] barr, int i3, int i4)
		{
			return 0;
		}

		// constructor used for Serialization support 
		[HideFromJava]
		protected CharacterConverterJAEUC(SerializationInfo info, StreamingContext context) : base(info, context)
		{ 
		}
    } 

} 
