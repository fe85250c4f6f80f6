/*
 * Decodes Oracle date and timestamp bytes for accessors that share a row buffer: century and year
 * in excess-100 form, month and day as stored, hour, minute and second each plus one, then
 * optionally four nanosecond bytes and two zone bytes. The instance getters find a row at
 * columnIndex + byteLength * row, return null where rowSpaceIndicator holds -1, and set a caller's
 * or the statement's default Calendar field by field to obtain milliseconds. The static Julian-day
 * helpers turn a local date into epoch milliseconds for a time zone without a Calendar, switching
 * between Julian and Gregorian rules around the 1582 cutover. A cached epoch zone offset is shared
 * across instances under a lock on the type.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using j = global::java;
using oracle.jdbc.driver;
namespace oracle.jdbc.driver
{
internal abstract class DateTimeCommonAccessor : oracle.jdbc.driver.Accessor
{
internal const int GREGORIAN_CUTOVER_YEAR = 1582;
/// <summary>
/// Milliseconds of the first Gregorian day in 1582 relative to the epoch; getMillis compares
/// against this same value written as a literal.
/// </summary>
internal const long GREGORIAN_CUTOVER = -12219292800000L;
internal const int JAN_1_1_JULIAN_DAY = 1721426;
/// <summary>
/// Julian day number of 1970-01-01, the zero point for julianDayToMillis.
/// </summary>
internal const int EPOCH_JULIAN_DAY = 2440588;
internal const int ONE_SECOND = 1000;
internal const int ONE_MINUTE = 60000;
internal const int ONE_HOUR = 3600000;
internal const long ONE_DAY = 86400000L;
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static int[] NUM_DAYS = new int[]{0, 31, 59, 90, 120, 151, 181, 212, 243, 273, 304, 334};
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static int[] LEAP_NUM_DAYS = new int[]{0, 31, 60, 91, 121, 152, 182, 213, 244, 274, 305, 335};
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
static DateTimeCommonAccessor()
{
}
/// <summary>
/// Byte positions within one row's value; SIZE_DATE bytes hold a plain date and
/// MAX_TIMESTAMP_LENGTH bytes add the nanosecond field.
/// </summary>
internal const int ORACLE_CENTURY = (int)0;
internal const int ORACLE_YEAR = (int)1;
internal const int ORACLE_MONTH = (int)2;
internal const int ORACLE_DAY = (int)3;
internal const int ORACLE_HOUR = (int)4;
internal const int ORACLE_MIN = (int)5;
internal const int ORACLE_SEC = (int)6;
internal const int ORACLE_NANO1 = (int)7;
internal const int ORACLE_NANO2 = (int)8;
internal const int ORACLE_NANO3 = (int)9;
internal const int ORACLE_NANO4 = (int)10;
internal const int ORACLE_TZ1 = (int)11;
internal const int ORACLE_TZ2 = (int)12;
internal const int SIZE_DATE = (int)7;
internal const int MAX_TIMESTAMP_LENGTH = (int)11;
/// <summary>
/// Cache for getTime: the zone last seen and its offset at the epoch, read and replaced together
/// under the type lock.
/// </summary>
internal static j.util.TimeZone epochTimeZone;
internal static long epochTimeZoneOffset;
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
internal DateTimeCommonAccessor()
{
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
internal static long calculateEpochOffset(j.util.TimeZone tz)
{
// Asks for the zone's offset at midnight on 1970-01-01, passing day of week 5, which is
// Calendar.THURSDAY, the weekday of that date.
return
  oracle.jdbc.driver.DateTimeCommonAccessor.zoneOffset(tz, (int)1970, (int)0, (int)1, (int)5, (int)0);
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
internal int oracleTime(int index)
{
// The parameter is a byte offset into the buffer, not a row number; 13:45:30 gives ((13 * 60 + 45)
// * 60 + 30) * 1000 = 49530000 ms.
int hour = this.oracleHour(index);
hour *= (int)60;
hour += this.oracleMin(index);
hour *= (int)60;
hour += this.oracleSec(index);
hour *= (int)1000;
return hour;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Date getDate(int i, j.util.Calendar tcal)
{
// A null calendar falls back to the statement's default calendar through getDate(i).
if (tcal == null)
{
return this.getDate(i);
}
j.sql.Date dt = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
int year = ((this.rowSpaceByte[(int)0 + offset]) - (int)100) *
						  (int)100 + ((this.rowSpaceByte[(int)1 +
																 offset]) -
																 (int)100);
// Calendar months are zero-based, which oracleMonth supplies by subtracting one from the stored
// month.
tcal.set(year, this.oracleMonth(offset), this.oracleDay(offset),
		 (int)0, (int)0, (int)0);
// Field 14 is Calendar.MILLISECOND; clearing it keeps leftovers from an earlier use of the same
// calendar out of the result.
tcal.set((int)14, (int)0);
// Field 0 is Calendar.ERA; for a positive year an era already set on the calendar is forced to 1,
// so that year is not read in the other era.
if (year > (int)0 && tcal.isSet((int)0))
	tcal.set((int)0, (int)1);
dt = new j.sql.Date(tcal.getTimeInMillis());
}
return dt;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Date getDate(int i)
{
return this.getDate(i, this.statement.getDefaultCalendar());
}
internal int oracleMonth(int colOffset)
{
// Stored month is 1 to 12; the result is the zero-based Calendar month.
return (sbyte) this.rowSpaceByte[(int)2 + colOffset] - (int)1;
}
internal int oracleDay(int colOffset)
{
return (sbyte) this.rowSpaceByte[(int)3 + colOffset];
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Time getTime(int i)
{
j.sql.Time tm = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
// The time of day is taken as if on 1970-01-01 and shifted by the default zone's offset on that
// date.
j.util.TimeZone tz = this.statement.getDefaultTimeZone()
						   ;
long epochOffset;
// The zone and its offset are replaced together under the lock so no reader sees one without the
// other; a different zone object, even for the same zone, forces a recompute.
lock (typeof(oracle.jdbc.driver.DateTimeCommonAccessor))
{
if ((object)tz != (object)oracle.jdbc.driver.DateTimeCommonAccessor.epochTimeZone)
{
oracle.jdbc.driver.DateTimeCommonAccessor.epochTimeZoneOffset =
  oracle.jdbc.driver.DateTimeCommonAccessor.calculateEpochOffset(tz);
oracle.jdbc.driver.DateTimeCommonAccessor.epochTimeZone = tz;
}
epochOffset = oracle.jdbc.driver.DateTimeCommonAccessor.epochTimeZoneOffset;
}
// Subtracting the offset yields UTC milliseconds; in a zone at UTC+1, 10:00 stored becomes
// 36000000 - 3600000 = 32400000.
tm =
  new j.sql.Time(this.oracleTime(offset) - epochOffset);
							  
}
return tm;
}
internal int oracleHour(int colOffset)
{
// Hour, minute and second are stored one higher, so a stored 1 means 0.
return (sbyte) this.rowSpaceByte[(int)4 + colOffset] - (int)1;
}
internal int oracleMin(int colOffset)
{
return (sbyte) this.rowSpaceByte[(int)5 + colOffset] - (int)1;
}
internal int oracleSec(int colOffset)
{
return (sbyte) this.rowSpaceByte[(int)6 + colOffset] - (int)1;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Time getTime(int i, j.util.Calendar tcal)
{
if (tcal == null)
{
return this.getTime(i);
}
j.sql.Time tm = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
int year = ((this.rowSpaceByte[(int)0 + offset]) - (int)100) *
						  (int)100 + ((this.rowSpaceByte[(int)1 +
																 offset]) -
																 (int)100);
// Only the time part matters, so the date is pinned to 1970-01-01 in the given calendar.
tcal.set((int)1970, (int)0, (int)1, this.oracleHour(offset),
		 this.oracleMin(offset), this.oracleSec(offset));
tcal.set((int)14, (int)0);
if (year > (int)0 && tcal.isSet((int)0))
	tcal.set((int)0, (int)1);
tm = new j.sql.Time(tcal.getTimeInMillis());
}
return tm;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Timestamp getTimestamp(int i, j.util.Calendar tcal)
{
if (tcal == null)
{
return this.getTimestamp(i);
}
j.sql.Timestamp tm = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
int year = ((this.rowSpaceByte[(int)0 + offset]) - (int)100) *
						  (int)100 + ((this.rowSpaceByte[(int)1 +
																 offset]) -
																 (int)100);
tcal.set(year, this.oracleMonth(offset), this.oracleDay(offset),
		 this.oracleHour(offset), this.oracleMin(offset),
		 this.oracleSec(offset));
tcal.set((int)14, (int)0);
if (year > (int)0 && tcal.isSet((int)0))
	tcal.set((int)0, (int)1);
tm = new j.sql.Timestamp(tcal.getTimeInMillis());
int length = this.rowSpaceIndicator[this.lengthIndex + i];
// Only values of at least 11 bytes carry the nanosecond field; shorter ones keep the zero fraction
// left by clearing MILLISECOND.
if (length >= (int)11)
	tm.setNanos(this.oracleNanos(offset));
}
return tm;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override j.sql.Timestamp getTimestamp(int i)
{
// Falls back to the statement's default calendar, which also serves the null-calendar case above.
return this.getTimestamp(i, this.statement.getDefaultCalendar());
}
internal int oracleNanos(int colOffset)
{
// Bytes 7 to 10 form a big-endian 32-bit nanosecond count, most significant byte first.
int ns = this.rowSpaceByte[(int)7 + colOffset] << (int)24;
ns |= this.rowSpaceByte[(int)8 + colOffset] << (int)16;
ns |= this.rowSpaceByte[(int)9 + colOffset] << (int)8;
ns |= this.rowSpaceByte[(int)10 + colOffset] & (int)255;
return ns;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Throws(new string[]{
    "java.sql.SQLException"}
)]
internal override oracle.sql.DATE getDATE(int i)
{
oracle.sql.DATE dt = null;
if (this.rowSpaceIndicator == null)
{
DatabaseError.throwSqlException((int)21);
}
if (this.rowSpaceIndicator[this.indicatorIndex + i] != (int)-1)
{
int offset = this.columnIndex + this.byteLength * i;
// Always copies SIZE_DATE bytes, ignoring any nanosecond or zone bytes that follow.
byte[] nb = new byte[(int)7];
global::System.Array.Copy(this.rowSpaceByte, offset, nb, 0, (int)7);
dt = new oracle.sql.DATE(nb);
}
return dt;
}
internal int oracleYear(int colOffset)
{
int year = ((this.rowSpaceByte[(int)0 + colOffset]) - (int)100) *
						  (int)100 + ((this.rowSpaceByte[(int)1 +
																 colOffset]) -
																 (int)100);
// Years of zero or below are moved up by one, so -1 becomes 0 and 0 becomes 1.
return year > (int)0 ? year : year + (int)1;
}
internal int oracleTZ1(int colOffset)
{
return (sbyte) this.rowSpaceByte[(int)11 + colOffset];
}
internal int oracleTZ2(int colOffset)
{
return (sbyte) this.rowSpaceByte[(int)12 + colOffset];
}
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static long floorDivide(long a, long b)
{
// Rounds toward negative infinity: floorDivide(-1, 4) is 0 / 4 - 1 = -1 and floorDivide(-5, 4) is
// -4 / 4 - 1 = -2, where plain division would give 0 and -1.
if (a >= (long)0)
	return a / b;
else
	return (a + (long)1) / b - (long)1;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static long computeJulianDay(bool gregorian, int year, int month, int day)
{
// month is zero-based and indexes the cumulative tables; 1970-01-01 Gregorian gives 718685 + 492 +
// 1721423 + 4 - 19 + 2 + 1 + 0 = 2440588, the epoch Julian day.
bool isLeap = year % (int)4 == (int)0;
int y = year - (int)1;
long julianDay =
  (long)(int)365 * (long)y + oracle.jdbc.driver.DateTimeCommonAccessor.floorDivide((long)y, (long)(int)4) +
  (long)(int)1721423;
if (gregorian)
{
// Under Gregorian rules century years are leap years only when divisible by 400, and the sum is
// corrected by the dropped century leap days.
isLeap = isLeap && (year % (int)100 != (int)0 || year % (int)400 == (int)0);
julianDay +=
  oracle.jdbc.driver.DateTimeCommonAccessor.floorDivide((long)y,
														(long)(int)400) -
  oracle.jdbc.driver.DateTimeCommonAccessor.floorDivide((long)y,
														(long)(int)100) +
  (long)(int)2;
}
return julianDay + day +
	   (long)(isLeap ? oracle.jdbc.driver.DateTimeCommonAccessor.LEAP_NUM_DAYS
						 : oracle.jdbc.driver.DateTimeCommonAccessor.NUM_DAYS)[(int)month];
}
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static int julianDayToDayOfWeek(long julian)
{
int dayOfWeek =
  (int)((julian + (long)(int)1) % (long)(int) 7);
// Result is 1 for Sunday through 7 for Saturday; day 2440588 gives 2440589 % 7 = 4, then 5,
// Thursday. A negative remainder gets 8 added.
return dayOfWeek + (dayOfWeek >= 0 ? (int)1 : (int)8);
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static long zoneOffset(j.util.TimeZone zone, int year, int month,
								int day, int dayOfWeek,
								int millis)
{
// Era argument is 1 for year zero and above and 0 below, matching GregorianCalendar AD and BC.
return
  zone.getOffset(year >= (int)0 ? (int)1 : (int)0, year, month, day,
				 dayOfWeek, millis);
}
[Modifiers(Modifiers.Static | Modifiers.Final)]
internal static long julianDayToMillis(long julian)
{
return (julian - (long)(int)2440588) * (long)(int)86400000;
}
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
internal static long getMillis(int year, int month, int day, int millis,
							   j.util.TimeZone zone)
{
// Guesses the calendar from the year, then checks the guess against the cutover instant below.
int gregShift =
  year >=
  (int)1582
	? (int)1
	: (int)0;
long julian =
  oracle.jdbc.driver.DateTimeCommonAccessor.computeJulianDay(gregShift !=
															 0, year, month,
															 day);
long tmpMillis =
  (julian - (long)(int)2440588) *
  (long)(int)86400000;
// When the guess disagrees with which side of the cutover the result lands on, as for 1582 dates
// before the switch, the day is recomputed with the other calendar rules.
if (gregShift !=
	(tmpMillis >= (long) -12219292800000L ? (int)1 : (int)0))
{
julian =
  oracle.jdbc.driver.DateTimeCommonAccessor.computeJulianDay(gregShift ==
															 (int)
																 0,
															 year, month,
															 day);
tmpMillis =
  (julian - (long)(int)2440588) *
  (long)(int)86400000;
}
tmpMillis += (long)millis;
// Subtracts the zone's offset for that local date, with the weekday from the final Julian day,
// turning local time into UTC milliseconds.
return tmpMillis -
	   oracle.jdbc.driver.DateTimeCommonAccessor.zoneOffset(zone, year, month,
															day,
															oracle.jdbc.driver.DateTimeCommonAccessor.julianDayToDayOfWeek(julian),
															millis);
}
}
}
