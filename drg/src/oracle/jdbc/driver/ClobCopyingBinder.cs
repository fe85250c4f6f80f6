/*
 * Copying binder for CLOB parameters. It reuses the byte-copying bind logic but takes type 112 and
 * the 4000-byte length from ClobBinder.init.
 */
using System.Runtime.CompilerServices;
using ikvm.@internal;
using IKVM.Attributes;
using IKVM.Runtime;
using global::java.lang;
using global::java.sql;

namespace oracle.jdbc.driver
{
	[SourceFile("OraclePreparedStatement.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class ClobCopyingBinder : ByteCopyingBinder
	{
		[LineNumberTable(new byte[]
		{
			208, 64, 242, 104, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ClobCopyingBinder() : base()
		{
			ClobBinder.init(this);
		}
	}
}
