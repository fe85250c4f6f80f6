/*
 * Provides Simplified Chinese messages for the same two converter error codes as a list resource
 * bundle. Entries are built in the constructor and handed to the base class through getContents.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;

namespace oracle.i18n.text.converter
{
	public class Messages_zh_CN : java.util.ListResourceBundle
	{
		[LineNumberTable(new byte[]
		{
			159,
			164,
			232,
			73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public Messages_zh_CN()
		{
			Messages_zh_CN messages_zh_CN = this;
			// Keys match those in the other language bundles here, so one code resolves to the
			// message for whichever of these bundles is loaded.
			this.contents = new object[][]
			{
				new object[]
				{
					"17154",
					"无法将 Oracle 字符映射到 Unicode"
				},
				new object[]
				{
					"17155",
					"无法将 Unicode 映射到 Oracle 字符"
				}
			};
		}

		[SpecialName, MethodImpl(MethodImplOptions.NoInlining)]
		public static void dub()
		{
		}

		public override object[][] getContents()
		{
			return this.contents;
		}

		[HideFromJava]
		static Messages_zh_CN()
		{
			java.util.ListResourceBundle.__n3f1040d18b54b1c2cd1e4b5e();
		}

		private object[][] contents;
	}
}
