/*
 * Converts single attribute values between Datum objects and Java-side objects in both directions,
 * for use per index by the struct cache. Datum-to-object dispatches first on the datum's kind,
 * handing composite kinds to a factory, then on a requested type code for NUMBER, and otherwise
 * returns the datum's own JDBC value. Object-to-Datum tests the object's runtime type in a fixed
 * order and builds the matching Datum. String and character conversion share a static cache of the
 * last character set, keyed by its id and seeded by the static constructor.
 */
using java.lang;
using java.math;
using java.sql;
using java.util;
using IKVM.Attributes;
using oracle.jdbc.driver;
using oracle.jpub.runtime;
using oracle.sql;

namespace oracle.jpub.runtime
{
	public class Util : Object
	{
		/// <summary>
		/// Id that lastCS was made from; the two are replaced together whenever a different id is
		/// needed.
		/// </summary>
		internal static short lastCsId;

		internal static CharacterSet lastCS;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		/// <summary>
		/// The obj parameter is an ORADataFactory, a CustomDatumFactory or null.
		/// </summary>
		[LineNumberTable(new byte[] { 159, 184, 233, 69 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static object convertToObject(Datum d, int i, object obj)
		{
			object result = _convertToObject(d, i, obj);
			return result;
		}

		/// <summary>
		/// Decides whether a handed-out value could be changed outside the cache: BFILE, BLOB and
		/// CLOB always count, while STRUCT, OPAQUE and ARRAY count only when a factory will wrap
		/// them. A null datum is never mutable.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 137, 99, 226, 80 })]
		internal static bool isMutable(Datum d, ORADataFactory df)
		{
			if (d == null)
			{
				return false;
			}
			return (d is BFILE || d is BLOB || d is CLOB || (df != null && (d is STRUCT || d is OPAQUE || d is ARRAY))) ? true : false;
		}

		/// <summary>
		/// Same rule for the older factory type.
		/// </summary>
		[LineNumberTable(new byte[] { 160, 165, 99, 226, 80 })]
		internal static bool isMutable(Datum d, CustomDatumFactory df)
		{
			if (d == null)
			{
				return false;
			}
			return (d is BFILE || d is BLOB || d is CLOB || (df != null && (d is STRUCT || d is OPAQUE || d is ARRAY))) ? true : false;
		}

		[LineNumberTable(new byte[] { 96, 200 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static Datum convertToOracle(object obj, Connection c)
		{
			Datum result = _convertToOracle(obj, c);
			return result;
		}

		/// <summary>
		/// STRUCT, REF, ARRAY and OPAQUE always go to the factory with a fixed code per kind and
		/// ignore i, so these kinds need a non-null factory. Any factory that is not an
		/// ORADataFactory is treated as a CustomDatumFactory.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			3, 99, 130, 136, 136, 212, 212, 136, 136, 212, 212, 136, 136, 212, 212, 136,
			136, 212, 212, 131, 136, 208, 208, 139, 104, 142, 104, 152, 104, 152, 100, 152,
			101, 152, 223, 11
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static object _convertToObject(Datum d, int i, object obj)
		{
			if (d == null)
			{
				return null;
			}
			if (d is STRUCT)
			{
				if (obj is ORADataFactory)
				{
					return ((ORADataFactory)obj).create(d, 2002);
				}
				return ((CustomDatumFactory)obj).create(d, 2002);
			}
			if (d is REF)
			{
				if (obj is ORADataFactory)
				{
					return ((ORADataFactory)obj).create(d, 2006);
				}
				return ((CustomDatumFactory)obj).create(d, 2006);
			}
			if (d is ARRAY)
			{
				if (obj is ORADataFactory)
				{
					return ((ORADataFactory)obj).create(d, 2003);
				}
				return ((CustomDatumFactory)obj).create(d, 2003);
			}
			if (d is OPAQUE)
			{
				if (obj is ORADataFactory)
				{
					return ((ORADataFactory)obj).create(d, 2007);
				}
				return ((CustomDatumFactory)obj).create(d, 2007);
			}
			// For every other kind, a present factory receives the caller's code i.
			if (obj != null)
			{
				if (obj is ORADataFactory)
				{
					return ((ORADataFactory)obj).create(d, i);
				}
				return ((CustomDatumFactory)obj).create(d, i);
			}
			// Without a factory, a NUMBER is unboxed by the requested code: i = 8 gives a Double,
			// i = 4 an Integer, i = 16 a Boolean. Any unlisted code throws instead of falling back
			// to toJdbc.
			if (d is NUMBER)
			{
				if (i == 2 || i == 3)
				{
					return ((NUMBER)d).bigDecimalValue();
				}
				if (i == 8 || i == 6)
				{
					return new Double(((NUMBER)d).doubleValue());
				}
				if (i == 4 || i == 5)
				{
					return new Integer(((NUMBER)d).intValue());
				}
				if (i == 7)
				{
					return new Float(((NUMBER)d).floatValue());
				}
				if (i == 16)
				{
					return new Boolean(((NUMBER)d).booleanValue());
				}
				throw new SQLException("Unexpected java.sql.OracleTypes type: " + i);
			}
			return d.toJdbc();
		}

		/// <summary>
		/// Tests types in order, so objects that convert themselves through ORAData or CustomDatum
		/// are handled before any plain type, and a value already a Datum is returned unchanged
		/// near the end. Unsupported types throw SQLException.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			106, 99, 130, 104, 143, 104, 148, 136, 254, 69,
			136, 102, 175, 184, 136, 254, 69, 136, 102, 175, 221, 104,
			147, 104, 147, 104, 152, 104, 152, 104, 152, 104, 152, 104,
			152, 104, 153, 104, 152, 136, 114, 142, 179, 104, 142, 104,
			157, 104, 142, 104, 135
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		private static Datum _convertToOracle(object a, Connection b)
		{
			if (a == null)
			{
				return null;
			}
			if (a is ORAData)
			{
				return ((ORAData)a).toDatum(b);
			}
			if (a is CustomDatum)
			{
				return ((CustomDatum)a).toDatum((OracleConnection)b);
			}
			// Without an OracleConnection, strings use the fixed id 870. The character set is
			// remade only when the id differs from the cached one, so repeated strings for one
			// database reuse it.
			if (a is string)
			{
				int dbCsId;
				if (b == null || !(b is OracleConnection))
				{
					dbCsId = 870;
				}
				else
				{
					dbCsId = ((OracleConnection)b).getDbCsId();
				}
				int i = dbCsId;
				if (i != lastCsId)
				{
					lastCsId = (short)i;
					lastCS = CharacterSet.make(lastCsId);
				}
				return new CHAR((string)a, lastCS);
			}
			if (a is Character)
			{
				int dbCsId2;
				if (b == null || !(b is OracleConnection))
				{
					dbCsId2 = 870;
				}
				else
				{
					dbCsId2 = ((OracleConnection)b).getDbCsId();
				}
				int i2 = dbCsId2;
				if (i2 != lastCsId)
				{
					lastCsId = (short)i2;
					lastCS = CharacterSet.make(lastCsId);
				}
				return new CHAR(((Character)a).toString(), lastCS);
			}
			if (a is BigDecimal)
			{
				return new NUMBER((BigDecimal)a);
			}
			if (a is BigInteger)
			{
				return new NUMBER((BigInteger)a);
			}
			if (a is Double)
			{
				return new NUMBER(((Double)a).doubleValue());
			}
			if (a is Float)
			{
				return new NUMBER(((Float)a).floatValue());
			}
			if (a is Integer)
			{
				return new NUMBER(((Integer)a).intValue());
			}
			if (a is Boolean)
			{
				return new NUMBER(((Boolean)a).booleanValue());
			}
			if (a is Short)
			{
				return new NUMBER(((Short)a).shortValue());
			}
			if (a is Byte)
			{
				return new NUMBER((byte)((Byte)a).byteValue());
			}
			if (a is Long)
			{
				return new NUMBER(((Long)a).longValue());
			}
			// Needs a non-null connection of the oracle.jdbc type, which is cast and asked whether
			// its physical connection is V8-compatible to choose between DATE and TIMESTAMP.
			// Timestamp is tested before the Date types it extends.
			if (a is Timestamp)
			{
				if (((oracle.jdbc.OracleConnection)b).physicalConnectionWithin().isV8Compatible())
				{
					return new DATE((Timestamp)a);
				}
				return new TIMESTAMP((Timestamp)a);
			}
			if (a is java.sql.Date)
			{
				return new DATE((java.sql.Date)a);
			}
			// Tested after java.sql.Date, its subclass; other dates are rewrapped through their
			// millisecond time.
			if (a is java.util.Date)
			{
				return new DATE(new java.sql.Date(((java.util.Date)a).getTime()));
			}
			if (a is byte[])
			{
				return new RAW((byte[])a);
			}
			if (a is Datum)
			{
				return (Datum)a;
			}
			throw new SQLException("Unable to convert object to oracle.sql.Datum: " + a);
		}

		[LineNumberTable(28)]
		public Util()
		{
		}

		/// <summary>
		/// Seeds the character-set cache with id 870 so the first conversion without a connection
		/// needs no new lookup.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 173, 106, 239, 161, 42
		})]
		static Util()
		{
			lastCsId = 870;
			lastCS = CharacterSet.make(870);
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
