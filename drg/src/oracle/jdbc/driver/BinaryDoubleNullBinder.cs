/*
 * Binds a SQL NULL for a binary double parameter: bind sets only the indicator entry to -1 and
 * writes no value bytes or length.
 */
namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;
	using BinaryDouble = oracle.sql.BINARY_DOUBLE;
	using IKVM.Attributes;

	[SourceFile("OraclePreparedStatement.java"), ModifiersAttribute((IKVM.Attributes.Modifiers)32)]
	sealed internal class BinaryDoubleNullBinder : BinaryDoubleBinder
	{
		[LineNumberTable(new byte[] {
			208, 58, 143, 102
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal BinaryDoubleNullBinder()
		{
		}

		[LineNumberTable(new byte[] {
			208, 58, 152, 102
		})]
		override internal void bind(OraclePreparedStatement paramOraclePreparedStatement, int paramInt1, int paramInt2, int paramInt3, byte[] paramArrayOfByte, char[] paramArrayOfChar, short[] paramArrayOfShort, int paramInt4, int paramInt5, int paramInt6, int paramInt7, int paramInt8, int paramInt9, bool paramBoolean)
		{
			paramArrayOfShort[paramInt9] = -1;
		}

		/// <summary>
		/// Returns this instance instead of the shared copying binder held by the base class.
		/// </summary>
		override internal Binder copyingBinder()
		{
			return this;
		}
	}

}
