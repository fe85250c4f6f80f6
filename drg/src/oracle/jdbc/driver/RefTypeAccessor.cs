/*
 * Reads REF column values out of a statement's row buffer and turns them into oracle.sql.REF
 * objects. Every constructor runs init with type code 111 and ends with initForDataAccess, which
 * keeps the base setup but takes the slot size from the connection. The describe constructors also
 * call initForDescribe between these two calls. getREF is the single decoding path, and getObject,
 * getOracleObject and the map overload of getObject all return its result. otypeFromName resolves
 * a type name to an OracleType and picks the descriptor kind by outBind.
 */
using System;
using java.sql;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;
using oracle.sql;

namespace oracle.jdbc.driver
{
	internal class RefTypeAccessor : TypeAccessor
	{
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 135, 70, 104, 109, 106})]
		[IKVM.Attributes.Throws(new string[]{"java.sql.SQLException"})]
		internal RefTypeAccessor(OracleStatement stmt, System.String sqlName, short arrayIndex, int forceEnabledSet, bool define)
		{
			// Type codes are set first; then initForDataAccess gets forceEnabledSet as the
			// conversion and zero as the internal byte length.
			init(stmt, 111, 111, (short) arrayIndex, define);
			initForDataAccess(forceEnabledSet, 0, sqlName);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{24, 137, 118})]
		internal override void  initForDataAccess(int conversion, int internalByteLen, System.String columnName)
		{
			base.initForDataAccess(conversion, internalByteLen, columnName);
			// Replaces whatever byte length the base call set, so each row slot for this column
			// uses the connection's refTypeAccessorByteLen.
			byteLength = statement.connection.refTypeAccessorByteLen;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{40, 130, 232, 69, 231, 71, 146, 104, 140, 184})]
		internal override REF getREF(int i)
		{
			REF link = null;
			
			// Without the indicator array there is no fetched data, so DatabaseError raises error
			// 21 instead of reading.
			if (rowSpaceIndicator == null)
				DatabaseError.throwSqlException(21);
			
			// An indicator of -1 marks a NULL in row i and the method returns null; any other
			// value means pickled REF bytes are present.
			if (rowSpaceIndicator[indicatorIndex + i] != - 1)
			{
				byte[] rawBytes = pickledBytes(i);
				// The REF is built from the full type name, so internalOtype must hold an
				// OracleTypeADT here; any other OracleType fails the cast.
				link = new REF(((OracleTypeADT) internalOtype).getFullName(), (java.sql.Connection) statement.connection, rawBytes);
			}
			
			return link;
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 133, 102, 104, 109, 151, 106})]
		internal RefTypeAccessor(OracleStatement stmt, int describeType, bool isNullable, int maxLength, int cacheMaxLength, int formOfUse, int internalOtype, int csfrm, short arrayIndex, System.String sqlName)
		{
			init(stmt, 111, 111, (short) arrayIndex, false);
			initForDescribe(111, describeType, isNullable, maxLength, cacheMaxLength, formOfUse, internalOtype, csfrm, (short) arrayIndex, sqlName);
			initForDataAccess(0, describeType, sqlName);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{159, 130, 70, 104, 141, 136, 183, 136, 106})]
		internal RefTypeAccessor(OracleStatement stmt, int describeType, bool isNullable, int maxLength, int cacheMaxLength, int formOfUse, int internalOtype, int csfrm, short arrayIndex, System.String sqlName, OracleType describeOtype)
		{
			init(stmt, 111, 111, (short) arrayIndex, false);
			this.describeOtype = describeOtype;
			initForDescribe(111, describeType, isNullable, maxLength, cacheMaxLength, formOfUse, internalOtype, csfrm, (short) arrayIndex, sqlName);
			// This assignment comes after initForDescribe, so describeOtype is the value in
			// internalOtype when initForDataAccess runs and when getREF later casts it.
			this.internalOtype = describeOtype;
			initForDataAccess(0, describeType, sqlName);
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable(new byte[]{13, 104, 185})]
		internal override OracleType otypeFromName(System.String typeName)
		{
			// Binds that are not OUT take the type from a TypeDescriptor's pickler; OUT binds take
			// it from a StructDescriptor's OracleTypeADT.
			if (!outBind)
			{
				TypeDescriptor td = oracle.sql.TypeDescriptor.getTypeDescriptor(typeName, (oracle.jdbc.OracleConnection) statement.connection);
				return td.getPickler();
			}
			else
			{
				return oracle.sql.StructDescriptor.createDescriptor(typeName, (java.sql.Connection) statement.connection).getOracleTypeADT();
			}
		}
		
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 118)]
		internal override System.Object getObject(int i)
		{
			return getREF(i);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 124)]
		internal override oracle.sql.Datum getOracleObject(int i)
		{
			return getREF(i);
		}
		
		//@Override
		/// <exception cref="SQLException"></exception>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[IKVM.Attributes.LineNumberTable((ushort) 130)]
		internal override System.Object getObject(int i, java.util.Map map)
		{
			// The type map is ignored and the REF is returned as is.
			return getREF(i);
		}
	}
}
