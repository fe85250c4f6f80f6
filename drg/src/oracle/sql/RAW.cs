/*
 * Holds raw binary data and converts it to bytes, text and streams. Input comes in as a byte
 * array, which goes to Datum's storage, or as a string. The object constructor and newRAW read a
 * string as hexadecimal through hexString2Bytes and hexDigit2Nibble, while oldRAW reads it as
 * ISO8859_1 with one byte per character. The character and ascii stream conversions expand each
 * stored byte into two characters through DBConversion.
 */
using oracle.jdbc.driver;
using oracle.jdbc.util;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using IKVM.Attributes;
using System;

namespace oracle.sql
{
	[Serializable]
	[Signature("Loracle/sql/Datum;")]
	[SourceFile("RAW.java")]
	public class RAW : Datum
	{
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 141, 199
		})]
		public RAW(byte[] barr) : base(barr)
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 169, 232, 69, 
			136, 142, 136, 211, 
			232, 70
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		}), Obsolete]
		public RAW(object obj) : this()
		{
			// A byte array goes to setShareBytes, a string is parsed as hex, and anything else,
			// null included, raises SQL error 59 carrying the object.
			if (obj is byte[])
			{
				this.setShareBytes((byte[])obj);
			}
			else if (obj is string)
			{
				this.setShareBytes(RAW.hexString2Bytes((string)obj));
			}
			else
			{
				DatabaseError.throwSqlException(59, obj);
			}
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159, 126, 99, 137, 
			132, 255, 11, 70
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal static int hexDigit2Nibble(char c)
		{
			int num = (int)c;
			// Character.digit with radix 16 maps 0-9, a-f and A-F to 0..15 and returns -1 for
			// anything else, which becomes an SQLException naming the bad character.
			int num2 = java.lang.Character.digit((char)num, 16);
			if (num2 == -1)
			{
				throw new java.sql.SQLException("Invalid hex digit: " + c);
			}
			return num2;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 126, 198
		})]
		public RAW()
		{
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			45, 103, 135, 170, 
			98, 130, 99, 135, 
			143, 108, 215, 170, 
			134, 31, 1, 230, 
			73
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		}), Signature("(Ljava/lang/String;)[B")]
		public static byte[] hexString2Bytes(string str)
		{
			int num = str.Length;
			char[] array = new char[num];
			str.CopyTo(0, array, 0, num);
			int num2 = 0;
			int num3 = 0;
			// Empty input yields a new zero-length array.
			if (num == 0)
			{
				return new byte[0];
			}
			byte[] array2;
			// An odd length is read as if a leading 0 were present, so the first character alone
			// fills byte 0: "ABC" gives two bytes, 0x0A (10) and 0xBC (188).
			if (num % 2 > 0)
			{
				(array2 = new byte[(num + 1) / 2])[num2++] = (byte)RAW.hexDigit2Nibble(array[num3++]);
			}
			else
			{
				array2 = new byte[num / 2];
			}
			while (num2 < array2.Length)
			{
				// Each remaining byte takes two characters, high nibble first: "1F" becomes (1 <<
				// 4) | 15 = 31.
				array2[num2] = (byte)((RAW.hexDigit2Nibble(array[num3++]) << 4) | RAW.hexDigit2Nibble(array[num3++]));
				num2++;
			}
			return array2;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			108, 231, 69
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public static RAW newRAW(object obj)
		{
			// Uses the same hex reading as the object constructor, so newRAW("AB") holds the
			// single byte 171.
			return new RAW(obj);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 81, 136, 103, 
			194, 247, 75, 226, 
			55, 225, 71, 204, 
			201, 231, 70
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public static RAW oldRAW(object obj)
		{
			RAW result;
			if (obj is string)
			{
				string text = (string)obj;
				byte[] array = null;
				try
				{
					// Here a string is taken one character per byte, so oldRAW("AB") holds bytes
					// 65 and 66, unlike newRAW.
					array = java.lang.String.instancehelper_getBytes(text, "ISO8859_1");
				}
				catch (java.io.UnsupportedEncodingException)
				{
					DatabaseError.throwSqlException(109, "ISO8859_1 character encoding not found");
				}
				result = new RAW(array);
			}
			else
			{
				result = new RAW(obj);
			}
			return result;
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 230, 135, 223, 
			8, 194
		})]
		public override bool isConvertibleTo(java.lang.Class c)
		{
			string name;
			// Only String, InputStream and Reader targets give true.
			return (name = c.getName()).Equals("java.lang.String") || name.Equals("java.io.InputStream") || name.Equals("java.io.Reader");
		}
		[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(325), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override object toJdbc()
		{
			return this.getBytes();
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160, 255, 204
		})]
		public override string stringValue()
		{
			return RepConversion.bArray2String(this.getBytes());
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 18, 104, 105, 
			135, 137, 199
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.Reader characterStreamValue()
		{
			int @int = (int)this.getLength();
			// Two characters per stored byte, sized from getLength(); RAWBytesToHexChars fills
			// them from that many leading bytes.
			char[] array = new char[@int * 2];
			byte[] bytes = this.shareBytes();
			DBConversion.RAWBytesToHexChars(bytes, @int, array);
			return new java.io.CharArrayReader(array);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161, 43, 104, 105, 
			135, 137, 137, 139, 
			200
		}), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.InputStream asciiStreamValue()
		{
			int @int = (int)this.getLength();
			char[] array = new char[@int * 2];
			byte[] bytes = this.shareBytes();
			DBConversion.RAWBytesToHexChars(bytes, @int, array);
			// The characters are narrowed to one byte each, giving an ASCII stream of 2 *
			// getLength() bytes.
			byte[] destination = new byte[@int * 2];
			DBConversion.javaCharsToAsciiBytes(array, @int * 2, destination);
			return new java.io.ByteArrayInputStream(destination);
		}
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining), LineNumberTable(442), Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public override java.io.InputStream binaryStreamValue()
		{
			return this.getStream();
		}
		[LineNumberTable(466)]
		public override object makeJdbcArray(int i)
		{
			// Array of i null byte arrays, matching the byte[] that toJdbc returns.
			return new byte[i][];
		}
		[Modifiers(Modifiers.Final | Modifiers.Private | Modifiers.Static), Signature("Ljava/lang/String;")]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		[HideFromJava]
		protected RAW(SerializationInfo info, StreamingContext context) : base(info, context)
		{
		}
	}
}
