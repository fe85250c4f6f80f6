/*
 * Binds CLOB parameters with type code 112 and a 4000-byte slot. It also supplies a shared copying
 * binder for reusing previously bound data.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using global::java.lang;
using global::java.sql;

namespace oracle.jdbc.driver
{
	[SourceFile("OraclePreparedStatement.java")]
	internal class ClobBinder : DatumBinder
	{
		[LineNumberTable(new byte[]
		{
			208, 64, 223, 104, 107
		})]
		internal static void init(Binder binder)
		{
			binder.type = 112;
			binder.bytelen = 4000;
		}

		[LineNumberTable(new byte[]
		{
			208, 64, 228, 232, 54, 235, 75, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ClobBinder() : base()
		{
			// All instances share the statement-wide static copying binder. init must follow to
			// set the type and length.
			theClobCopyingBinder = OraclePreparedStatementReadOnly.theStaticClobCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theClobCopyingBinder;
		}

		internal Binder theClobCopyingBinder;
	}
}
