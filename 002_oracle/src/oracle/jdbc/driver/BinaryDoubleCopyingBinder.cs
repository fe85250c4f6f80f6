namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	using BinaryDouble = oracle.sql.BINARY_DOUBLE;
	using IKVM.Attributes;

	[SourceFile("OraclePreparedStatement.java"), ModifiersAttribute((IKVM.Attributes.Modifiers)32)]
	sealed internal class BinaryDoubleCopyingBinder : BinaryDoubleBinder
	{
		[LineNumberTable(new byte[] {
			208, 58, 165, 104, 102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal BinaryDoubleCopyingBinder()
			: base()
		{
			// Type and length are set again on this instance, giving the same values as the base
			// constructor.
			init(this);
		}
	}

}
