/*
 * Adapts a CharacterConverterOGS to OraCharset by sending both factories and all four conversion
 * methods to it. The converter can be given at construction or left null, as getInstance does.
 * Each method then looks it up by oracleId on first use and reuses it afterwards.
 */
using IKVM.Attributes;
using java.nio.charset;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	[Modifiers(Modifiers.Super)]
	internal sealed class OraCharsetWithConverter : OraCharset
	{
		/// <summary>
		/// Filled in lazily; every member checks it for null before use.
		/// </summary>
		private CharacterConverterOGS charConverter;

		[LineNumberTable(new byte[] { 159, 181, 106, 103 })]
		internal OraCharsetWithConverter(string name, int oracleId, CharacterConverterOGS convObj)
			: base(name, oracleId)
		{
			charConverter = convObj;
		}

		[LineNumberTable(46)]
		internal new static OraCharset getInstance(string name, int oracleId)
		{
			return new OraCharsetWithConverter(name, oracleId, null);
		}

		[LineNumberTable(new byte[]
		{
			2, 104, 150
		})]
		public override CharsetDecoder newDecoder()
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			// The decoder's ratios come straight from the converter.
			return new OraCharsetDecoder(this, charConverter.getAverageRatio(), charConverter.getMaxRatio());
		}

		[LineNumberTable(new byte[]
		{
			13, 104, 182, 252, 69, 103,
			135, 255, 30, 72
		})]
		public override CharsetEncoder newEncoder()
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			// For group ids 6 and 3, the encoder's replacement is the converter's two-byte value,
			// high byte first. Example: 0xA1A1 gives {0xA1, 0xA1}.
			if (charConverter.getGroupId() == 6 || charConverter.getGroupId() == 3)
			{
				int oraChar2ByteRep = charConverter.getOraChar2ByteRep();
				// The encoder's average ratio is the reciprocal of the converter's average ratio.
				return new OraCharsetEncoder(this, 1f / charConverter.getAverageRatio(), charConverter.getMaxBytesRatio(), new byte[2]
				{
					(byte)(oraChar2ByteRep >> 8),
					(byte)oraChar2ByteRep
				});
			}
			return new OraCharsetEncoder(this, 1f / charConverter.getAverageRatio(), charConverter.getMaxBytesRatio());
		}

		[LineNumberTable(new byte[]
		{
			42, 104, 150
		})]
		internal override string toStringWithReplacement(byte[] oraBytes, int ibest, int len)
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			return charConverter.toUnicodeStringWithReplacement(oraBytes, ibest, len);
		}

		[LineNumberTable(new byte[]
		{
			52, 104, 150
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override string toString(byte[] oraBytes, int ibest, int len)
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			return charConverter.toUnicodeString(oraBytes, ibest, len);
		}

		[LineNumberTable(new byte[]
		{
			61, 104, 150
		})]
		internal override byte[] convertWithReplacement(string javaString)
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			return charConverter.toOracleStringWithReplacement(javaString);
		}

		[LineNumberTable(new byte[]
		{
			70, 104, 150
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override byte[] convert(string javaString)
		{
			if (charConverter == null)
			{
				charConverter = CharacterConverterOGS.getInstance(oracleId);
			}
			return charConverter.toOracleString(javaString);
		}
	}
}
