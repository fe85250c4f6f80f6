/*
 * Builds a one-line version banner and stores it for getVersion. The banner is made from a product
 * name, five numeric version parts, an optional suffix character, an optional distribution name
 * and a release status. setVersion copies each piece into a 64-char buffer with tab separators. It
 * clips the text pieces and clamps the numbers so the result always fits. getVersion returns null
 * until setVersion has run.
 */
using Object = java.lang.Object;
using String = java.lang.String;
using StringBuffer = java.lang.StringBuffer;

namespace oracle.core.lvf
{
	public sealed class VersionMgr : Object
	{
		private readonly byte MAX_LEN = 64;

		private readonly byte MAX_PRODLEN = 30;

		private readonly byte MAX_VERLEN = 15;

		private readonly byte MAX_DISTLEN = 5;

		/// <summary>
		/// These are the release status codes read by setVersion; NONE leaves out the whole
		/// trailing section after the version number.
		/// </summary>
		public const byte ALPHA = 1;

		public const byte BETA = 2;

		public const byte PROD = 3;

		public const byte NONE = 4;

		private readonly string alpha = "Alpha";

		private readonly string beta = "Beta";

		private readonly string prod = "Production";

		private string version;

		/// <summary>
		/// The worst case is 30 name chars, a tab, 15 version chars (five two-digit parts, four
		/// dots and a suffix), a tab, 5 distribution chars, a tab and the 10-char "Production".
		/// That totals 63, which fits the buffer and the sbyte counters. For example, ("SQL", 8, 1,
		/// 7, 0, 0, '\0', null, PROD, 0) yields "SQL\t8.1.7.0.0\tProduction".
		/// </summary>
		public void setVersion(string str1, byte b1, byte b2, byte b3, byte b4, byte b5, char ch, string str2, byte b6, int i)
		{
			// Bytes are read as signed, so 200 becomes -56 and is later clamped to 0.
			int num = (int)((sbyte)b1);
			int num2 = (int)((sbyte)b2);
			int num3 = (int)((sbyte)b3);
			int num4 = (int)((sbyte)b4);
			int num5 = (int)((sbyte)b5);
			int num6 = (int)ch;
			int num7 = (int)((sbyte)b6);
			char[] array = new char[64];
			string text = "";
			// Names longer than 30 chars are cut to their first 30.
			sbyte b7 = (sbyte)String.instancehelper_length(str1);
			sbyte b8 = b7;
			if (b7 > 30)
			{
				b8 = 30;
			}
			sbyte b9 = 0;
			while ((int)b8-- > 0)
			{
				array[(int)b9] = String.instancehelper_charAt(str1, (int)b9);
				b9 += 1;
			}
			char[] array2 = array;
			sbyte b11 = b9;
			b9 = (sbyte)(b11 + 1);
			array2[b11] = '\t';
			// Each version part is clamped to 0..99 so it prints as at most two digits.
			if (num < 0)
			{
				num = 0;
			}
			if (num2 < 0)
			{
				num2 = 0;
			}
			if (num3 < 0)
			{
				num3 = 0;
			}
			if (num4 < 0)
			{
				num4 = 0;
			}
			if (num5 < 0)
			{
				num5 = 0;
			}
			if (num > 99)
			{
				num = 99;
			}
			if (num2 > 99)
			{
				num2 = 99;
			}
			if (num3 > 99)
			{
				num3 = 99;
			}
			if (num4 > 99)
			{
				num4 = 99;
			}
			if (num5 > 99)
			{
				num5 = 99;
			}
			string text2;
			// A zero char means no suffix; otherwise 'a' gives "8.1.7.0.0a".
			if (num6 != 0)
			{
				text2 = new StringBuffer().append(num).append(".").append(num2).append(".").append(num3).append(".").append(num4).append(".").append(num5).append((char)num6).toString();
			}
			else
			{
				text2 = new StringBuffer().append(num).append(".").append(num2).append(".").append(num3).append(".").append(num4).append(".").append(num5).toString();
			}
			sbyte b12 = (sbyte)String.instancehelper_length(text2);
			sbyte b13 = 0;
			while ((int)b12-- > 0)
			{
				char[] array3 = array;
				b11 = b9;
				b9 = (sbyte)(b11 + 1);
				array3[b11] = String.instancehelper_charAt(text2, (int)b13);
				b13 += 1;
			}
			if (num7 != 4)
			{
				b11 = b9;
				b9 = (sbyte)(b11 + 1);
				array[b11] = '\t';
				// The distribution name is clipped to 5 chars and gets its own trailing tab; when
				// it is null, the status text follows the first tab directly.
				if (str2 != null)
				{
					sbyte b15 = (sbyte)String.instancehelper_length(str2);
					sbyte b16 = b15;
					if (b15 > 5)
					{
						b16 = 5;
					}
					b13 = 0;
					while ((int)b16-- > 0)
					{
						array[(int)b9] = String.instancehelper_charAt(str2, (int)b13);
						b9 += 1;
						b13 += 1;
					}
					char[] array4 = array;
					b11 = b9;
					b9 = (sbyte)(b11 + 1);
					array4[b11] = '\t';
				}
				// A status other than 1, 2 or 3 leaves text empty, so the banner ends with a tab.
				switch (num7)
				{
				case 1:
					text = alpha;
					break;
				case 2:
					text = beta;
					break;
				case 3:
					text = prod;
					break;
				}
				b13 = 0;
				sbyte b31 = (sbyte)String.instancehelper_length(text);
				while ((int)b31-- > 0)
				{
					char[] array3 = array;
					b11 = b9;
					b9 = (sbyte)(b11 + 1);
					array3[b11] = String.instancehelper_charAt(text, (int)b13);
					b13 += 1;
				}
			}
			// Only the b9 characters actually written are kept, not the whole buffer.
			version = String.newhelper(array, 0, b9);
		}

		public string getVersion()
		{
			return version;
		}

		public VersionMgr()
		{
		}
	}
}
