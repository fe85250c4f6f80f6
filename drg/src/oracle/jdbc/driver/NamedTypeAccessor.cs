/*
 * Maps a database column or bind of a named object type (object, collection or opaque) to client
 * values. Each row's value is read from its pickled bytes, and a descriptor looked up by the
 * type's full name decides whether getOracleObject builds an ARRAY, STRUCT, OPAQUE or JAVA_STRUCT.
 * getObject then turns that datum into a JDBC value under the external type code, using a type map
 * when one applies. The constructors run init, then optionally describe setup, then
 * initForDataAccess, and the later steps read state set by the earlier ones.
 */
namespace oracle.jdbc.driver
{
	internal class NamedTypeAccessor : TypeAccessor
	{
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 34, 137, 118 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal override void initForDataAccess(int externalTypeCode, int maxLength, string typeName)
		{
			// The base setup runs first; the byte length it may set is then replaced by the
			// connection's own setting for named-type accessors.
			base.initForDataAccess(externalTypeCode, maxLength, typeName);
			byteLength = statement.connection.namedTypeAccessorByteLen;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 68, 104,
			231, 72, 213, 136, 200, 99, 130, 104,
			143, 104, 143, 233, 69, 255, 24, 70,
			227, 73, 200, 99, 130, 104, 143, 233,
			71, 134, 226, 73 })]
		internal override object getObject(int index, global::java.util.Map typeMap)
		{
			// Row indicators must exist before any row is read; without them error 21 is raised.
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			object obj;
			// An indicator of -1 skips decoding and yields null; any other value goes on to decode
			// the row at indicatorIndex + index.
			if (rowSpaceIndicator[((int)indicatorIndex) + index] != -1)
			{
				switch (externalType)
				{
				// External type 0, as set by the describe constructors, passes the type map to
				// both STRUCT and OPAQUE conversion; other datums convert without a map.
				case 0:
				{
					global::oracle.sql.Datum oracleObject;
					if ((oracleObject = getOracleObject(index)) == null)
					{
						return null;
					}

					if (oracleObject is global::oracle.sql.STRUCT)
					{
						return ((global::oracle.sql.STRUCT)oracleObject).toJdbc(typeMap);
					}

					if (oracleObject is global::oracle.sql.OPAQUE)
					{
						return ((global::oracle.sql.OPAQUE)oracleObject).toJdbc(typeMap);
					}

					return oracleObject.toJdbc();
				}

				// For these codes only a STRUCT gets the type map; OPAQUE and ARRAY values use the
				// plain toJdbc conversion.
				case 2000:
				case 2002:
				case 2003:
				case 2007:
				case 2008:
				{
					// For 2008, the JAVA_STRUCT code in getOracleObject, the map is cleared, so a
					// STRUCT result is converted with a null map.
					if (externalType == 2008)
					{
						typeMap = null;
					}

					global::oracle.sql.Datum oracleObject;
					if ((oracleObject = getOracleObject(index)) == null)
					{
						return null;
					}

					if (oracleObject is global::oracle.sql.STRUCT)
					{
						return ((global::oracle.sql.STRUCT)oracleObject).toJdbc(typeMap);
					}

					return oracleObject.toJdbc();
				}
				}
				// Any other external type code ends in error 4.
				DatabaseError.throwSqlException(4);
				obj = null;
			}
			else
			{
				obj = null;
			}

			return obj;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 94,
			226, 69, 104, 231, 72, 149, 136, 103,
			130, 108, 108, 177, 223, 17, 143, 162,
			143, 162, 143, 162, 143, 226, 71, 230,
			72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal override global::oracle.sql.Datum getOracleObject(int index)
		{
			// Stays null for a null row and is set only by one of the four type cases below.
			global::oracle.sql.DatumWithConnection datumWithConnection = null;
			if (rowSpaceIndicator == null)
			{
				DatabaseError.throwSqlException(21);
			}
			if (rowSpaceIndicator[((int)indicatorIndex) + index] != -1)
			{
				byte[] array;
				// Missing or zero-length pickled data is treated as a null object, not as a decode
				// error.
				if ((array = pickledBytes(index)) == null || array.Length == 0)
				{
					return null;
				}

				PhysicalConnection connection = statement.connection;
				// internalOtype must be an OracleTypeADT here, because its full name is the key
				// for the descriptor lookup.
				global::oracle.jdbc.oracore.OracleTypeADT oracleTypeADT = (global::oracle.jdbc.oracore.OracleTypeADT)internalOtype;
				// The descriptor is resolved from the type name together with the row's bytes at
				// offset 0, so its type code, not externalType, picks the wrapper class.
				global::oracle.sql.TypeDescriptor instance = global::oracle.sql.TypeDescriptor.getTypeDescriptor((string)oracleTypeADT.getFullName(), (global::oracle.jdbc.OracleConnection)connection, array, 0L);
				switch (instance.getTypeCode())
				{
				// A descriptor whose code is not one of the four handled below raises error 1.
				default:
					DatabaseError.throwSqlException(1);
					break;
				case 2003:
					// Each wrapper is built from the same pickled bytes and the connection, with
					// the descriptor cast to the kind that its code implies.
					datumWithConnection = new global::oracle.sql.ARRAY((global::oracle.sql.ArrayDescriptor)instance, array, (global::java.sql.Connection)connection);
					break;
				case 2002:
					datumWithConnection = new global::oracle.sql.STRUCT((global::oracle.sql.StructDescriptor)instance, array, (global::java.sql.Connection)connection);
					break;
				case 2007:
					datumWithConnection = new global::oracle.sql.OPAQUE((global::oracle.sql.OpaqueDescriptor)instance, array, (global::java.sql.Connection)connection);
					break;
				case 2008:
					datumWithConnection = new global::oracle.sql.JAVA_STRUCT((global::oracle.sql.StructDescriptor)instance, array, (global::java.sql.Connection)connection);
					break;
				}
			}

			return datumWithConnection;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 159, 134,
			70, 104, 109, 106 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal NamedTypeAccessor(OracleStatement stmt, string typeName, short form, int externalTypeCode, bool isOutBind)
			: base()
		{
			int num = form;
			int num2 = (isOutBind ? 1 : 0);
			// The isOutBind flag is passed on to init, and otypeFromName later reads it as outBind
			// to choose how the type is resolved.
			init(stmt, 109, 109, (short)num, num2 != 0);
			// A max length of 0 is passed; the byte length still comes from the connection setting
			// in initForDataAccess.
			initForDataAccess(externalTypeCode, 0, typeName);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 159, 132,
			102, 104, 109, 151, 106 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal NamedTypeAccessor(OracleStatement stmt, int maxLength, bool nullable, int flags, int precision, int scale, int contFlag, int totalElements, short form, string typeName)
			: base()
		{
			int num = (int)form;
			init(stmt, 109, 109, (short)num, false);
			// Describe setup runs before data access setup, and external type 0 selects the
			// general conversion branch in getObject.
			initForDescribe(109, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)num, typeName);
			initForDataAccess(0, maxLength, typeName);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 159, 129,
			70, 104, 141, 136, 183, 136, 106 })]
		internal NamedTypeAccessor(OracleStatement stmt, int maxLength, bool nullable, int flags, int precision, int scale, int contFlag, int totalElements, short form, string typeName, global::oracle.jdbc.oracore.OracleType otype)
			: base()
		{
			int num = (int)form;
			init(stmt, 109, 109, (short)num, false);
			// The supplied type is stored before initForDescribe so it is already present during
			// describe setup.
			describeOtype = otype;
			initForDescribe(109, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)num, typeName);
			// internalOtype is assigned before initForDataAccess, so getOracleObject later casts
			// this supplied type.
			internalOtype = otype;
			initForDataAccess(0, maxLength, typeName);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 17, 104,
			153, 109, 153, 109, 185 })]
		internal override global::oracle.jdbc.oracore.OracleType otypeFromName(string typeName)
		{
			// For non-out binds the type is resolved through a generic descriptor lookup by name,
			// and its pickler is returned.
			if (!outBind)
			{
				return global::oracle.sql.TypeDescriptor.getTypeDescriptor((string)typeName, (global::oracle.jdbc.OracleConnection)statement.connection).getPickler();
			}
			// For out binds the external code picks the descriptor kind: 2003 gives a collection
			// type and 2007 an opaque pickler.
			if (externalType == 2003)
			{
				return global::oracle.sql.ArrayDescriptor.createDescriptor((string)typeName, (global::java.sql.Connection)statement.connection).getOracleTypeCOLLECTION();
			}
			if (externalType == 2007)
			{
				return global::oracle.sql.OpaqueDescriptor.createDescriptor((string)typeName, (global::java.sql.Connection)statement.connection).getPickler();
			}
			// Any other out-bind code, such as 2002 or 2008, is treated as a structured type.
			return global::oracle.sql.StructDescriptor.createDescriptor((string)typeName, (global::java.sql.Connection)statement.connection).getOracleTypeADT();
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTable(100)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal override object getObject(int index)
		{
			// The type map comes from the connection, so any custom mappings registered there
			// apply.
			return getObject(index, statement.connection.getTypeMap());
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(284)]
		internal override global::oracle.sql.ARRAY getARRAY(int index)
		{
			// A null result passes through the cast, but a datum of another kind fails the cast
			// with an InvalidCastException.
			return (global::oracle.sql.ARRAY)getOracleObject(index);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(298)]
		internal override global::oracle.sql.STRUCT getSTRUCT(int index)
		{
			// Like getARRAY, this depends on the descriptor's type code matching STRUCT for the
			// row.
			return (global::oracle.sql.STRUCT)getOracleObject(index);
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTable(312)]
		internal override global::oracle.sql.OPAQUE getOPAQUE(int index)
		{
			// A null row gives null, and an ARRAY or STRUCT value fails the cast.
			return (global::oracle.sql.OPAQUE)getOracleObject(index);
		}
	}
}
