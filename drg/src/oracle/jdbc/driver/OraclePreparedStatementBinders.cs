/*
 * Defines binders that copy a prepared statement's parameter values into shared bind buffers, with
 * BFILE parameters as the concrete case. BfileBinder copies the locator bytes stored in
 * stmt.parameterDatum, and BfileNullBinder only marks the slot null. copyingBinder yields a binder
 * that copies bytes already placed in the buffers instead of reading the datum again;
 * BfileCopyingBinder is the BFILE form of that. PlsqlIbtBindInfo separately holds an array
 * parameter and sizes its per-element storage.
 */
using System;

namespace oracle.jdbc.driver
{
	using Object = java.lang.Object;
	using StringBuffer = java.lang.StringBuffer;
	using IKVM.Attributes;

	[SourceFile("OraclePreparedStatement.java")]
	internal abstract class Binder : Object
	{
		/// <summary>
		/// type and bytelen are set by init methods such as BfileBinder.init and are reported by
		/// toString.
		/// </summary>
		internal short type;
		internal int bytelen;
		
		/// <summary>
		/// ByteCopyingBinder and BfileNullBinder return themselves here, while BfileBinder returns
		/// a shared static binder.
		/// </summary>
		internal abstract Binder copyingBinder();

		/// <summary>
		/// bindPosition picks the parameter and rank the row of parameterDatum. nullIndex and
		/// lengthIndex address slots in bindIndicators, and byteOffset is where the bytes go in
		/// bindBytes.
		/// </summary>
		internal abstract void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthIndex, int nullIndex, bool clearPriorBindValues);

		internal Binder()
		{
		}
		
