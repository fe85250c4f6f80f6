/*
 * Fills a character bind slot by copying data that is already bound instead of converting a value
 * again. bind copies the chars, the null indicator and the length from one of two places: the
 * statement's last-bound arrays, or the slot one sizeAtName below in the same buffer.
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
	internal abstract class CharCopyingBinder : Binder
	{
		[LineNumberTable((ushort)15135)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal CharCopyingBinder()
		{
		}

		/// <summary>
		/// Returns itself because this binder already copies.
		/// </summary>
		internal override Binder copyingBinder()
		{
			return this;
		}

		[LineNumberTable(new byte[]
		{
			208, 58, 191, 131, 103, 105, 109, 141,
			106, 129, 137, 101, 197, 99, 102, 108,
			108, 163, 108
		})]
		internal override void bind(OraclePreparedStatement ops, int numBinds, int bindIndicatorSubRange, int outFormat, byte[] bindBytes, char[] bindChars, short[] bindInds, int charLengthMaxSeen, int sizeAtName, int ibValue, int ibCharValue, int ibToffset, int ibPadded, bool fourByteOutChar)
		{
			char[] sourceChars;
			int sourceOffset;
			int length;
			// Subrange 0 reads from the statement's lastBound arrays. Any other subrange copies
			// from the slot just before it in bindChars.
			if (bindIndicatorSubRange == 0)
			{
				sourceChars = ops.lastBoundChars;
				sourceOffset = ops.lastBoundCharOffsets[numBinds];
				bindInds[ibPadded] = ops.lastBoundInds[numBinds];
				bindInds[ibToffset] = ops.lastBoundLens[numBinds];
				// The data already sits at the target position, so only the indicators needed
				// updating.
				if (sourceChars == bindChars && sourceOffset == ibCharValue)
				{
					return;
				}
				length = ops.lastBoundCharLens[numBinds];
				// Caps the copy at the slot width.
				if (length > sizeAtName)
				{
					length = sizeAtName;
				}
			}
			else
			{
				sourceChars = bindChars;
				// Example: sizeAtName 10 and ibCharValue 30 copy chars 20..29 into 30..39.
				sourceOffset = ibCharValue - sizeAtName;
				bindInds[ibPadded] = bindInds[ibPadded - 1];
				bindInds[ibToffset] = bindInds[ibToffset - 1];
				length = sizeAtName;
			}
			global::java.lang.System.arraycopy(sourceChars, sourceOffset, bindChars, ibCharValue, length);
		}
	}
}
