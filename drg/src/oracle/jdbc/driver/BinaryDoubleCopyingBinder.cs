/*
 * Builds a byte-copying binder whose settings come from BinaryDoubleBinder.init, applied once to
 * each new instance.
 */
namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	using BinaryDouble = oracle.sql.BINARY_DOUBLE;
	using IKVM.Attributes;

	[SourceFile("OraclePreparedStatement.java"), ModifiersAttribute((IKVM.Attributes.Modifiers)32)]
	sealed internal class BinaryDoubleCopyingBinder : ByteCopyingBinder
	{
		/// <summary>
		/// The base constructor runs first, so BinaryDoubleBinder.init sets up an already-built
		/// ByteCopyingBinder.
		/// </summary>
		[LineNumberTable(new byte[] {
			208, 58, 165, 104, 102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal BinaryDoubleCopyingBinder()
			: base()
		{
			// Type 101 and length 8 come from BinaryDoubleBinder.
			BinaryDoubleBinder.init(this);
		}
	}

}
