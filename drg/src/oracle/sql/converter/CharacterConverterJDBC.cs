/*
 * Loads JDBC character converters by Oracle character set id and caches them for the whole
 * process. getInstance turns the id into a zero-padded hex resource name and reads the converter
 * from a ConverterArchive. It builds the converter's Unicode-to-Oracle mapping, then stores it in
 * m_converterStore under the hex id. All lookups, loads and inserts run under a lock on that map.
 * storeMappingRange folds one four-byte mapping into per-prefix minimum and maximum byte ranges
 * held in two tables.
 */
namespace oracle.sql.converter
{
	[global::System.Serializable()]
	public abstract class CharacterConverterJDBC : global::oracle.sql.converter.CharacterConverters
	{
		internal const string CONVERTERNAMEPREFIX = "converter_xcharset/lx2";

		/// <summary>
		/// Source of the leading zeros that pad the hex id to four digits.
		/// </summary>
		internal const string CONVERTERIDPREFIX = "0000";

		internal const int HIBYTEMASK = 65280;

		internal const int LOWBYTEMASK = 255;

		internal const int STORE_INCREMENT = 10;

		/// <summary>
		/// Value for an Oracle character that has no valid mapping.
		/// </summary>
		internal const int INVALID_ORA_CHAR = -1;

		internal const int FIRSTBSHIFT = 24;

		internal const int SECONDBSHIFT = 16;

		internal const int THIRDBSHIFT = 8;

		internal const int UB2MASK = 65535;

		internal const int UB4MASK = 65535;

