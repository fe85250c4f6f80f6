/*
 * Turns ref cursor values in fetched rows into child statements and result sets. For each row,
 * unmarshalOneRow creates an OracleStatement, fills its accessors from the describe data that
 * follows on the wire through T4CTTIdcb, and reads the cursor id. It then records in the row
 * buffers whether a cursor is present. The statements are kept in newstmt by row number, and
 * getCursor later wraps the statement for a given row in an OracleResultSetImpl. copyRow and
 * saveDataFromOldDefineBuffers copy only row buffer bytes and indicators, not newstmt entries.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Super)]
	internal sealed class T4CResultSetAccessor : ResultSetAccessor
	{
		/// <summary>
		/// Wire engine for every read in this class.
		/// </summary>
		internal T4CMAREngine mare;
		/// <summary>
		/// One child statement per row, indexed by the row number used in unmarshalOneRow and
		/// getCursor; a null entry makes getCursor throw.
		/// </summary>
		internal OracleStatement[] newstmt;
		/// <summary>
		/// Bytes passed to RefCursorBytesToStatement each time a child statement is created.
		/// </summary>
		internal byte[] empty;
		internal bool underlyingLongRaw;
		[Modifiers(Modifiers.Final)]
		internal int[] meta;
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const String BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";
		
		/// <summary>
		/// Consumes the indicator fields after a value: two UB2 values for the listed type pairs,
		/// one or two SB2 values below version 9200 depending on sqlKind, and from 9200 on an
		/// engine call only for sqlKind 1 or 4 or a DML returned parameter.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			23, 255, 8, 71, 108,
			145, 210, 140, 158, 142,
			191, 7, 116
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.io.IOException), typeof(global::java.sql.SQLException))]
		internal void processIndicator(int length)
		{
			if (internalType == 1 && describeType == 112 || internalType == 23 && describeType == 113)
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			else
			{
				if (mare.versionNumber < 9200)
				{
					mare.unmarshalSB2();
					if (statement.sqlKind != 1 && statement.sqlKind != 4)
					{
						mare.unmarshalSB2();
					}
				}
				else
				{
					if (statement.sqlKind != 1 && statement.sqlKind != 4 && !isDMLReturnedParam)
					{
						return;
					}
					mare.processIndicator(length <= 0, length);
				}
			}
		}
		
		/// <summary>
		/// Caps the base string at definedColumnSize characters when that size is positive; null
		/// results and a size of 0 pass through.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			58, 136, 154, 142
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override String getString(int currentRow)
		{
			String result = base.getString(currentRow);
			if (result != null && definedColumnSize > 0 && global::java.lang.String.instancehelper_length(result) > definedColumnSize)
			{
				result = global::java.lang.String.instancehelper_substring(result, 0, definedColumnSize);
			}
			return result;
		}
		
		/// <summary>
		/// Reads one ref cursor value, moves lastRowProcessed on by one and always returns false.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			89, 136, 142, 226, 
			69, 200, 139, 115, 
			142, 142, 194, 110, 
			142, 136, 105, 105, 
			142, 135, 162, 149, 
			143, 144, 150, 168, 
			159, 10, 147, 141, 
			149, 159, 12, 159, 
			6, 115, 147, 142, 
			148, 133, 105, 205, 
			203, 146, 110, 233, 
			70, 142, 202, 105, 
			203, 113, 169, 206
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override bool unmarshalOneRow()
		{
			if (isUseLess)
			{
				lastRowProcessed++;
				return false;
			}
			if (rowSpaceIndicator == null)
			{
				byte[] discard = new byte[16000];
				mare.unmarshalCLR(discard, 0, meta);
				processIndicator(meta[0]);
				lastRowProcessed++;
				return false;
			}
			int indicatorPos = indicatorIndex + lastRowProcessed;
			int lengthPos = lengthIndex + lastRowProcessed;
			// Unlike the date and raw accessors, a column that is null by describe consumes
			// indicator fields here at every server version.
			if (isNullByDescribe)
			{
				rowSpaceIndicator[indicatorPos] = -1;
				rowSpaceIndicator[lengthPos] = 0;
				lastRowProcessed++;
				processIndicator(0);
				return false;
			}
			int dataPos = columnIndex + lastRowProcessed * byteLength;
			// newstmt grows fourfold once the row index reaches its length; for example, a 10-slot
			// array becomes 40 slots when row 10 arrives, with existing entries copied across.
			if (newstmt.Length <= lastRowProcessed)
			{
				OracleStatement[] grown = new OracleStatement[newstmt.Length * 4];
				ByteCodeHelper.arraycopy(newstmt, 0, grown, 0, newstmt.Length);
				newstmt = grown;
			}
			// needToSendOalToFetch is set on the new statement, which is then described from the
			// wire through T4CTTIdcb. Its define position count is set to the number of accessors
			// received, and it is marked as described with names.
			newstmt[lastRowProcessed] = statement.connection.RefCursorBytesToStatement(empty, statement);
			newstmt[lastRowProcessed].needToSendOalToFetch = true;
			T4CTTIdcb describe = new T4CTTIdcb(mare);
			describe.init(newstmt[lastRowProcessed], 0);
			newstmt[lastRowProcessed].accessors = describe.receiveFromRefCursor(newstmt[lastRowProcessed].accessors);
			newstmt[lastRowProcessed].numberOfDefinePositions = newstmt[lastRowProcessed].accessors.Length;
			newstmt[lastRowProcessed].describedWithNames = true;
			newstmt[lastRowProcessed].described = true;
			// The cursor id comes after the describe data on the wire, so these reads must stay in
			// this order.
			int cursorId = (int)mare.unmarshalUB4();
			newstmt[lastRowProcessed].setCursorId(cursorId);
			// A positive id is stored as two bytes, 1 followed by the low byte of the id (id 300
			// stores 44), with length 2. An id of 0 or less closes the child statement, clears its
			// slot and leaves the row null.
			if (cursorId > 0)
			{
				rowSpaceByte[dataPos] = 1;
				rowSpaceByte[dataPos + 1] = (byte)cursorId;
				meta[0] = 2;
			}
			else
			{
				newstmt[lastRowProcessed].close();
				newstmt[lastRowProcessed] = null;
				meta[0] = 0;
			}
			processIndicator(meta[0]);
			if (meta[0] == 0)
			{
				rowSpaceIndicator[indicatorPos] = -1;
				rowSpaceIndicator[lengthPos] = 0;
			}
			else
			{
				rowSpaceIndicator[lengthPos] = (short)meta[0];
				rowSpaceIndicator[indicatorPos] = 0;
			}
			lastRowProcessed++;
			return false;
		}
		
		/// <summary>
		/// Copies the previous row's bytes, length and indicator into the current slot; newstmt
		/// entries are not copied. At the first row of a fetch, the source is row
		/// rowPrefetchInLastFetch − 1 of the previous fetch.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 139, 104, 142, 
			135, 117, 146, 110, 
			108, 111, 108, 139, 
			108, 177, 181, 110
		}), ThrowsAttribute(typeof(global::java.sql.SQLException), typeof(global::java.io.IOException))]
		internal override void copyRow()
		{
			int previousRow;
			if (lastRowProcessed == 0)
			{
				previousRow = statement.rowPrefetchInLastFetch;
			}
			else
			{
				previousRow = lastRowProcessed;
			}
			int targetData = columnIndex + lastRowProcessed * byteLength;
			int sourceData = columnIndex + (previousRow - 1) * byteLength;
			int targetIndicator = indicatorIndex + lastRowProcessed;
			int sourceIndicator = indicatorIndex + (previousRow - 1);
			int targetLength = lengthIndex + lastRowProcessed;
			int sourceLength = lengthIndex + (previousRow - 1);
			short storedLength = rowSpaceIndicator[sourceLength];
			rowSpaceIndicator[targetLength] = storedLength;
			rowSpaceIndicator[targetIndicator] = rowSpaceIndicator[sourceIndicator];
			byte[] src = rowSpaceByte;
			int srcPos = sourceData;
			byte[] dest = rowSpaceByte;
			int destPos = targetData;
			int length = (int)storedLength;
			ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			lastRowProcessed++;
		}
		
		/// <summary>
		/// Moves one row from older define buffers using 1-based row indices, copying bytes only
		/// when the stored length is nonzero.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 170, 147, 147, 
			108, 108, 109, 109, 
			134, 108, 171, 132, 
			208
		}), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override void saveDataFromOldDefineBuffers(byte[] oldDefineBytes, char[] oldDefineChars, short[] oldDefineIndicators, int rowIndexLastRow, int rowIndexCurrentRow)
		{
			int targetData = columnIndex + (rowIndexCurrentRow - 1) * byteLength;
			int sourceData = columnIndexLastRow + (rowIndexLastRow - 1) * byteLength;
			int targetIndicator = indicatorIndex + (rowIndexCurrentRow - 1);
			int sourceIndicator = indicatorIndexLastRow + (rowIndexLastRow - 1);
			int targetLength = lengthIndex + (rowIndexCurrentRow - 1);
			int sourceLength = lengthIndexLastRow + (rowIndexLastRow - 1);
			int storedLength = (int)oldDefineIndicators[sourceLength];
			rowSpaceIndicator[targetLength] = (short)storedLength;
			rowSpaceIndicator[targetIndicator] = oldDefineIndicators[sourceIndicator];
			if (storedLength != 0)
			{
				byte[] src = oldDefineBytes;
				int srcPos = sourceData;
				byte[] dest = rowSpaceByte;
				int destPos = targetData;
				int length = storedLength;
				ByteCodeHelper.arraycopy_primitive_1(src, srcPos, dest, destPos, length);
			}
		}
		
		/// <summary>
		/// Builds a result set over the child statement stored for row. It first initialises each
		/// accessor's metadata and prepares the accessors, then creates the result set with
		/// close_statement_on_close set and registers it as the statement's currentResultSet. A
		/// null slot throws "Cursor is closed."
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 196, 141, 114, 
			52, 166, 141, 219, 
			103, 110, 196, 176
		}), MethodImpl(MethodImplOptions.NoInlining), ThrowsAttribute(typeof(global::java.sql.SQLException))]
		internal override global::java.sql.ResultSet getCursor(int row)
		{
			if (newstmt[row] != null)
			{
				for (int i = 0; i < newstmt[row].numberOfDefinePositions; i++)
				{
					newstmt[row].accessors[i].initMetadata();
				}
				newstmt[row].prepareAccessors();
				OracleResultSetImpl resultSet = new OracleResultSetImpl(newstmt[row].connection, newstmt[row]);
				resultSet.close_statement_on_close = true;
				newstmt[row].currentResultSet = resultSet;
				return resultSet;
			}
			throw new global::java.sql.SQLException("Cursor is closed.");
		}
		
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static String _Copyright_2004_Oracle_All_Rights_Reserved_;
	}
}
