/*
 * Exposes Oracle character sets through the java.nio CharsetProvider service: lookup by name goes
 * straight to OraCharset.getInstance, and enumeration builds a charset for each name CharsetMeta
 * reports.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.lang;
using java.nio.charset;
using java.nio.charset.spi;
using java.util;
using oracle.i18n.text.converter;

namespace oracle.i18n.text
{
	public sealed class OraCharsetProvider : CharsetProvider
	{
		[LineNumberTable(new byte[]
		{
			159,
			182,
			102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public OraCharsetProvider()
		{
		}

		[LineNumberTable((ushort)52)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override Charset charsetForName(string str)
		{
			// The name is passed on unchanged, with no prefix added.
			return OraCharset.getInstance(str);
		}

		[LineNumberTable(new byte[]
		{
			12,
			139,
			104,
			130,
			135,
			223,
			5,
			133,
			228,
			56,
			230,
			76
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override Iterator charsets()
		{
			string[] availableCharacterSets = CharsetMeta.getInstance().getAvailableCharacterSets();
			object[] array = new object[availableCharacterSets.Length];
			int num = 0;
			for (int i = 0; i < availableCharacterSets.Length; i++)
			{
				// Each name gets the X-ORACLE- prefix. A null result is overwritten on the next
				// pass because num does not advance: names A, B, C with B missing leave A and C in
				// the first two slots and num at 2.
				array[num] = OraCharset.getInstance(new StringBuffer().append("X-ORACLE-").append(availableCharacterSets[i]).toString());
				if (array[num] != null)
				{
					num++;
				}
			}
			return new OraCharsetIterator(array, num);
		}
	}
}
