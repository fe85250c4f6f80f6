/*
 * Converts between a fixed two-bytes-per-code encoding and .NET strings, relying on lookup methods
 * from the 12Byte converter base. Decoding joins each pair of adjacent bytes into a big-endian
 * code, maps it with toUnicode or toUnicodeWithReplacement, and splits any result above 0xFFFF
 * into two UTF-16 units. Encoding walks the string, joins high and low surrogates before lookup,
 * and writes each mapped value as two bytes, high byte first. The strict variants throw
 * SQLException on malformed input, while the replacement variants substitute a value instead.
 */
using System;
namespace oracle.i18n.text.converter
{
	[Serializable]
	public class CharacterConverter2ByteFixed : CharacterConverter12Byte
	{
		static CharacterConverter2ByteFixed()
		{
			CharacterConverter12Byte.drv();
			serialVersionUID = oracle.i18n.util.GDKOracleMetaData.getOracleVersionID();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName]
		public static void dsg()
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		
		public CharacterConverter2ByteFixed() : base()
		{
			this.m_groupId = 6;
			this.averageCharsPerByte = 0.5f;
			// maxCharsPerByte is 1 rather than 0.5 because a single two-byte code can decode into
			// a surrogate pair of two chars.
			this.maxCharsPerByte = 1f;
			this.maxBytesPerChar = 2f;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		
		public override string toUnicodeString(byte[] barr, int i1, int i2)
		{
			// num is the exclusive end of the input range; the buffer holds i2 chars, one per
			// input byte, which still fits when every two-byte code decodes into two chars.
			int num = i1 + i2;
			char[] array = new char[i2];
			int num2 = 0;
			for (int i = i1; i < num; i++)
			{
				int num3 = (int)barr[i];
				// A code needs a byte after the current one, so an odd trailing byte with no
				// partner raises error 17154.
				if (i < num - 1)
				{
					// The sbyte cast sign-extends the first byte, which is shifted into the high
					// byte and masked with HIBYTEMASK before the second byte is OR-ed in; together
					// with the loop's own increment, the extra i++ consumes two bytes per code.
					num3 = (((int)(sbyte)barr[i] << 8) & HIBYTEMASK | (int)barr[i + 1]);
					i++;
				}
				else
				{
					string oRAMessage = global::oracle.i18n.text.converter.GDKMessage.getORAMessage(17154);
					int errorcode = 17154;
					throw new global::java.sql.SQLException(oRAMessage, null, errorcode);
				}
				int unicode = this.toUnicode(num3);
				if ((unicode & 4294967295L) > 65535L)
				{
					array[num2++] = (char)(unicode >> 16);
					array[num2++] = (char)(unicode & 65535);
				}
				else
				{
					array[num2++] = (char)unicode;
				}
			}
			return new string(array, 0, num2);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		
		public override string toUnicodeStringWithReplacement(byte[] barr, int i1, int i2)
		{
			int num = i1 + i2;
			char[] array = new char[i2];
			int num2 = 0;
			for (int i = i1; i < num; i++)
			{
				// Unlike the strict decoder, a lone trailing byte is not an error: its single byte
				// value is passed on as the code.
				int num3 = (int)barr[i];
				if (i < num - 1)
				{
					num3 = (((int)(sbyte)barr[i] << 8) & HIBYTEMASK | (int)barr[i + 1]);
					i++;
				}
				int unicodeWithReplacement = this.toUnicodeWithReplacement(num3);
				if ((unicodeWithReplacement & 4294967295L) > 65535L)
				{
					array[num2++] = (char)(unicodeWithReplacement >> 16);
					array[num2++] = (char)(unicodeWithReplacement & 65535);
				}
				else
				{
					array[num2++] = (char)unicodeWithReplacement;
				}
			}
			return new string(array, 0, num2);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		
		public override byte[] toOracleString(string str)
		{
			int num = str.Length;
			if (num == 0)
			{
				return new byte[0];
			}
			char[] array = new char[num];
			str.CopyTo(0, array, 0, num);
			// Each UTF-16 unit yields at most two bytes, so twice the length is an upper bound.
			byte[] array2 = new byte[num * 2];
			int num2 = 0;
			for (int i = 0; i < num; i++)
			{
				int oracleCharacter;
				// A high surrogate (D800–DBFF) must be followed by a low surrogate (DC00–DFFF);
				// both go to the lookup together and two chars are consumed, otherwise error 17155
				// is thrown.
				if (array[i] >= '\ud800' && array[i] < '\udc00')
				{
					if (i + 1 >= num || array[i + 1] < '\udc00' || array[i + 1] > '\udfff')
					{
						string oRAMessage = global::oracle.i18n.text.converter.GDKMessage.getORAMessage(17155);
						int errorcode = 17155;
						throw new global::java.sql.SQLException(oRAMessage, null, errorcode);
					}
					oracleCharacter = this.toOracleCharacter(array[i], array[i + 1]);
					i++;
				}
				else
				{
					// Any other char, including a stray low surrogate, is looked up alone with
					// '\0' as the second argument.
					oracleCharacter = this.toOracleCharacter(array[i], '\0');
				}
				array2[num2++] = (byte)(oracleCharacter >> 8);
				array2[num2++] = (byte)oracleCharacter;
			}
			if (num2 < array2.Length)
			{
				byte[] array3 = new byte[num2];
				global::System.Array.Copy(array2, 0, array3, 0, num2);
				return array3;
			}
			return array2;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		
		public override byte[] toOracleStringWithReplacement(string str)
		{
			int num = str.Length;
			if (num == 0)
			{
				return new byte[0];
			}
			char[] array = new char[num];
			str.CopyTo(0, array, 0, num);
			byte[] array2 = new byte[num * 2];
			int num2 = 0;
			for (int i = 0; i < num; i++)
			{
				int oracleCharacterWithReplacement;
				if (array[i] >= '\ud800' && array[i] < '\udc00')
				{
					if (i + 1 >= num || array[i + 1] < '\udc00' || array[i + 1] > '\udfff')
					{
						// A high surrogate without a following low surrogate emits the replacement
						// code and advances only one char, so the next char is still converted.
						array2[num2++] = (byte)(this.m_2ByteOraCharReplacement >> 8);
						array2[num2++] = (byte)this.m_2ByteOraCharReplacement;
						continue;
					}
					oracleCharacterWithReplacement = this.toOracleCharacterWithReplacement(array[i], array[i + 1]);
					i++;
				}
				else
				{
					oracleCharacterWithReplacement = this.toOracleCharacterWithReplacement(array[i], '\0');
				}
				array2[num2++] = (byte)(oracleCharacterWithReplacement >> 8);
				array2[num2++] = (byte)oracleCharacterWithReplacement;
			}
			if (num2 < array2.Length)
			{
				byte[] array3 = new byte[num2];
				global::System.Array.Copy(array2, 0, array3, 0, num2);
				return array3;
			}
			return array2;
		}
		/// <summary>
		/// Deserialization constructor; it hands the info and context straight to the base.
		/// </summary>
		[IKVM.Attributes.HideFromJava]
		protected CharacterConverter2ByteFixed(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : base(info, context)
		{
		}
		[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Final | global::IKVM.Attributes.Modifiers.Static)]
		internal static long serialVersionUID;
	}
}
