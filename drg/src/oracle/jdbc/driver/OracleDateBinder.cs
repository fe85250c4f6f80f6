/*
 * Builds a binder whose type code and byte length are fixed by init. copyingBinder returns the
 * binder read from OraclePreparedStatementReadOnly.theStaticDateCopyingBinder at construction
 * time; no new binder is created.
 */
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using IKVM.Attributes;
	using IKVM.Runtime;
	using java.lang;
	using java.sql;
	using oracle.sql;

	[SourceFile("OraclePreparedStatement.java"), Modifiers(Modifiers.Synchronized)]
	internal sealed class OracleDateBinder : DatumBinder
	{
		internal Binder theDateCopyingBinder;
		
		[LineNumberTable(new byte[] { 208, 62, 237, 104, 103 })]
		internal static void  init(Binder binder)
		{
			binder.type = 12;
			binder.bytelen = 7;
		}

		[LineNumberTable(new byte[] { 208, 62, 242, 232, 54, 235, 75, 102 }), MethodImpl(MethodImplOptions.NoInlining)]
		internal OracleDateBinder() : base()
		{
			// The static field is read once here, so later changes to it do not reach instances
			// that already exist.
			theDateCopyingBinder = OraclePreparedStatementReadOnly.theStaticDateCopyingBinder;
			OracleDateBinder.init(this);
		}

		internal override Binder copyingBinder()
		{
		    return theDateCopyingBinder;
		}
	}
}
