/*
 * Reads values of a seven-byte date column out of a shared row buffer and turns them into strings,
 * JDBC Date, Time and Timestamp objects, or oracle.sql DATE and TIMESTAMP wrappers. Each row's
 * bytes start at columnIndex + byteLength * row, and a -1 in rowSpaceIndicator marks a SQL NULL,
 * for which the getters return null. Both constructors call init and then initForDataAccess, which
 * sets the byteLength stride that every getter relies on. getObject picks the result type from
 * externalType and the connection's v8Compatible flag, and the calendar decoding comes from
 * DateTimeCommonAccessor.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using j = global::java;
using oracle.jdbc.driver;
using oracle.sql;
namespace oracle.jdbc.driver
{
internal class DateAccessor : oracle.jdbc.driver.DateTimeCommonAccessor
{
internal const int maxLength = (int)7;
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override void initForDataAccess(int externalType,
										 int maxFieldSize, string encoding)
{
// A zero externalType keeps the existing value, which leaves getObject on its default choice of
// result type.
if (externalType != (int)0)
	this.externalType = externalType;
this.internalTypeMaxLength = (int)7;
// Only a positive maxFieldSize below 7 shortens the row stride; with maxFieldSize 5, byteLength
// becomes 5 and row 2 starts at columnIndex + 10.
if (maxFieldSize > (int)0 && maxFieldSize < this.internalTypeMaxLength)
	this.internalTypeMaxLength = maxFieldSize;
this.byteLength = this.internalTypeMaxLength;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
internal static string toStr(int v)
{
// Pads one-digit values with a leading zero, so 7 becomes "07" while 12 stays "12".
if (v >= (int)10)
	return j.lang.Integer.toString(v);
else
	return (new j.lang.StringBuffer()).append("0").append(v).toString();
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override object getObject(int i)
{
j.util.Date d = null;
// With no row buffer bound there is nothing to read, so the call fails with an SQLException.
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
// A -1 indicator means SQL NULL; d stays null and is returned as null.
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
if (this.externalType == (int)0)
{
// With no requested external type, v8-compatible connections get a Timestamp and other connections
// a Date.
if (this.statement.connection.v8Compatible)
	d = this.getTimestamp(i);
else
	d = this.getDate(i);
}
else
{
// 91, 92 and 93 are the java.sql.Types codes for DATE, TIME and TIMESTAMP; any other code raises
// an SQLException.
switch (this.externalType)
	{
case (int)91:
	return this.getDate(i);

case (int)92:
	return this.getTime(i);

case (int)93:
	return this.getTimestamp(i);

default:
	DatabaseError.throwSqlException((int)4);
	return null;
	}
}
}
return d;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal DateAccessor(oracle.jdbc.driver.OracleStatement stmt,
					  int maxFieldSize, short formOfUse, int externalType,
					  bool isNullable)
{
// The describe-based constructor below passes externalType 0, so its getObject follows the
// v8Compatible default.
this.init(stmt, (int)12, (int)12, formOfUse, isNullable);
this.initForDataAccess(externalType, maxFieldSize, null);
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal DateAccessor(oracle.jdbc.driver.OracleStatement stmt,
					  int described_length, bool isNullable,
					  int describe_precision, int describe_scale,
					  int describe_flags, int version, int charset_id,
					  short formOfUse)
{
this.init(stmt, (int)12, (int)12, formOfUse, false);
this.initForDescribe((int)12, described_length, isNullable,
					 describe_precision, describe_scale, describe_flags,
					 version, charset_id, formOfUse, null);
// The described column length doubles as maxFieldSize, so a described length under 7 also shortens
// the row stride.
this.initForDataAccess((int)0, described_length, null);
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override string getString(int i)
{
string s = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
// Century and year bytes are stored in excess-100 form: bytes 120 and 124 give (20 * 100) + 24 =
// 2024.
int year = ((this.rowSpaceByte[(int)0 + offset]) - (int)100) *
						  (int)100 + ((this.rowSpaceByte[(int)1 +
																 offset]) -
																 (int)100);
// Month and day are printed as stored, while hour, minute and second bytes are one above their
// values; bytes 120,124,3,15,11,31,1 give "2024-03-15 10:30:00.0".
s =
  (new j.lang.StringBuffer()).append(year).append("-")
.append(oracle.jdbc.driver.DateAccessor.toStr((int)((sbyte) this.rowSpaceByte[(int)2 + offset])))
.append("-")
.append(oracle.jdbc.driver.DateAccessor.toStr((int)((sbyte) this.rowSpaceByte[(int)3 + offset])))
.append(" ")
.append(oracle.jdbc.driver.DateAccessor.toStr((int)((sbyte) this.rowSpaceByte[(int)4 + offset]) - (int) 1))
.append(":")
.append(oracle.jdbc.driver.DateAccessor.toStr((int)((sbyte) this.rowSpaceByte[(int)5 + offset]) - (int) 1))
.append(":")
.append(oracle.jdbc.driver.DateAccessor.toStr((int)((sbyte) this.rowSpaceByte[(int)6 + offset]) - (int) 1))
.append(".0")
.toString();
}
return s;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override Datum getOracleObject(int i)
{
// Copies the row's seven raw bytes into an oracle.sql.DATE without going through a Calendar.
return this.getDATE(i);
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override oracle.sql.TIMESTAMP getTIMESTAMP(int i)
{
// The raw-byte copy below is used only for v8-compatible connections that asked for TIMESTAMP;
// every other case uses the inherited conversion.
if (!this.statement.connection.v8Compatible ||
	this.externalType != (int) 93)
	return base.getTIMESTAMP(i);
TIMESTAMP ts = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int) 21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != -1)
{
// The stored length, not byteLength, sets how many bytes are copied, so a value holding nanosecond
// bytes keeps them.
int length = this.rowSpaceIndicator[this.lengthIndex + i];
int offset = this.columnIndex + this.byteLength * i;
byte[] nb = new byte[length];
global::System.Array.Copy(this.rowSpaceByte, offset, nb, 0, length);
ts = new TIMESTAMP(nb);
}
return ts;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override object getObject(int i, j.util.Map map)
{
// The type map is ignored; the result is the same as getObject(i).
return this.getObject(i);
}
}
}
