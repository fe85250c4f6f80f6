/*
 * Reads ROWID column values from a statement's row buffer. Each row takes a slot of byteLength
 * bytes, fixed at 128 plus 2. A value's bytes start 2 bytes into its slot, and their count comes
 * from the length entries of rowSpaceIndicator. getBytes copies the raw bytes and getROWID wraps
 * them in oracle.sql.ROWID. getString decodes the same span as ASCII, and the getObject and
 * getOracleObject variants return the ROWID.
 */
namespace oracle.jdbc.driver
{
	
	
	internal class RowidAccessor : Accessor
	{
		internal new const int maxLength = 128;
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 136, 134, 104, 109, 106})]
		[IKVM.Attributes.Throws(new string[]{"java.sql.SQLException"})]
		internal RowidAccessor(OracleStatement stmt, int row, short arrayIndex, int forceEnabledSet, bool define)
		{
			init(stmt, 104, 9, (short) arrayIndex, define);
			initForDataAccess(forceEnabledSet, row, null);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		internal override void  initForDataAccess(int conversion, int internalByteLen, System.String columnName)
		{
			if (conversion != 0)
				externalType = conversion;
			
			internalTypeMaxLength = maxLength;
			// internalByteLen is not used here, so every slot is 130 bytes whatever length the
			// describe reported.
			byteLength = internalTypeMaxLength + 2;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{82, 136})]
		internal override oracle.sql.ROWID getROWID(int i)
		{
			// getBytes returns null for a NULL row, and that is passed on as a null ROWID.
			byte[] bytes = getBytes(i);
			
			if (bytes != null)
				return new oracle.sql.ROWID(bytes);
			else
				return null;
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{89, 130, 232, 69, 231, 71, 242, 69, 112, 144, 
			135, 241, 74})]
		internal override byte[] getBytes(int i)
		{
			byte[] bytes = null;
			
			// A missing indicator array means nothing was fetched, so error 21 is raised.
			if (rowSpaceIndicator == null)
				oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			
			// An indicator of -1 marks NULL for row i and leaves bytes null.
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				int len = rowSpaceIndicator[lengthIndex + i];
				// Row i's slot starts at columnIndex + 130 * i, and the 2 skips the slot's leading
				// bytes; with columnIndex 0 and i 3 the data starts at 392.
				int offset = columnIndex + byteLength * i + 2;
				
				// The copy holds only the len bytes named by the length entry, not the whole slot.
				bytes = new byte[len];
				
				System.Array.Copy((System.Array)rowSpaceByte, offset, (System.Array) bytes, 0, len);
			}
			
			return bytes;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 134, 134, 104, 109, 150, 105})]
		internal RowidAccessor(OracleStatement stmt, int describeType, bool isNullable, int maxLength, int cacheMaxLength, int formOfUse, int internalOtype, int csfrm, short arrayIndex)
		{
			init(stmt, 104, 9, (short) arrayIndex, false);
			initForDescribe(104, describeType, isNullable, maxLength, cacheMaxLength, formOfUse, internalOtype, csfrm, (short) arrayIndex, (System.String) null);
			initForDataAccess(0, describeType, (System.String) null);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{15, 130, 232, 69, 231, 71, 146, 208, 144, 176})]
		internal override System.String getString(int i)
		{
			System.String stringValue = null;
			
			if (rowSpaceIndicator == null)
				oracle.jdbc.driver.DatabaseError.throwSqlException(21);
			
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				// Compute the column offset in our row
				int offset = columnIndex + byteLength * i;
				
				int len = rowSpaceIndicator[lengthIndex + i];
				
				// Same layout as getBytes: len bytes starting 2 into the slot, decoded as ASCII
				// text.
				stringValue = System.Text.Encoding.GetEncoding("ASCII").GetString(rowSpaceByte, offset + 2, len);
			}
			
			return stringValue;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(104)]
		internal override System.Object getObject(int i)
		{
			return getROWID(i);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(118)]
		internal override oracle.sql.Datum getOracleObject(int i)
		{
			return getROWID(i);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(188)]
		internal override System.Object getObject(int i, java.util.Map map)
		{
			// The map is ignored and the ROWID is returned.
			return getROWID(i);
		}
	}
}
