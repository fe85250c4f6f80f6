/*
 * Binds a value given as an object to a numbered statement parameter, converting it according to a
 * target type code. setObjectInternal is the entry point for plain objects. It turns nulls into
 * setNullInternal calls for most codes, picks which locks to hold, and then calls
 * setObjectCritical. That method's switch casts or converts the value and hands it to one typed
 * *Internal setter. setCustomDatumInternal and setORADataInternal first turn their argument into
 * an oracle.sql.Datum, derive its code with sqlTypeForObject and feed both into the same switch
 * with scale 0; wherever both locks are taken here, the connection is locked before this
 * statement.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
	public abstract partial class OraclePreparedStatement : OracleStatement
	{
		/// <summary>
		/// Every caller here holds the lock on this statement, and also the connection lock for the
		/// codes that convert through the connection. Codes that map to a single Oracle class cast
		/// x directly, so a value of another class fails the cast. Codes for numbers, text, bits,
		/// dates and times try a chain of accepted classes in the order written and raise error 132
		/// when none matches.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] {
			208, 34, 49, 223, 161, 67, 104, 114, 104, 114, 104, 159, 23, 104, 127, 17, 
			104, 127, 17, 104, 127, 17, 104, 127, 17, 104, 119, 104, 127, 17, 104, 127, 
			17, 104, 159, 17, 170, 165, 104, 114, 104, 159, 23, 104, 127, 17, 104, 127, 
			17, 104, 127, 17, 104, 127, 17, 104, 119, 104, 127, 17, 104, 127, 17, 104, 
			159, 17, 170, 165, 141, 165, 104, 114, 104, 191, 23, 104, 159, 17, 104, 159, 
			17, 104, 159, 17, 104, 159, 17, 104, 119, 104, 127, 17, 104, 127, 17, 104, 
			191, 17, 170, 229, 69, 104, 114, 104, 119, 104, 119, 104, 119, 104, 119, 104, 
			114, 104, 125, 104, 157, 170, 165, 104, 114, 104, 159, 2, 104, 119, 104, 124, 
			104, 223, 16, 170, 165, 104, 158, 104, 223, 17, 104, 158, 170, 229, 69, 104, 
			120, 104, 120, 104, 190, 170, 229, 69, 104, 119, 104, 119, 104, 190, 170, 165, 
			104, 119, 104, 119, 104, 157, 170, 165, 104, 119, 104, 119, 104, 159, 0, 170, 
			165, 104, 119, 104, 124, 104, 159, 6, 170, 229, 69, 104, 119, 104, 156, 104, 
			191, 6, 170, 165, 104, 146, 141, 165, 141, 165, 141, 165, 104, 114, 104, 114, 
			104, 114, 104, 151, 170, 165, 104, 114, 104, 159, 2, 104, 127, 2, 104, 151, 
			170, 165, 104, 114, 104, 114, 104, 114, 104, 114, 104, 151, 170, 165, 141, 165, 
			141, 165, 141, 165, 141, 165, 141, 165, 141, 165, 141, 165, 141, 165, 141, 165, 
			141, 165, 141, 162, 141, 226, 69, 147, 162, 179, 162, 141, 162, 141, 162, 134
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal virtual void setObjectCritical(int paramIndex, object x, int targetSqlType, int scale)
		{
			switch (targetSqlType)
			{
				case -104:
					setINTERVALDSInternal(paramIndex, (oracle.sql.INTERVALDS)x);
					break;
				case -103:
					setINTERVALYMInternal(paramIndex, (oracle.sql.INTERVALYM)x);
					break;
				case -102:
					setTIMESTAMPLTZInternal(paramIndex, (oracle.sql.TIMESTAMPLTZ)x);
					break;
				case -101:
					setTIMESTAMPTZInternal(paramIndex, (oracle.sql.TIMESTAMPTZ)x);
					break;
				case -100:
					setTIMESTAMPInternal(paramIndex, (oracle.sql.TIMESTAMP)x);
					break;
				case -13:
					setBFILEInternal(paramIndex, (oracle.sql.BFILE)x);
					break;
				case -8:
					setROWIDInternal(paramIndex, (oracle.sql.ROWID)x);
					break;
				// Booleans and strings go through setByteInternal as 0 or 1, while numbers go
				// through setIntInternal. A string gives 1 only for "true" in any letter case or
				// exactly "1", so "TRUE" gives 1 and "yes" or " 1" gives 0. A number gives 1
				// whenever its byteValue is nonzero, so 2 gives 1.
				case -7:
					if (x is java.lang.Boolean)
						setByteInternal(paramIndex, (byte)(((java.lang.Boolean)x).booleanValue() ? 1 : 0));
					else if (x is string)
						setByteInternal(paramIndex, (byte)(string.Equals("true", (string)x, StringComparison.OrdinalIgnoreCase) || "1".Equals(x) ? 1 : 0));
					else if (x is java.lang.Number)
						setIntInternal(paramIndex, ((java.lang.Number)x).byteValue() == 0 ? 0 : 1);
					else
						DatabaseError.throwSqlException(132);
					break;
				// Strings are parsed with Byte.parseByte, so "12" binds 12, while text outside
				// -128..127 throws NumberFormatException instead of raising error 132.
				case -6:
					if (x is java.lang.Number)
						setByteInternal(paramIndex, ((java.lang.Number)x).byteValue());
					else if (x is string)
						setByteInternal(paramIndex, java.lang.Byte.parseByte((string)x));
					else if (x is java.lang.Boolean)
						setByteInternal(paramIndex, (byte)(((java.lang.Boolean)x).booleanValue() ? 1 : 0));
					else
						DatabaseError.throwSqlException(132);
					break;
				// Number is checked first, so any numeric wrapper, BigDecimal included, is
				// narrowed with longValue; 2.9 binds 2.
				case -5:
					if (x is java.lang.Number)
						setLongInternal(paramIndex, ((java.lang.Number)x).longValue());
					else if (x is string)
						setLongInternal(paramIndex, java.lang.Long.parseLong((string)x));
					else if (x is java.lang.Boolean)
						setLongInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? 1L : 0L);
					else
						DatabaseError.throwSqlException(132);
					break;
				// Both codes take only a byte array.
				case -4:
				case -3:
					setBytesInternal(paramIndex, (byte[])x);
					break;
				case -2:
					// An oracle.sql.RAW keeps its own setter; anything else must be a byte array.
					if (x is oracle.sql.RAW)
						setRAWInternal(paramIndex, (oracle.sql.RAW)x);
					else
						setBytesInternal(paramIndex, (byte[])x);
					break;
				case 1:
				case -1:
				case 12:
					// Only code 1 accepts an oracle.sql.CHAR directly. For all three codes a
					// Boolean becomes "1" or "0", and the listed numeric and date-time classes are
					// bound as their ToString text.
					if (targetSqlType == 1 && x is oracle.sql.CHAR)
						setCHARInternal(paramIndex, (oracle.sql.CHAR)x);
					else if (x is string)
						setStringInternal(paramIndex, (string)x);
					else if (x is java.lang.Boolean)
						setStringInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? "1" : "0");
					else if (x is java.lang.Integer || x is java.lang.Long || x is java.lang.Float
						|| x is java.lang.Double || x is java.math.BigDecimal || x is java.sql.Date
						|| x is java.sql.Time || x is java.sql.Timestamp)
						setStringInternal(paramIndex, x.ToString());
					else
						DatabaseError.throwSqlException(132);
					break;
				case 2:
					// The class checks pick the closest typed setter, so these values reach the
					// bind without an extra conversion. A string is parsed into an
					// oracle.sql.NUMBER, and a Boolean binds 1 or 0.
					if (x is oracle.sql.NUMBER)
						setNUMBERInternal(paramIndex, (oracle.sql.NUMBER)x);
					else if (x is java.lang.Integer)
						setIntInternal(paramIndex, ((java.lang.Integer)x).intValue());
					else if (x is java.lang.Long)
						setLongInternal(paramIndex, ((java.lang.Long)x).longValue());
					else if (x is java.lang.Float)
						setFloatInternal(paramIndex, ((java.lang.Float)x).floatValue());
					else if (x is java.lang.Double)
						setDoubleInternal(paramIndex, ((java.lang.Double)x).doubleValue());
					else if (x is java.math.BigDecimal)
						setBigDecimalInternal(paramIndex, (java.math.BigDecimal)x);
					else if (x is string)
						setNUMBERInternal(paramIndex, new oracle.sql.NUMBER((string)x, 0));
					else if (x is java.lang.Boolean)
						setIntInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? 1 : 0);
					else
						DatabaseError.throwSqlException(132);
					break;
				case 3:
					// A BigDecimal is bound unchanged, while other Number values are widened
					// through doubleValue before a BigDecimal is built from them. A Boolean
					// becomes 1.0 or 0.0.
					if (x is java.math.BigDecimal)
						setBigDecimalInternal(paramIndex, (java.math.BigDecimal)x);
					else if (x is java.lang.Number)
						setBigDecimalInternal(paramIndex, new java.math.BigDecimal(((java.lang.Number)x).doubleValue()));
					else if (x is oracle.sql.NUMBER)
						setBigDecimalInternal(paramIndex, ((oracle.sql.NUMBER)x).bigDecimalValue());
					else if (x is string)
						setBigDecimalInternal(paramIndex, new java.math.BigDecimal((string)x));
					else if (x is java.lang.Boolean)
						setBigDecimalInternal(paramIndex, new java.math.BigDecimal(((java.lang.Boolean)x).booleanValue() ? 1.0 : 0.0));
					else
						DatabaseError.throwSqlException(132);
					break;
				case 4:
					// intValue narrows wider numbers, so Long 5 binds 5 and Double 7.8 binds 7;
					// strings go through Integer.parseInt.
					if (x is java.lang.Number)
						setIntInternal(paramIndex, ((java.lang.Number)x).intValue());
					else if (x is string)
						setIntInternal(paramIndex, java.lang.Integer.parseInt((string)x));
					else if (x is java.lang.Boolean)
						setIntInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? 1 : 0);
					else
						DatabaseError.throwSqlException(132);
					break;
				case 5:
					// Follows the same pattern as the int case, narrowing with shortValue and
					// parsing with Short.parseShort.
					if (x is java.lang.Number)
						setShortInternal(paramIndex, ((java.lang.Number)x).shortValue());
					else if (x is string)
						setShortInternal(paramIndex, java.lang.Short.parseShort((string)x));
					else if (x is java.lang.Boolean)
						setShortInternal(paramIndex, (short)(((java.lang.Boolean)x).booleanValue() ? 1 : 0));
					else
						DatabaseError.throwSqlException(132);
					break;
				case 6:
				case 8:
					// Both codes bind a double; strings go through Double.valueOf.
					if (x is java.lang.Number)
						setDoubleInternal(paramIndex, ((java.lang.Number)x).doubleValue());
					else if (x is string)
						setDoubleInternal(paramIndex, java.lang.Double.valueOf((string)x).doubleValue());
					else if (x is java.lang.Boolean)
						setDoubleInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? 1.0 : 0.0);
					else
						DatabaseError.throwSqlException(132);
					break;
				case 7:
					// Numbers are narrowed with floatValue and strings parsed with Float.valueOf.
					if (x is java.lang.Number)
						setFloatInternal(paramIndex, ((java.lang.Number)x).floatValue());
					else if (x is string)
						setFloatInternal(paramIndex, java.lang.Float.valueOf((string)x).floatValue());
					else if (x is java.lang.Boolean)
						setFloatInternal(paramIndex, ((java.lang.Boolean)x).booleanValue() ? 1f : 0f);
					else
						DatabaseError.throwSqlException(132);
					break;
				case 91:
					// A string must be in the year-month-day form that Date.valueOf accepts. A
					// java.sql.Timestamp goes to setTimestampInternal, so its time part is not cut
					// off here.
					if (x is oracle.sql.DATE)
						setDATEInternal(paramIndex, (oracle.sql.DATE)x);
					else if (x is java.sql.Date)
						setDateInternal(paramIndex, (java.sql.Date)x);
					else if (x is java.sql.Timestamp)
						setTimestampInternal(paramIndex, (java.sql.Timestamp)x);
					else if (x is string)
						setDateInternal(paramIndex, java.sql.Date.valueOf((string)x));
					else
						DatabaseError.throwSqlException(132);
					break;
				case 92:
					// Timestamp and Date values become a Time built from their millisecond count
					// from getTime; a string goes through Time.valueOf, which expects hh:mm:ss.
					if (x is java.sql.Time)
						setTimeInternal(paramIndex, (java.sql.Time)x);
					else if (x is java.sql.Timestamp)
						setTimeInternal(paramIndex, new java.sql.Time(((java.sql.Timestamp)x).getTime()));
					else if (x is java.sql.Date)
						setTimeInternal(paramIndex, new java.sql.Time(((java.sql.Date)x).getTime()));
					else if (x is string)
						setTimeInternal(paramIndex, java.sql.Time.valueOf((string)x));
					else
						DatabaseError.throwSqlException(132);
					break;
				case 93:
					// oracle.sql.TIMESTAMP is tested before java.sql.Timestamp. java.sql.Date and
					// oracle.sql.DATE values keep their date setters, and a string goes through
					// Timestamp.valueOf.
					if (x is oracle.sql.TIMESTAMP)
						setTIMESTAMPInternal(paramIndex, (oracle.sql.TIMESTAMP)x);
					else if (x is java.sql.Timestamp)
						setTimestampInternal(paramIndex, (java.sql.Timestamp)x);
					else if (x is java.sql.Date)
						setDateInternal(paramIndex, (java.sql.Date)x);
					else if (x is oracle.sql.DATE)
						setDATEInternal(paramIndex, (oracle.sql.DATE)x);
					else if (x is string)
						setTimestampInternal(paramIndex, java.sql.Timestamp.valueOf((string)x));
					else
						DatabaseError.throwSqlException(132);
					break;
				case 100:
					setBinaryFloatInternal(paramIndex, (oracle.sql.BINARY_FLOAT)x);
					break;
				case 101:
					setBinaryDoubleInternal(paramIndex, (oracle.sql.BINARY_DOUBLE)x);
					break;
				case 999:
					// The value must be a string and is bound through the fixed CHAR setter.
					setFixedCHARInternal(paramIndex, (string)x);
					break;
				case 2002:
				case 2008:
					// Both codes convert x through STRUCT.toSTRUCT with this statement's
					// connection, which is why setObjectInternal holds the connection lock for
					// them; a null x also reaches this conversion.
					setSTRUCTInternal(paramIndex, oracle.sql.STRUCT.toSTRUCT(x, connection));
					break;
				case 2003:
					// Converts through ARRAY.toARRAY with the connection, as for the struct codes
					// above.
					setARRAYInternal(paramIndex, oracle.sql.ARRAY.toARRAY(x, connection));
					break;
				case 2004:
					setBLOBInternal(paramIndex, (oracle.sql.BLOB)x);
					break;
				case 2005:
					setCLOBInternal(paramIndex, (oracle.sql.CLOB)x);
					break;
				case 2006:
					setREFInternal(paramIndex, (oracle.sql.REF)x);
					break;
				case 2007:
					setOPAQUEInternal(paramIndex, (oracle.sql.OPAQUE)x);
					break;
				default:
					// Any code not listed raises error 4 rather than 132.
					DatabaseError.throwSqlException(4);
					break;
			}
		}

		
		/// <summary>
		/// Converts a CustomDatum to a Datum with the connection's toDatum and derives its type
		/// code from that Datum with sqlTypeForObject. It binds both through setObjectCritical with
		/// scale 0 while holding the connection and then this statement.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] {
			208, 33, 102, 141, 136, 109, 136, 138, 127, 35, 117
		})]
		internal virtual void setCustomDatumInternal(int paramIndex, oracle.sql.CustomDatum x)
		{
			lock (connection)
			{
				lock (this)
				{
					oracle.sql.Datum datum = connection.toDatum(x);
					int sqlType = sqlTypeForObject(datum);
					setObjectCritical(paramIndex, datum, sqlType, 0);
				}
			}
		}

		
		/// <summary>
		/// Works like setCustomDatumInternal, but the ORAData converts itself with
		/// toDatum(connection), and after binding this parameter's currentRowCharLens entry is
		/// zeroed.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] {
			208, 33, 170, 141, 136, 109, 136, 138, 107, 127, 35, 117
		})]
		internal virtual void setORADataInternal(int paramIndex, oracle.sql.ORAData x)
		{
			lock (connection)
			{
				lock (this)
				{
					oracle.sql.Datum datum = x.toDatum(connection);
					int sqlType = sqlTypeForObject(datum);
					setObjectCritical(paramIndex, datum, sqlType, 0);
					// The array is zero-based while paramIndex starts at 1, so parameter 3 uses
					// slot 2. This runs after setObjectCritical, so the entry is 0 when the method
					// returns, whatever the setter did.
					currentRowCharLens[paramIndex - 1] = 0;
				}
			}
		}

		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] {
			208, 33, 253, 255, 12, 70, 205, 219, 141, 136, 139, 107, 127, 31, 213, 137, 
			107, 176
		})]
		internal virtual void setObjectInternal(int paramIndex, object x, int targetSqlType, int scale)
		{
			// A null is bound as a typed null for every code except 2002, 2008, 2003, 2007 and
			// 2006. For those five a null goes on into setObjectCritical: 2007 and 2006 cast it
			// and pass null to their setters, and the other three pass it to toSTRUCT or toARRAY.
			if (x == null && targetSqlType != 2002 && targetSqlType != 2008 && targetSqlType != 2003
				&& targetSqlType != 2007 && targetSqlType != 2006)
			{
				setNullInternal(paramIndex, targetSqlType);
			}
			else if (targetSqlType == 2002 || targetSqlType == 2008 || targetSqlType == 2003)
			{
				// These three codes convert through the connection, so the connection is locked
				// first and this statement second, matching the order in the Datum setters above.
				// The char-length entry is then zeroed as in setORADataInternal.
				lock (connection)
				{
					lock (this)
					{
						setObjectCritical(paramIndex, x, targetSqlType, scale);
						currentRowCharLens[paramIndex - 1] = 0;
					}
				}
			}
			else
			{
				// All other codes, including 2007 and 2006 with a null value, lock only this
				// statement.
				lock (this)
				{
					setObjectCritical(paramIndex, x, targetSqlType, scale);
				}
			}
		}
	}
}
