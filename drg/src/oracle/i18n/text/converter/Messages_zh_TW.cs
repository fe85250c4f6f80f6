/*
 * Provides Traditional Chinese messages for the two converter error codes, one per mapping
 * direction. The constructor builds the code/message table, and getContents returns it for the
 * base class's key lookup.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter
{
	public class Messages_zh_TW : java.util.ListResourceBundle
	{
		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159,
			164,
			232,
			73
		})]
		public Messages_zh_TW()
		{
			Messages_zh_TW messages_zh_TW = this;
			// Same two keys as the Simplified Chinese table; only the message wording differs
			// between the two tables.
			this.contents = new object[][]
			{
				new object[]
				{
					"17154",
					"無法將 Oracle 字元對應至 Unicode"
				},
				new object[]
				{
					"17155",
					"無法將 Unicode 對應至 Oracle 字元"
				}
			};
		}

		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static void duc()
		{
		}

		public override object[][] getContents()
		{
			return this.contents;
		}

		[HideFromJava]
		static Messages_zh_TW()
		{
			java.util.ListResourceBundle.__n3f1040d18b54b1c2cd1e4b5e();
		}

		private object[][] contents;
	}
}
