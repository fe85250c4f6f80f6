/*
 * Binds a 64-bit integer parameter by encoding it with VarnumBinder.setLongInternal into the row's
 * byte buffer, behind a one-byte length.
 */
using java.io;
using java.lang;
using oracle;
using oracle.jdbc;
using oracle.jdbc.driver;

namespace oracle.jdbc.driver
{
	sealed internal class LongBinder : VarnumBinder
	{
		public static void dxn()
		{
		}

		internal LongBinder() : base()
		{
		}

		internal override void bind(OraclePreparedStatement stmt, int index, int bindType, int curElems, byte[] rowSpaceByte, char[] rowSpaceChar, short[] rowSpaceIndicator, int curPos, int indicatorPos, int octetsPos, int maxLength, int lengthPos, int positionOfDefinedColumnType, bool isJavaObject)
		{
			byte[] tempArray = rowSpaceByte;
			int tempArrayStart = octetsPos + 1;
			// The value comes from the current batch row and parameter slot; because a long cannot
			// be null, the indicator is always set to 0.
			long longValue = stmt.parameterLong[curElems][index];
			// Writes from octetsPos+1 and returns the encoded byte count. For example, a count of
			// 3 is stored at octetsPos and the length slot gets 4.
			int numberLength = VarnumBinder.setLongInternal(tempArray, tempArrayStart, longValue);
			rowSpaceByte[octetsPos] = unchecked((byte) numberLength);
			rowSpaceIndicator[positionOfDefinedColumnType] = unchecked((short) 0);
			/* 1 byte for length, continue with number length. */
			rowSpaceIndicator[lengthPos] = unchecked((short) (numberLength + 1));
		}

		/// <summary>
		/// Runs once, before LongBinder is first used, and calls VarnumBinder.dwj.
		/// </summary>
		static LongBinder()
		{
			VarnumBinder.dwj();
		}
	}
}
