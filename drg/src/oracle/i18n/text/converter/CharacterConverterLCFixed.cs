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
    public class CharacterConverterLCFixed : CharacterConverterLC 
    { 
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static long serialVersionUID = GDKOracleMetaData.getOracleVersionID();

		internal const int ORACHARBYTECNT = 4;

		public int m_4ByteOraCharReplacement;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public CharacterConverterLCFixed()
		{
			this.m_4ByteOraCharReplacement = 0;
			this.m_groupId = 3;
			// Four input bytes make one char, so on average there is 0.25 chars per byte.
			this.averageCharsPerByte = 0.25f;
			this.maxCharsPerByte = 1f;
			this.maxBytesPerChar = 4f;
		}
    	
		/// <summary>
		/// Converts a pair of unicode code points to an Oracle character
		/// </summary>
		/// <param name="high"> high part of surrogate pair. </param>
		/// <param name="low"> low part of surrogate pair, or 0 for a single character. </param>
		/// <returns>  the converted Oracle Character. </returns>
		/// <exception cref="SQLException"> </exception>
		[MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		internal override int toOracleCharacter(char high, char low)
		{
			int lowValue = (int)low;
			int highValue = (int)high;
			int oraChar = -1;
			// A nonzero low value means high and low form a surrogate pair. A zero low value means
			// high is looked up as a single char.
			if (lowValue != 0)
			{
				int highIndex = highValue >> 8 & 255;
				int highByte = (highValue & 255);
				int lowIndex = lowValue >> 8 & 255;
				int lowByte = (lowValue & 255);
				// A pair goes through four lookups: high's upper byte in level 1, high's low byte
				// in the surrogate level, low's upper byte in the surrogate level again, then
				// low's low byte in level 2. 65535 at any surrogate or level-1 step, or -1 in
				// level 2, leaves the pair unmapped.
				if (((int)this.m_oraCharLevel1[highIndex]) != 65535 && ((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)]) != 65535 && ((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) != 65535 && this.m_oraCharLevel2[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) + lowByte] != -1)
				{
					oraChar = this.m_oraCharLevel2[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) + lowByte];
				}
			}
			else
			{
				int charIndex = highValue >> 8 & 255;
				int charByte = (highValue & 255);
				if (((int)this.m_oraCharLevel1[charIndex]) != 65535 && ((int)this.m_oraCharLevel2[(int)((int)this.m_oraCharLevel1[charIndex] + charByte)]) != -1)
				{
					oraChar = this.m_oraCharLevel2[(int)((int)this.m_oraCharLevel1[charIndex] + charByte)];
				}
			}
			// -1 is the unmapped sentinel from both paths. Strict mode turns it into error 17155.
			if (oraChar == -1)
			{
				string message = GDKMessage.getORAMessage(17155);
				int errorNumber = 17155;
				throw new SQLException(message, null, errorNumber);
			}
			return oraChar;
		}

		internal override int toOracleCharacterWithReplacement(char high, char low)
		{
			int lowValue = (int)low;
			int highValue = (int)high;
			int oraChar = -1;
			if (lowValue != 0)
			{
				int highIndex = highValue >> 8 & 255;
				int highByte = (highValue & 255);
				int lowIndex = lowValue >> 8 & 255;
				int lowByte = (lowValue & 255);
				if (((int)this.m_oraCharLevel1[highIndex]) != 65535 && ((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)]) != 65535 && ((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) != 65535 && this.m_oraCharLevel2[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) + lowByte] != -1)
				{
					oraChar = this.m_oraCharLevel2[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharSurrogateLevel[(int)((int)this.m_oraCharLevel1[highIndex] + highByte)] + lowIndex)]) + lowByte];
				}
			}
			else
			{
				int charIndex = highValue >> 8 & 255;
				int charByte = (highValue & 255);
				if (((int)this.m_oraCharLevel1[charIndex]) != 65535 && ((int)this.m_oraCharLevel2[(int)((int)this.m_oraCharLevel1[charIndex] + charByte)]) != -1)
				{
					oraChar = this.m_oraCharLevel2[(int)((int)this.m_oraCharLevel1[charIndex] + charByte)];
				}
			}
			int result;
			// An unmapped char or pair becomes m_4ByteOraCharReplacement, which the constructor
			// sets to 0.
			if (oraChar == -1)
			{
				result = this.m_4ByteOraCharReplacement;
			}
			else
			{
				result = oraChar;
			}
			return result;
		}

		/// <summary>
		/// Convert byte array of Oracle chars to Unicode String.
		/// </summary>
		/// <param name="barr"> the byte array that is to be converted to Unicode String. </param>
		/// <param name="i1"> the offset value of the byte array from where the conversion needs to be started </param>
		/// <param name="i2"> the length of the region that needs to be converted. </param>
		/// <returns>  the converted Unicode String from the Oracle Character bytes. </returns>
		/// <exception cref="SQLException"> </exception>
		[MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(new string[]
		{
			"java.sql.SQLException"
		})]
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			// Four bytes yield at most two chars, so i2 * 2 is more than enough room.
			char[] chars = new char[i2 * 2];
			int count = 0;
			// Every Oracle char is exactly four bytes: a two-byte leading code and a two-byte
			// trailing code. Whole groups are consumed while four or more bytes remain.
			while (i2 >= 4)
			{
				int leadingCode = ((int)barr[i1] << 8 & 65280 | (int)barr[i1 + 1]);
				bool converted = false;
				// m_ucsCharLeadingCode pairs each known leading code with its level-1 offset. Only
				// the first matching pair is used. A leading code that is not listed fails with
				// error 17154.
				for (int i = 0; i < this.m_ucsCharLeadingCode.Length; i++)
				{
					if (leadingCode == this.m_ucsCharLeadingCode[i][0])
					{
						int offset = this.m_ucsCharLeadingCode[i][1];
						int trailingCode = ((int)barr[i1 + 2] << 8 & 65280 | (int)barr[i1 + 3]);
						// The high byte of the trailing code, plus the offset for the leading
						// code, selects the level-1 row. The low byte then indexes level 2 from
						// that row's start.
						int level1Index = (trailingCode >> 8 & 255) + offset;
						int lowByte = (trailingCode & 255);
						int unicode;
						if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
						{
							unicode = this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
						}
						else
						{
							string message = GDKMessage.getORAMessage(17154);
							int errorNumber = 17154;
							throw new SQLException(message, null, errorNumber);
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
						i2 -= 4;
						i1 += 4;
						converted = true;
						break;
					}
				}
				if (!converted)
				{
					string message2 = GDKMessage.getORAMessage(17154);
					int errorNumber2 = 17154;
					throw new SQLException(message2, null, errorNumber2);
				}
			}
			// Leftover bytes that do not make a full four-byte group are an error in strict mode.
			// For example, a length of 10 converts two chars and then throws.
			if (i2 != 0)
			{
				string message3 = GDKMessage.getORAMessage(17154);
				int errorNumber3 = 17154;
				throw new SQLException(message3, null, errorNumber3);
			}
			return new string(chars, 0, count);
		}
        
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			char[] chars = new char[i2 * 2];
			int count = 0;
			// In replacement mode, a trailing group shorter than four bytes is dropped silently.
			// An unknown leading code yields m_ucsCharReplacement without consulting the tables.
			while (i2 >= 4)
			{
				int leadingCode = ((int)barr[i1] << 8 & 65280 | (int)barr[i1 + 1]);
				// This starts as the replacement, so that a leading code with no match in the list
				// still produces one char.
				int unicode = this.m_ucsCharReplacement;
				for (int i = 0; i < this.m_ucsCharLeadingCode.Length; i++)
				{
					if (leadingCode == this.m_ucsCharLeadingCode[i][0])
					{
						int offset = this.m_ucsCharLeadingCode[i][1];
						int trailingCode = ((int)barr[i1 + 2] << 8 & 65280 | (int)barr[i1 + 3]);
						int level1Index = (trailingCode >> 8 & 255) + offset;
						int lowByte = (trailingCode & 255);
						if (((int)this.m_ucsCharLevel1[level1Index]) != 65535 && this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)] != -1)
						{
							unicode = this.m_ucsCharLevel2[(int)((int)this.m_ucsCharLevel1[level1Index] + lowByte)];
						}
						else
						{
							unicode = this.m_ucsCharReplacement;
						}
						break;
					}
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
				i2 -= 4;
				i1 += 4;
			}
			return new string(chars, 0, count);
		}

		/// <summary>
		/// Convert bytes to chars.
		/// </summary>
		/// <param name="barr"> the input array </param>
		/// <param name="i1"> input offset of buffer to begin converting </param>
		/// <param name="i2"> input length to be converted </param>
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
		protected CharacterConverterLCFixed(SerializationInfo info, StreamingContext context) : base(info, context)
		{ 
		}
    } 

} 