		[global::IKVM.Attributes.LineNumberTable(69)]
		static CharacterConverterJDBC()
		{
			// The cache is created once per process; keys are hex id strings and values are loaded
			// converters.
			CharacterConverterJDBC.m_converterStore = new global::java.util.HashMap();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::System.Runtime.CompilerServices.SpecialName()]
		protected internal static void ClassInitialize()
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(51)]
		public CharacterConverterJDBC()
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			35,
			98,
			98,
			98,
			135,
			140,
			145,
			131,
			239,
			85,
			237,
			47,
			191,
			21,
			135,
			191,
			9,
			131,
			239,
			71,
			237,
			60,
			102,
			141,
			105
		})]
		public static global::oracle.sql.converter.CharacterConverters getInstance(int oracleId)
		{
			// Lowercase hex without leading zeros, so id 871 gives "367".
			string hexId = global::java.lang.Integer.toHexString(oracleId);
			// The lock covers lookup, load and insert together. A second caller for the same id
			// waits, then finds the entry the first one cached.
			lock (CharacterConverterJDBC.m_converterStore)
			{
				global::oracle.sql.converter.CharacterConverterJDBC converter = (global::oracle.sql.converter.CharacterConverterJDBC)CharacterConverterJDBC.m_converterStore.get(hexId);
				if (converter != null)
				{
					return converter;
				}
				// Pads to four hex digits: for "367", Substring(0, 1) adds "0", giving
				// "converter_xcharset/lx20367". An id above 0xFFFF makes the length negative, and
				// Substring throws.
				string converterName = string.Concat(new string[]
				{
					"converter_xcharset/lx2",
					"0000".Substring(0, 4 - hexId.Length),
					hexId
				});
				global::oracle.sql.converter.ConverterArchive converterArchive = new global::oracle.sql.converter.ConverterArchive();
				// The archive entry name is the converter name plus ".glb".
				converter = (global::oracle.sql.converter.CharacterConverterJDBC)converterArchive.readObj(converterName + ".glb");
				if (converter == null)
				{
					// A failed load is not cached, so a later call for the same id tries the
					// archive again.
					return null;
				}
				// The mapping is built before the converter goes into the store, so every
				// converter this method caches has already been prepared.
				converter.buildUnicodeToOracleMapping();
				CharacterConverterJDBC.m_converterStore.put(hexId, converter);
				return converter;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[]
		{
			81,
			107,
			107,
			106,
			104,
			104,
			113,
			208,
			203,
			143,
			132,
			244,
			70,
			145,
			102,
			200,
			141,
			166,
			141,
			198,
			171,
			143,
			132,
			244,
			70,
			145,
			102,
			200,
			141,
			166,
			141,
			198,
			203,
			143,
			132,
			244,
			70,
			145,
			102,
			200,
			141,
			166,
			141,
			198,
			107
		})]
		protected internal override void storeMappingRange(int mapping, global::java.util.Hashtable partialRangeTable, global::java.util.Hashtable fullRangeTable)
		{
			// Splits the mapping into four bytes: 0xD8123456 gives 0xD8, 0x12, 0x34, 0x56.
			int firstByte = mapping >> 24 & 255;
			int secondByte = mapping >> 16 & 255;
			int thirdByte = mapping >> 8 & 255;
			int fourthByte = mapping & 255;
			// Keys are the first byte, the top two bytes and the top three bytes; for 0xD8123456
			// they are 0xD8, 0xD812 and 0xD81234.
			global::java.lang.Integer key = new global::java.lang.Integer(firstByte);
			global::java.lang.Integer key2 = new global::java.lang.Integer(mapping >> 16 & 65535);
			global::java.lang.Integer key3 = new global::java.lang.Integer(mapping >> 8 & 16777215);
			// The unsigned shift keeps the top six bits, and 54 is binary 110110, so only first
			// bytes 0xD8 through 0xDB take this branch. For 0xD8123456, 0xD8 >> 2 is 54.
			if ((int)((uint)mapping >> 26) == 54)
			{
				char[] range = (char[])partialRangeTable.get(key);
				if (range == null)
				{
					// A pair of {0xFF, 0} marks an empty range; min above max cannot come from a
					// real update.
					range = new char[]
					{
						'\u00ff',
						'\0'
					};
				}
				// The first byte recorded sets both ends to that byte.
				if (range[0] == '\u00ff' && range[1] == '\0')
				{
					range[0] = (char)secondByte;
					range[1] = (char)secondByte;
				}
				else
				{
					// Later bytes only widen the range: adding 0x10 to [0x30, 0x30] gives [0x10,
					// 0x30].
					if (secondByte < ((int)range[0] & 65535))
					{
						range[0] = (char)secondByte;
					}
					if (secondByte > ((int)range[1] & 65535))
					{
						range[1] = (char)secondByte;
					}
				}
				// The put is needed for a newly created array; an existing array has already been
				// changed in place.
				partialRangeTable.put(key, range);
				// A second partial entry, keyed by the top two bytes, tracks the range of third
				// bytes.
				range = (char[])partialRangeTable.get(key2);
				if (range == null)
				{
					range = new char[]
					{
						'\u00ff',
						'\0'
					};
				}
				if (range[0] == '\u00ff' && range[1] == '\0')
				{
					range[0] = (char)thirdByte;
					range[1] = (char)thirdByte;
				}
				else
				{
					if (thirdByte < ((int)range[0] & 65535))
					{
						range[0] = (char)thirdByte;
					}
					if (thirdByte > ((int)range[1] & 65535))
					{
						range[1] = (char)thirdByte;
					}
				}
				partialRangeTable.put(key2, range);
			}
			// Every mapping, not only those in the branch above, adds its fourth byte to the range
			// kept under its top three bytes.
			char[] range2 = (char[])fullRangeTable.get(key3);
			if (range2 == null)
			{
				range2 = new char[]
				{
					'\u00ff',
					'\0'
				};
			}
			if (range2[0] == '\u00ff' && range2[1] == '\0')
			{
				range2[0] = (char)fourthByte;
				range2[1] = (char)fourthByte;
			}
			else
			{
				if (fourthByte < ((int)range2[0] & 65535))
				{
					range2[0] = (char)fourthByte;
				}
				if (fourthByte > ((int)range2[1] & 65535))
				{
					range2[1] = (char)fourthByte;
				}
			}
			// Stores the range back so a pair created for a new prefix is kept.
			fullRangeTable.put(key3, range2);
		}

		[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Static | global::IKVM.Attributes.Modifiers.Final)]
		internal static global::java.util.HashMap m_converterStore;

		[global::IKVM.Attributes.HideFromJava()]
		protected CharacterConverterJDBC(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : base(info, context)
		{
		}
	}
}
