/*
 * Exposes a fixed array of Datum attribute values as a forward-only java.sql.SQLInput stream, as
 * used when a structured value is read one attribute at a time. A single cursor, index, is shared
 * by every reader: each read looks at attributes[index], converts or type-checks it, and moves the
 * cursor on by one. A null slot stands for SQL NULL and yields the reader's default value (0,
 * false or null); wasNull then reports this by looking at the slot just consumed. Callers must
 * therefore read attributes in declaration order, one call per attribute, and call wasNull only
 * after a read.
 */
using IKVM.Attributes;
using System.Runtime.CompilerServices;
using java.sql;

namespace oracle.sql
{
	[Implements(new string[] { "java.sql.SQLInput" })]
	public class OracleJdbc2SQLInput : java.lang.Object, SQLInput
	{
		// Position of the next attribute to read; starts at 0 and every reader except readURL and
		// the four explicit interface methods advances it by exactly one, so after n reads it
		// equals n.
		private int index;

		// Attribute values in the order they are read; a null element means that attribute is SQL
		// NULL.
		private Datum[] attributes;

		// Type map handed to STRUCT.toJdbc in readObject, so nested structured values can be
		// materialised through it.
		private java.util.Map map;

		private oracle.jdbc.OracleConnection conn;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		// Returns the current attribute through Datum.longValue, or 0 when the slot is null, so
		// callers must use wasNull to tell a stored 0 from NULL.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			146,
			195,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual long readLong()
		{
			long result = 0L;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].longValue();
				}
			}
			finally
			{
				// Incrementing in finally means the attribute is consumed even when the conversion
				// throws, keeping the cursor aligned with the attribute list for the next read.
				this.index++;
			}
			return result;
		}

		// Returns the raw Datum at the cursor with no conversion or type check, null for a NULL
		// attribute; readObject builds on it.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162,
			98,
			219
		})]
		public virtual object readOracleObject()
		{
			OracleJdbc2SQLInput arg_10_0 = this;
			// The cursor is advanced before the array access, so the slot is counted as consumed
			// even if the index is past the end and the access fails.
			int num = arg_10_0.index;
			arg_10_0.index = num + 1;
			return this.attributes[num];
		}

		// Returns the attribute only if it is a REF: a null slot gives null, any other Datum type
		// goes to DatabaseError.throwSqlException, and in every case the finally block advances
		// the cursor, so a mismatch still uses up that attribute.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163,
			126,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual REF readREF()
		{
			REF result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is REF)
					{
						result = (REF)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a BLOB.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			11,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual BLOB readBLOB()
		{
			BLOB result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is BLOB)
					{
						result = (BLOB)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a CLOB.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			49,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			226,
			69
		})]
		public virtual CLOB readCLOB()
		{
			CLOB result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is CLOB)
					{
						result = (CLOB)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only an ARRAY.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			202,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual ARRAY readARRAY()
		{
			ARRAY result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is ARRAY)
					{
						result = (ARRAY)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a STRUCT and
		// returning it unconverted, unlike readObject.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			240,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual STRUCT readSTRUCT()
		{
			STRUCT result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is STRUCT)
					{
						result = (STRUCT)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Stores the given array reference as is, so later changes to darr are seen by subsequent
		// reads, and puts the cursor on the first attribute.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			32,
			200,
			103,
			103,
			103,
			103
		})]
		public OracleJdbc2SQLInput(Datum[] darr, java.util.Map m, oracle.jdbc.OracleConnection oc)
		{
			this.attributes = darr;
			this.map = m;
			this.conn = oc;
			this.index = 0;
		}

		// Converts the current attribute with Datum.stringValue; a null slot gives null, and the
		// cursor advances whether or not the conversion throws.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			58,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual string readString()
		{
			string result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].stringValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// A null slot yields false; the Datum's boolean is carried through an int 1 or 0 and
		// turned back into a bool on return.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			87,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		public virtual bool readBoolean()
		{
			int result = 0;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = (this.attributes[this.index].booleanValue() ? 1 : 0);
				}
			}
			finally
			{
				this.index++;
			}
			return result != 0;
		}

		// The value is cast to sbyte and then to byte, so a negative value keeps its bit pattern,
		// for example -1 comes back as 255.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			116,
			194,
			143,
			248,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual byte readByte()
		{
			byte result = 0;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = (byte)((sbyte)this.attributes[this.index].byteValue());
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Reads through readLong, which has already advanced the cursor, so a value out of range
		// still consumes its attribute before the exception; for example 40000 is rejected while
		// -32768 and 32767 pass, and a NULL attribute gives 0.
		[LineNumberTable(new byte[]
		{
			160,
			88,
			135,
			242,
			70,
			204,
			196
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual short readShort()
		{
			long num = this.readLong();
			if (num > 32767L || num < -32768L)
			{
				// Out-of-range values are reported through DatabaseError with the method name,
				// rather than being truncated.
				oracle.jdbc.driver.DatabaseError.throwSqlException(26, "readShort");
			}
			// Values inside the accepted range fit in 16 bits, so the casts keep them intact.
			int num2 = (int)num;
			return (short)num2;
		}

		// Converts the current attribute with Datum.intValue; a NULL attribute gives 0, and the
		// cursor advances even if the conversion throws.
		[LineNumberTable(new byte[]
		{
			160,
			117,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual int readInt()
		{
			int result = 0;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].intValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.floatValue; a NULL attribute gives 0, and the
		// cursor advances in finally.
		[LineNumberTable(new byte[]
		{
			160,
			175,
			198,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual float readFloat()
		{
			float result = 0f;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].floatValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.doubleValue; a NULL attribute gives 0.0, and
		// the cursor advances in finally.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			160,
			204,
			198,
			143,
			248,
			69,
			81,
			98,
			194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual double readDouble()
		{
			double result = 0.0;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].doubleValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.bigDecimalValue; a NULL attribute gives null,
		// and the cursor advances in finally.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160,
			233,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual java.math.BigDecimal readBigDecimal()
		{
			java.math.BigDecimal result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].bigDecimalValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Accepts only a RAW attribute and returns the array from its shareBytes call; any other
		// non-null Datum type goes to DatabaseError, and the cursor advances in every case.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			6,
			194,
			143,
			116,
			250,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual byte[] readBytes()
		{
			byte[] result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is RAW)
					{
						result = ((RAW)this.attributes[this.index]).shareBytes();
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.dateValue; a NULL attribute gives null, and
		// the cursor advances in finally.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			161,
			44,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Date readDate()
		{
			Date result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].dateValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.timeValue; a NULL attribute gives null, and
		// the cursor advances in finally.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			73,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Time readTime()
		{
			Time result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].timeValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Converts the current attribute with Datum.timestampValue; a NULL attribute gives null,
		// and the cursor advances in finally.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			102,
			194,
			143,
			247,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Timestamp readTimestamp()
		{
			Timestamp result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					result = this.attributes[this.index].timestampValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Asks the current Datum for a character stream; the slot is read once into a local, a
		// NULL attribute gives null, and the cursor advances in finally.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			131,
			194,
			142,
			131,
			235,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual java.io.Reader readCharacterStream()
		{
			java.io.Reader result = null;
			try
			{
				Datum datum = this.attributes[this.index];
				if (datum != null)
				{
					result = datum.characterStreamValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Asks the current Datum for an ASCII byte stream; a NULL attribute gives null and the
		// cursor still advances.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			162,
			194,
			142,
			131,
			235,
			69,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual java.io.InputStream readAsciiStream()
		{
			java.io.InputStream result = null;
			try
			{
				Datum datum = this.attributes[this.index];
				if (datum != null)
				{
					result = datum.asciiStreamValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Asks the current Datum for a binary stream; a NULL attribute gives null and the cursor
		// still advances.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			194,
			194,
			142,
			131,
			235,
			69,
			81,
			98,
			194
		})]
		public virtual java.io.InputStream readBinaryStream()
		{
			java.io.InputStream result = null;
			try
			{
				Datum datum = this.attributes[this.index];
				if (datum != null)
				{
					result = datum.binaryStreamValue();
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Reads one attribute through readOracleObject, which advances the cursor, then turns it
		// into a JDBC-level object.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161,
			240,
			140,
			131,
			104,
			148,
			167
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual object readObject()
		{
			Datum datum = (Datum)this.readOracleObject();
			if (datum != null)
			{
				// A STRUCT is converted with the stored type map so the map can shape it; every
				// other Datum uses the map-free toJdbc.
				if (datum is STRUCT)
				{
					return ((STRUCT)datum).toJdbc(this.map);
				}
				return datum.toJdbc();
			}
			return null;
		}

		// The JDBC-interface name forwards to readREF, so it shares the same cursor, NULL handling
		// and type check.
		[LineNumberTable(633)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Ref readRef()
		{
			return this.readREF();
		}

		// Forwards to readBLOB, with the same cursor, NULL handling and type check.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(646)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Blob readBlob()
		{
			return this.readBLOB();
		}

		// Forwards to readCLOB, with the same cursor, NULL handling and type check.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(659)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual Clob readClob()
		{
			return this.readCLOB();
		}

		// Forwards to readARRAY, with the same cursor, NULL handling and type check.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(672)]
		public virtual java.sql.Array readArray()
		{
			return this.readARRAY();
		}

		// Forwards to readSTRUCT, with the same cursor, NULL handling and type check.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(685)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual Struct readStruct()
		{
			return this.readSTRUCT();
		}

		// Requires at least one prior read: with the cursor at 0 it goes to DatabaseError. It
		// reports only whether the last consumed slot holds null, whatever reader consumed it.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			73,
			232,
			69,
			167,
			214
		})]
		public virtual bool wasNull()
		{
			if (this.index == 0)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(24);
			}
			// index - 1 is the slot the last read consumed; for example after readInt returned 0
			// for a NULL second attribute, index is 2 and slot 1 is null, giving true.
			int num = (this.attributes[this.index - 1] != null) ? 0 : 1;
			return (byte)num != 0;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a NUMBER.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			115,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual NUMBER readNUMBER()
		{
			NUMBER result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is NUMBER)
					{
						result = (NUMBER)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a CHAR.
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			162,
			153,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual CHAR readCHAR()
		{
			CHAR result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is CHAR)
					{
						result = (CHAR)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a DATE, unlike
		// readDate which converts.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162,
			191,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual DATE readDATE()
		{
			DATE result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is DATE)
					{
						result = (DATE)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a BFILE.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			162,
			229,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual BFILE readBFILE()
		{
			BFILE result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is BFILE)
					{
						result = (BFILE)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a RAW and returning
		// the Datum itself rather than its bytes.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163,
			88,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		public virtual RAW readRAW()
		{
			RAW result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is RAW)
					{
						result = (RAW)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Same null, type-check and cursor handling as readREF, accepting only a ROWID.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			163,
			164,
			194,
			143,
			116,
			245,
			70,
			235,
			71,
			81,
			98,
			194
		})]
		public virtual ROWID readROWID()
		{
			ROWID result = null;
			try
			{
				if (this.attributes[this.index] != null)
				{
					if (this.attributes[this.index] is ROWID)
					{
						result = (ROWID)this.attributes[this.index];
					}
					else
					{
						oracle.jdbc.driver.DatabaseError.throwSqlException(4, null);
					}
				}
			}
			finally
			{
				this.index++;
			}
			return result;
		}

		// Calls the DatabaseError unsupported-feature helper and leaves the cursor where it is, so
		// a following read still sees the same attribute.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		[LineNumberTable(new byte[]
		{
			164,
			28,
			133
		})]
		public virtual java.net.URL readURL()
		{
			oracle.jdbc.driver.DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}

		// These explicit interface members are hidden from the Java view and throw
		// AbstractMethodError instead of an SQLException, leaving the cursor unchanged.
		[HideFromJava]
		NClob java.sql.SQLInput.readNClob()
		{
			throw new java.lang.AbstractMethodError("oracle.sql.OracleJdbc2SQLInput.readNClob()Ljava.sql.NClob;");
		}

		[HideFromJava]
		string java.sql.SQLInput.readNString()
		{
			throw new java.lang.AbstractMethodError("oracle.sql.OracleJdbc2SQLInput.readNString()Ljava.lang.String;");
		}

		[HideFromJava]
		SQLXML java.sql.SQLInput.readSQLXML()
		{
			throw new java.lang.AbstractMethodError("oracle.sql.OracleJdbc2SQLInput.readSQLXML()Ljava.sql.SQLXML;");
		}

		[HideFromJava]
		RowId java.sql.SQLInput.readRowId()
		{
			throw new java.lang.AbstractMethodError("oracle.sql.OracleJdbc2SQLInput.readRowId()Ljava.sql.RowId;");
		}
	}
}
