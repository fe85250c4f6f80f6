/*
 * Encodes a statement's java.sql.Date parameters into the seven-byte date layout that
 * DateCommonBinder defines. DateBinder reads the pending value from the statement's parameterDate
 * table and writes either a NULL indicator or the encoded bytes. DateCopyingBinder is set up with
 * the same type code and length through init. DateNullBinder always reports NULL.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
	[SourceFile("OraclePreparedStatement.java")]
	internal class DateBinder : DateCommonBinder
	{
		/// <summary>
		/// Shared instance taken from OraclePreparedStatementReadOnly when the binder is
		/// constructed, and returned by copyingBinder.
		/// </summary>
		internal Binder theDateCopyingBinder;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dxc()
		{
		}

		[LineNumberTable(new byte[] { 144, 29, 67, 106, 132, 99, 132, 131, 200, 134, 178, 104, 104, 136, 136 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void bind(OraclePreparedStatement oraclePreparedStatement, int paramIndex, int sqlType, int bindIndex, byte[] bytes, char[] chars, short[] indicators, int whichBuf, int off, int off2, int off3, int off4, int bufferSize, bool param)
		{
			var num = param ? 1 : 0;
			java.sql.Date[] array = oraclePreparedStatement.parameterDate[bindIndex];
			java.sql.Date date = array[paramIndex];
			// When param is true the slot is cleared after it is read, so the statement stops
			// holding the Date; the local copy is still bound.
			if (num != 0)
			{
				array[paramIndex] = null;
			}
			if (date == null)
			{
				// An indicator of -1 marks SQL NULL, and the data bytes are left unwritten.
				indicators[bufferSize] = -1;
				return;
			}
			indicators[bufferSize] = 0;
			setOracleCYMD(((java.util.Date)date).getTime(), bytes, off2, oraclePreparedStatement);
			// Hour, minute and second use the value-plus-one encoding of setOracleHMS, so 1 in
			// each means 00:00:00. The time of day returned by setOracleCYMD is discarded.
			bytes[6 + off2] = 1;
			bytes[5 + off2] = 1;
			bytes[4 + off2] = 1;
			indicators[off4] = (short)whichBuf;
		}

		[LineNumberTable(new byte[] { 208, 61, 62, 104, 103 })]
		internal static void init(Binder binder)
		{
			// Type code 12 and a length of 7 match the century-through-second bytes that bind
			// writes.
			binder.type = 12;
			binder.bytelen = 7;
		}

		[LineNumberTable(new byte[] { 208, 61, 67, 232, 54, 235, 75, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal DateBinder()
		{
			theDateCopyingBinder = OraclePreparedStatementReadOnly.theStaticDateCopyingBinder;
			init(this);
		}

		internal override Binder copyingBinder()
		{
			return theDateCopyingBinder;
		}

		[HideFromJava]
		static DateBinder()
		{
			DateCommonBinder.dxb();
		}
	}

	[SourceFile("OraclePreparedStatement.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class DateCopyingBinder : ByteCopyingBinder
	{
		[LineNumberTable(new byte[] { 208, 61, 135, 104, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal DateCopyingBinder()
		{
			global::oracle.jdbc.driver.DateBinder.init(this);
		}
	}

	[SourceFile("OraclePreparedStatement.java")]
	[Modifiers(Modifiers.Super)]
	internal sealed class DateNullBinder : DateBinder
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dxd()
		{
		}

		[LineNumberTable(new byte[] { 208, 61, 113, 102 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal DateNullBinder()
		{
		}

		[LineNumberTable(new byte[] { 208, 61, 122, 102 })]
		internal override void bind(OraclePreparedStatement oraclePreparedStatement, int paramIndex, int sqlType, int bindIndex, byte[] bytes, char[] chars, short[] indicators, int whichBuf, int off, int off2, int off3, int off4, int bufferSize, bool param)
		{
			// Each call marks the value as NULL and writes no data bytes.
			indicators[bufferSize] = -1;
		}

		internal override Binder copyingBinder()
		{
			return this;
		}

		[HideFromJava]
		static DateNullBinder()
		{
			DateBinder.dxc();
		}
	}
}
