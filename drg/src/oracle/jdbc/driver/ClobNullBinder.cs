/*
 * Binds a null CLOB parameter. bind only sets the null indicator to -1 and writes no bytes, so
 * copyingBinder returns the binder itself, because a null needs nothing copied.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using global::java.lang;
using global::java.sql;

namespace oracle.jdbc.driver
{
	[SourceFile("OraclePreparedStatement.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class ClobNullBinder : ClobBinder
	{
		[LineNumberTable(new byte[]
		{
			208, 64, 252, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal ClobNullBinder()
		{
		}

		[LineNumberTable(new byte[]
		{
			208, 65, 5, 102
		})]
		internal override void bind(OraclePreparedStatement ops, int numBinds, int bindIndicatorSubRange, int outFormat, byte[] bindBytes, char[] bindChars, short[] bindInds, int charLengthMaxSeen, int sizeAtName, int ibValue, int ibCharValue, int ibToffset, int ibPadded, bool fourByteOutChar)
		{
			// Leaves the value bytes untouched; the -1 indicator alone marks the value as null.
			bindInds[ibPadded] = -1;
		}

		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
