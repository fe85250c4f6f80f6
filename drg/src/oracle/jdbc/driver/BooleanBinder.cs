/*
 * Writes a boolean parameter as a length-prefixed byte value. The first byte holds the data
 * length, and the length indicator also counts that prefix byte.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;

	[Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
	internal sealed class BooleanBinder : VarnumBinder
	{
		internal BooleanBinder()
		{
		}
		
		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int nullOffset, bool clearPriorBindValues)
		{
			byte[] localbyteArray = bindBytes;
			int offset = byteOffset + 1;
			int value = stmt.parameterInt[rank][bindPosition];
			int length;
			// Any nonzero value is written the same way ByteBinder writes 1, as bytes -63 and 2
			// with length 2, while zero becomes the single byte -128.
			if (value != 0)
			{
				localbyteArray[offset] = unchecked((byte) -63);
				localbyteArray[offset + 1] = 2;
				length = 2;
			}
			else
			{
				localbyteArray[offset] = unchecked((byte) -128);
				length = 1;
			}
			localbyteArray[byteOffset] = (byte) length;
			bindIndicators[nullOffset] = 0;
			bindIndicators[lengthOffset] = (short) (length + 1);
		}
	}
}
