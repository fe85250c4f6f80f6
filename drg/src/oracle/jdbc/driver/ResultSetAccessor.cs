/*
 * Turns a REF CURSOR column value into a live result set. The constructors set type codes 102 and
 * 116 and size each row slot through initForDataAccess, capped at 16 bytes. getCursor takes the
 * raw cursor bytes for row i and asks the connection to build an OracleStatement from them. It
 * then describes and prepares that statement and wraps it in an OracleResultSetImpl, which
 * getObject also returns.
 */
namespace oracle.jdbc.driver
{
	
	
	internal class ResultSetAccessor : Accessor
	{
		/// <summary>
		/// Hides the base maxLength; this is the slot size whenever no smaller internal length is
		/// given.
		/// </summary>
		internal new const int maxLength = 16;
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 137, 70, 104, 109, 106})]
		[IKVM.Attributes.Throws(new string[]{"java.sql.SQLException"})]
		internal ResultSetAccessor(OracleStatement stmt, int row, short arrayIndex, int forceEnabledSet, bool define)
		{
			init(stmt, 102, 116, (short) arrayIndex, define);
			initForDataAccess(forceEnabledSet, row, null);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		internal override void  initForDataAccess(int conversion, int internalByteLen, System.String columnName)
		{
			if (conversion != 0)
				externalType = conversion;
			
			internalTypeMaxLength = maxLength;
			
			// Only a positive length below 16 lowers the slot size: 8 gives byteLength 8, while 0
			// or 20 leave it at 16.
			if (internalByteLen > 0 && internalByteLen < internalTypeMaxLength)
				internalTypeMaxLength = internalByteLen;
			
			byteLength = internalTypeMaxLength;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{9, 104, 184, 103, 134, 173, 103, 135})]
		internal override java.sql.ResultSet getCursor(int i)
		{
			var bytes = getBytes(i);
			
			// The current statement is passed in alongside the bytes, and the new statement's
			// connection is used for the result set below.
			OracleStatement stmt = statement.connection.RefCursorBytesToStatement(bytes, statement);
			
			// doDescribe runs before prepareAccessors, so the accessors are built after the
			// describe step.
			stmt.doDescribe(false);
			stmt.prepareAccessors();
			OracleResultSetImpl clientCursor = new OracleResultSetImpl(stmt.connection, stmt);
			// Closing the returned result set also closes the statement made for the cursor, since
			// the caller receives only the result set.
			clientCursor.close_statement_on_close = true;
			stmt.currentResultSet = clientCursor;
			return clientCursor;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 135, 70, 104, 109, 150, 105})]
		internal ResultSetAccessor(OracleStatement stmt, int describeType, bool isNullable, int maxLength, int cacheMaxLength, int formOfUse, int internalOtype, int csfrm, short arrayIndex)
		{
			init(stmt, 102, 116, (short) arrayIndex, false);
			initForDescribe(102, describeType, isNullable, maxLength, cacheMaxLength, formOfUse, internalOtype, csfrm, (short) arrayIndex, (System.String) null);
			// describeType is passed as the internal byte length, so it caps the slot size by the
			// rule in initForDataAccess.
			initForDataAccess(0, describeType, (System.String) null);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 85)]
		internal override System.Object getObject(int i)
		{
			return getCursor(i);
		}
	}
}