		public override string toString()
		{
			return (new StringBuffer()).append(Object.instancehelper_getClass(this)).append(" [type = ").append(type).append(", bytelen = ").append(bytelen).append("]").toString();
		}
	} // end of class Binder
	
	[SourceFile("OraclePreparedStatement.java")]
	internal abstract class DatumBinder : Binder
	{
		
		internal DatumBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthIndex, int nullIndex, bool clearPriorBindValues)
		{
			byte[][] abyte0 = stmt.parameterDatum[rank];
			
			byte[] baseX = abyte0[bindPosition];
			// baseX is read before the slot is cleared, so clearing does not lose the value for
			// this bind.
			if (clearPriorBindValues)
			{
				abyte0[bindPosition] = null;
			}
			// A missing datum is bound as null: the indicator is set to -1 and no bytes are
			// copied.
			if (baseX == null)
			{
				bindIndicators[nullIndex] = -1;
				return;
			}
			bindIndicators[nullIndex] = 0;
			
			Array.Copy(baseX, 0, bindBytes, byteOffset, baseX.Length);
			// The length is narrowed to short, and bindBytes must have room for baseX.Length bytes
			// at byteOffset.
			bindIndicators[lengthIndex] = (short)baseX.Length;
		}
	} // end of class DatumBinder
	
	[SourceFile("OraclePreparedStatement.java")]
	internal class BfileBinder : DatumBinder
	{
		internal Binder theBfileCopyingBinder;

		internal static void init(Binder binder)
		{
			binder.type = 114;
			// These match the type code 114 and the 530-byte cap that BfileAccessor uses for its
			// column data.
			binder.bytelen = 530;
		}

		internal BfileBinder()
		{
			// Every BfileBinder shares one copying binder held statically by
			// OraclePreparedStatementReadOnly.
			theBfileCopyingBinder = OraclePreparedStatementReadOnly.theStaticBfileCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theBfileCopyingBinder;
		}
	}
	
	[SourceFile("OraclePreparedStatement.java")]
	internal abstract class ByteCopyingBinder : Binder
	{
		internal ByteCopyingBinder()
		{
		}

		internal override Binder copyingBinder()
		{
			return this;
		}

		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthIndex, int nullIndex, bool clearPriorBindValues)
		{
			byte[] arrayFrom;
			int originOffset;
			int length;

			// Row 0 of a buffer copies from the last bound bytes recorded on the statement, and
			// later rows copy from the previous row in the same buffer.
			if (rankInBuffer == 0)
			{
				arrayFrom = stmt.lastBoundBytes;
				originOffset = stmt.lastBoundByteOffsets[bindPosition];
				bindIndicators[nullIndex] = stmt.lastBoundInds[bindPosition];
				bindIndicators[lengthIndex] = stmt.lastBoundLens[bindPosition];
				// If the recorded bytes already sit at this exact spot, only the indicators are
				// set and the copy is skipped.
				if (arrayFrom == bindBytes && originOffset == byteOffset)
				{
					return;
				}
				
				length = stmt.lastBoundByteLens[bindPosition];
				// The copy is clipped to one row's pitch so it cannot spill into the next row;
				// e.g. 600 recorded bytes with a pitch of 530 copy 530.
				if (length > bytePitch)
				{
					length = bytePitch;
				}
			}
			else
			{
				arrayFrom = bindBytes;
				// The previous row starts one pitch back, and its null and length indicators sit
				// one slot before this row's.
				originOffset = byteOffset - bytePitch;
				bindIndicators[nullIndex] = bindIndicators[nullIndex - 1];
				bindIndicators[lengthIndex] = bindIndicators[lengthIndex - 1];
				length = bytePitch;
			}
			Array.Copy(arrayFrom, originOffset, bindBytes, byteOffset, length);
		}
	} // end of class ByteCopyingBinder
	

	[SourceFile("OraclePreparedStatement.java")]
	internal sealed class BfileCopyingBinder : ByteCopyingBinder
	{
		internal BfileCopyingBinder()
		{
			BfileBinder.init(this);
		}
	}
	
	[SourceFile("OraclePreparedStatement.java")]
	internal sealed class PlsqlIbtBindInfo : Object
	{
		internal object[] arrayData;
		internal int maxLen;
		internal int curLen;
		internal int element_internal_type;
		internal int elemMaxLen;
		internal int ibtByteLength;
		internal int ibtCharLength;
		internal int ibtValueIndex;
		internal int ibtIndicatorIndex;
		internal int ibtLengthIndex;

		internal PlsqlIbtBindInfo(object[] arrayData, int maxLen, int curLen, int pCtype, int ibtElementMaxlen)
		{
			this.arrayData = arrayData;
			this.maxLen = maxLen;
			this.curLen = curLen;
			this.element_internal_type = pCtype;
			// Types 1 and 96 get character space of elemMaxLen per element, where an element max
			// of 20 becomes 21 and 0 becomes 2, and are then stored as type 9. Type 6 uses 22
			// bytes per element, so maxLen 10 gives 220. Other types go to DatabaseError with code
			// 97.
			switch (pCtype)
			{
				case 1:
				case 96:
					elemMaxLen = ibtElementMaxlen != 0 ? ibtElementMaxlen + 1 : 2;
					ibtCharLength = elemMaxLen * maxLen;
					element_internal_type = 9;
					break;

				case 6:
					elemMaxLen = 22;
					ibtByteLength = elemMaxLen * maxLen;
					break;

				default:
					DatabaseError.throwSqlException(97);
					break;
			}
		}
	}

	[SourceFile("OraclePreparedStatement.java")]
	internal sealed class BfileNullBinder : BfileBinder
	{
		internal BfileNullBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthIndex, int nullIndex, bool clearPriorBindValues)
		{
			// Only the null indicator is written; no bytes or length go into the buffer.
			bindIndicators[nullIndex] = -1;
		}

		/// <summary>
		/// Returns itself, so rows bound through the copying binder are also marked null without
		/// copying any bytes.
		/// </summary>
		internal override Binder copyingBinder()
		{
			return this;
		}
	}
}
