/*
 * Writes an int parameter as a length-prefixed byte sequence. A lead byte is chosen by sign and
 * size and followed by base-100 digits. The length byte comes first, and the length indicator is
 * one more than the data length.
 */
namespace oracle.jdbc.driver
{
	using IKVM.Attributes;

	[Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
	internal sealed class ByteBinder : VarnumBinder
	{
		internal ByteBinder()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int bindPosition, int rankInBuffer, int rank, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePitch, int charPitch, int byteOffset, int charOffset, int lengthOffset, int nullOffset, bool clearPriorBindValues)
		{
			byte[] localbyteArray = bindBytes;
			int offset = byteOffset + 1;
			int value = stmt.parameterInt[rank][bindPosition];
			int length;
			if (value == 0)
			{
				localbyteArray[offset] = unchecked((byte) -128);
				length = 1;
			}
			else
			{
				int remainder;
				if (value < 0)
				{
					// Negative values store 101 minus each base-100 digit and end with 102. For
					// example, -5 gives 62, 96, 102 with length 3, and -250 gives 61, 99, 51, 102
					// with length 4.
					if (- value < 100)
					{
						localbyteArray[offset] = 62;
						localbyteArray[offset + 1] = (byte) (101 + value);
						localbyteArray[offset + 2] = 102;
						length = 3;
					}
					else
					{
						localbyteArray[offset] = 61;
						localbyteArray[offset + 1] = (byte) (101 - - value / 100);
						if ((remainder = - value % 100) != 0)
						{
							localbyteArray[offset + 2] = (byte) (101 - remainder);
							localbyteArray[offset + 3] = 102;
							length = 4;
						}
						else
						{
							localbyteArray[offset + 2] = 102;
							length = 3;
						}
					}
				}
				else if (value < 100)
				{
					// Positive values store each base-100 digit plus 1. For example, 5 gives -63,
					// 6, and 250 gives -62, 3, 51.
					localbyteArray[offset] = unchecked((byte) -63);
					localbyteArray[offset + 1] = (byte) (value + 1);
					length = 2;
				}
				else
				{
					localbyteArray[offset] = unchecked((byte) -62);
					localbyteArray[offset + 1] = (byte) (value / 100 + 1);
					if ((remainder = value % 100) != 0)
					{
						localbyteArray[offset + 2] = (byte) (remainder + 1);
						length = 3;
					}
					else
					{
						localbyteArray[offset + 2] = 102;
						length = 2;
					}
				}
			}
			localbyteArray[byteOffset] = (byte) length;
			bindIndicators[nullOffset] = 0;
			bindIndicators[lengthOffset] = (short) (length + 1);
		}
	}
}
