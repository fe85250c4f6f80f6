/*
 * Binds a numeric parameter whose value the statement already holds as raw bytes in its per-row
 * datum table. The constructor points every instance at one shared static copying binder, and init
 * sets the binder's type and byte length. bind then copies each value into the caller's byte
 * buffer behind a length byte, and sets the indicator and length slots.
 */
using System;

namespace oracle.jdbc.driver
{
	[global::IKVM.Attributes.SourceFile("OraclePreparedStatement.java")]
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	internal sealed class OracleNumberBinder : global::oracle.jdbc.driver.DatumBinder
	{
		internal global::oracle.jdbc.driver.Binder theVarnumCopyingBinder;
		
		[global::IKVM.Attributes.LineNumberTable(new byte[] {208, 62, 187, 103, 104})]
		internal static void init(global::oracle.jdbc.driver.Binder binder)
		{
			binder.type = 6;
			binder.bytelen = 22;
		}
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] {208, 62, 192, 232, 54, 235, 75, 102})]
		internal OracleNumberBinder()
		{
			// The copying binder comes from a static field, so every instance returns the same
			// object from copyingBinder.
			theVarnumCopyingBinder = global::oracle.jdbc.driver.OraclePreparedStatementReadOnly.theStaticVarnumCopyingBinder;
			init(this);
		}
		
		internal override global::oracle.jdbc.driver.Binder copyingBinder()
		{
			return theVarnumCopyingBinder;
		}
		
		[global::IKVM.Attributes.LineNumberTable(new byte[] {143, 190, 99, 106, 132, 99, 132, 131, 200, 102, 136, 143, 138})]
		internal override void bind(global::oracle.jdbc.driver.OraclePreparedStatement statement, int paramIndex, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lenOffset, int indOffset, bool clearPriorBindValues)
		{
			int clear = clearPriorBindValues ? 1 : 0;
			byte[][] datums = statement.parameterDatum[rank];
			byte[] value = datums[paramIndex];
			// The value was read before the slot is cleared, so clearing drops the stored datum
			// for later binds without losing the value bound now.
			if (clear != 0)
			{
				datums[paramIndex] = null;
			}
			if (value == null)
			{
				// A missing value gets indicator -1, and nothing is written to bindBytes or the
				// length slot.
				bindIndicators[indOffset] = (short) (-1);
			}
			else
			{
				bindIndicators[indOffset] = (short) 0;
				// The layout is one length byte followed by the value bytes. For example, a 3-byte
				// value puts 3 at byteOffset, puts the bytes at byteOffset+1 to byteOffset+3, and
				// records 4 as its length.
				bindBytes[byteOffset] = (byte) value.Length;
				global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_1((global::System.Array) value, 0, (global::System.Array) bindBytes, byteOffset + 1, value.Length);
				// The recorded length counts the leading length byte as well as the value bytes.
				bindIndicators[lenOffset] = (short) (value.Length + 1);
			}
		}
	}
}
