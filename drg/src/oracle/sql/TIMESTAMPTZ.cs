/*
 * Converts between Java date and time values and a 13-byte timestamp-with-time-zone encoding held
 * by a Datum. The toBytes encoders take the zone from the connection's session zone, a caller's
 * Calendar or the JVM default. Each finds that zone's offset, shifts the wall-clock fields back by
 * it, and writes them as biased bytes. The last two bytes hold either a fixed hour/minute offset
 * or a region id flagged by the top bit of byte 11. The decoders (toTimestamp, toDate, toTime,
 * toDATE, toString) read the fields back, re-apply the stored or region offset, and build Java
 * values in the default zone. Before any region offset is read, TIMEZONETAB.updateTable is called
 * with the connection whenever checkID flags that zone id.
 */
namespace oracle.sql
{
	using System;
	using OracleConnection = oracle.jdbc.OracleConnection;
	using Connection = java.sql.Connection;
	using Date = java.sql.Date;
	using SQLException = java.sql.SQLException;
	using Time = java.sql.Time;
	using Timestamp = java.sql.Timestamp;
	using ParseException = java.text.ParseException;
	using SimpleDateFormat = java.text.SimpleDateFormat;
	using Calendar = java.util.Calendar;
	using SimpleTimeZone = java.util.SimpleTimeZone;
	using TimeZone = java.util.TimeZone;
	using ThrowsAttribute = IKVM.Attributes.ThrowsAttribute;

	/// <summary>
	/// Byte layout shared by every encoder and decoder: [0] century+100, [1] year within
	/// century+100, [2] month 1-12, [3] day, [4..6] hour, minute and second each plus 1, [7..10]
	/// nanoseconds big-endian, [11..12] zone. For 2024-03-05 14:07:09 UTC, bytes 0 to 6 are 120,
	/// 124, 3, 5, 15, 8, 10.
	/// </summary>
	[Serializable]
	public class TIMESTAMPTZ : Datum
	{
		/// <summary>
		/// Together with DECADE_DEFAULT this gives the year written for Time values: (119-100)*100
		/// + 100%100 = 1900.
		/// </summary>
		private const int CENTURY_DEFAULT = 119;

		private const int DECADE_DEFAULT = 100;

		private const int MONTH_DEFAULT = 1;

		private const int DAY_DEFAULT = 1;

		/// <summary>
		/// Year-in-century byte used by the default constructor; with CENTURY_DEFAULT,
		/// getJavaYear(119, 170) = 19*100 + 70 = 1970.
		/// </summary>
		private const int DECADE_INIT = 170;

		/// <summary>
		/// 0x36EE80 equals 3,600,000, the same hour length written as 3600000L further down;
		/// offsets are split into whole hours with / and the rest with %.
		/// </summary>
		private const int HOUR_MILLISECOND = 0x36EE80;

		private const int MINUTE_MILLISECOND = 60 * 1000;

		private const int JAVA_YEAR = 1970;

		private const int JAVA_MONTH = 0;

		private const int JAVA_DATE = 1;

		/// <summary>
		/// Length of every encoded value and of the int copies the decoders make; an input array
		/// shorter than this makes the copy loops throw.
		/// </summary>
		private const int SIZE_TIMESTAMPTZ = 13;

		private const int SIZE_TIMESTAMP = 11;

		/// <summary>
		/// Bias added to the offset hour in byte 11 when no region is stored. An offset of +5:30
		/// writes 25; -3:30 writes 17, because integer division truncates -3.5 h toward zero.
		/// </summary>
		private const int OFFSET_HOUR = 20;

		/// <summary>
		/// Bias added to the offset minutes in byte 12. +5:30 writes 90 and -3:30 writes 30, since
		/// the % remainder keeps the sign of the offset.
		/// </summary>
		private const int OFFSET_MINUTE = 60;

		/// <summary>
		/// Top bit of byte 11. When it is set, bytes 11 and 12 hold a region id instead of a biased
		/// offset, so a fixed-offset hour byte has to stay below 128.
		/// </summary>
		private const byte REGIONIDBIT = 0x80;

		public static void dvs()
		{
		}

		/// <summary>
		/// Decodes this value's stored bytes; the result depends on the JVM default zone, as in
		/// toDate.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual Date dateValue(Connection c)
		{
			return toDate(c, getBytes());
		}

		/// <summary>
		/// Keeps only the time of day, as toTime does.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual Time timeValue(Connection c)
		{
			return toTime(c, getBytes());
		}

		/// <summary>
		/// Includes the daylight-saving corrections and exact nanoseconds that toTimestamp applies.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual Timestamp timestampValue(Connection c)
		{
			return toTimestamp(c, getBytes());
		}

		/// <summary>
		/// Wraps an already encoded array as it is; no length or content check happens here.
		/// </summary>
		public TIMESTAMPTZ(byte[] barr) : base(barr)
		{
		}

		/// <summary>
		/// The encoder returns null for a null Timestamp, and that null is what reaches the base
		/// constructor.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c, Timestamp t) : base(toBytes(c, t))
		{
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c, Date d) : base(toBytes(c, d))
		{
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c, Time t) : base(toBytes(c, t))
		{
		}

		/// <summary>
		/// Encodes the DATE's full time of day in the default zone, not the session zone.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c, DATE date) : base(toBytes(c, date))
		{
		}

		/// <summary>
		/// Text goes through Timestamp.valueOf and then the Timestamp encoder, so it gets the
		/// session-zone handling.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c, string str) : base(toBytes(c, str))
		{
		}

		/// <summary>
		/// Decodes 13 bytes into a Timestamp. The stored UTC fields are first read as wall-clock
		/// values in the default zone. A fixed offset is then added field by field, while a region
		/// offset from TIMEZONETAB is added in milliseconds and followed by daylight-saving
		/// corrections. The nanosecond bytes are applied last and replace any millisecond fraction.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static Timestamp toTimestamp(Connection c, byte[] barr)
		{
			// Copying into ints keeps the unsigned byte values 0-255 for the bit tests below.
			int[] array = new int[SIZE_TIMESTAMPTZ];
			for (int i = 0; i < SIZE_TIMESTAMPTZ; i++)
			{
				array[i] = barr[i];
			}
			Calendar calendar = Calendar.getInstance();
			// Holds the same fields read as GMT, which gives the UTC instant used by the final
			// daylight check.
			Calendar gmtCalendar = Calendar.getInstance(TimeZone.getTimeZone("GMT"));
			// calendar and currentCalendar both use the default zone, so the checks below compare
			// daylight state before and after the offset is added.
			Calendar currentCalendar = Calendar.getInstance();
			int javaYear = getJavaYear(array[0], array[1]);
			calendar.@set(Calendar.YEAR, javaYear);
			calendar.@set(Calendar.MONTH, array[2] - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, array[3]);
			calendar.@set(Calendar.HOUR_OF_DAY, array[4] - 1);
			calendar.@set(Calendar.MINUTE, array[5] - 1);
			calendar.@set(Calendar.SECOND, array[6] - 1);
			calendar.@set(Calendar.MILLISECOND, 0);
			gmtCalendar.@set(Calendar.YEAR, javaYear);
			gmtCalendar.@set(Calendar.MONTH, array[2] - 1);
			gmtCalendar.@set(Calendar.DAY_OF_MONTH, array[3]);
			gmtCalendar.@set(Calendar.HOUR_OF_DAY, array[4] - 1);
			gmtCalendar.@set(Calendar.MINUTE, array[5] - 1);
			gmtCalendar.@set(Calendar.SECOND, array[6] - 1);
			gmtCalendar.@set(Calendar.MILLISECOND, 0);
			// Millis for the stored fields taken as default-zone wall time; only the region branch
			// builds on this value.
			long millis = calendar.getTime().getTime();
			if ((array[11] & REGIONIDBIT) != 0)
			{
				// Rebuilds the region id: the low 7 bits of byte 11 become bits 6-12 and the top 6
				// bits of byte 12 become bits 0-5. For example, bytes 0x84 and 176 give 4<<6 + 44
				// = 300.
				int zoneId = getHighOrderbits(array[11]);
				zoneId += getLowOrderbits(array[12]);
				// updateTable runs before getOffset, so the offset is read only after any refresh
				// the table needs for this id.
				if (TIMEZONETAB.checkID(zoneId))
				{
					TIMEZONETAB.updateTable(c, zoneId);
				}
				int offset = TIMEZONETAB.getOffset(calendar, zoneId);
				millis += offset;
				// If adding the offset moved millis from outside into daylight time in the default
				// zone, the daylight savings are taken back out; zones that are not a
				// SimpleTimeZone use a flat hour.
				if (!calendar.getTimeZone().inDaylightTime(calendar.getTime()) && currentCalendar.getTimeZone().inDaylightTime(new Timestamp(millis)))
				{
					TimeZone timeZone = currentCalendar.getTimeZone();
					if (timeZone is SimpleTimeZone)
					{
						millis -= ((SimpleTimeZone)timeZone).getDSTSavings();
					}
					else
					{
						millis -= 3600000L;
					}
				}
				// The mirror case: when the result leaves daylight time, the savings are added
				// back.
				if (calendar.getTimeZone().inDaylightTime(calendar.getTime()) && !currentCalendar.getTimeZone().inDaylightTime(new Timestamp(millis)))
				{
					TimeZone timeZone = currentCalendar.getTimeZone();
					if (timeZone is SimpleTimeZone)
					{
						millis += ((SimpleTimeZone)timeZone).getDSTSavings();
					}
					else
					{
						millis += 3600000L;
					}
				}
			}
			else
			{
				// Fixed offset: an hour byte of 25 and a minute byte of 90 add 5 h and 30 min to
				// the stored UTC fields before millis is recomputed.
				calendar.@add(Calendar.HOUR, array[11] - OFFSET_HOUR);
				calendar.@add(Calendar.MINUTE, array[12] - OFFSET_MINUTE);
				millis = calendar.getTime().getTime();
			}
			Timestamp timestamp = new Timestamp(millis);
			// gmtMillis is the UTC instant of the stored fields. Its daylight state in the default
			// zone is compared with the result's, and a one-hour shift is applied when they
			// differ; only timestamp changes, millis does not.
			long gmtMillis = gmtCalendar.getTime().getTime();
			Calendar gmtLocalCalendar = Calendar.getInstance();
			gmtLocalCalendar.setTime(new Date(gmtMillis));
			Calendar resultCalendar = Calendar.getInstance();
			resultCalendar.setTime(timestamp);
			bool gmtInDaylight = gmtLocalCalendar.getTimeZone().inDaylightTime(gmtLocalCalendar.getTime());
			bool resultInDaylight = resultCalendar.getTimeZone().inDaylightTime(resultCalendar.getTime());
			if (gmtInDaylight && !resultInDaylight)
			{
				timestamp = new Timestamp(millis - 3600000L);
			}
			else if (!gmtInDaylight && resultInDaylight)
			{
				timestamp = new Timestamp(millis + 3600000L);
			}
			// Reassembles the nanoseconds big-endian; 500,000,000 is stored as 0x1D, 0xCD, 0x65,
			// 0x00.
			int nanos = array[7] << 24;
			nanos |= array[8] << 16;
			nanos |= array[9] << 8;
			nanos |= array[10] & 0xFF;
			timestamp.setNanos(nanos);
			return timestamp;
		}

		/// <summary>
		/// Builds the default constructor's bytes: 1970-01-01 00:00:00.000000000, with each time
		/// byte 1 because of the +1 bias, tagged with the region id of the JVM default zone.
		/// </summary>
		private static byte[] initTimestamptz()
		{
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			Calendar calendar = Calendar.getInstance();
			array[0] = (byte)CENTURY_DEFAULT;
			array[1] = (byte)DECADE_INIT;
			array[2] = (byte)MONTH_DEFAULT;
			array[3] = (byte)DAY_DEFAULT;
			array[4] = 1;
			array[5] = 1;
			array[6] = 1;
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			string id = calendar.getTimeZone().getID();
			// Both halves come from the same ZONEIDMAP id, split by setHighOrderbits and
			// setLowOrderbits, and the flag bit is added afterwards.
			array[11] = (byte)setHighOrderbits(ZONEIDMAP.getID(id));
			array[11] = (byte)(array[11] | REGIONIDBIT);
			array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
			return array;
		}

		/// <summary>
		/// Encodes a Date's calendar day at midnight in the session zone, or in the default zone
		/// when the session has none. The cast requires c to be an OracleConnection, and a null d
		/// returns null. The time bytes end up holding the UTC fields of that midnight; the
		/// nanosecond bytes are zero.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c, Date d)
		{
			if (d == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			string sessionTimeZone = ((OracleConnection)c).getSessionTimeZone();
			Calendar calendar;
			if (sessionTimeZone == null)
			{
				calendar = Calendar.getInstance();
			}
			else
			{
				calendar = Calendar.getInstance(TimeZone.getTimeZone(sessionTimeZone));
			}
			calendar.setTime(d);
			// Daylight state is taken from the original instant, before the time fields are
			// cleared below.
			bool inDaylight = calendar.getTimeZone().inDaylightTime(d);
			// Clears hour, minute and second; the millisecond field is left alone, but no byte
			// stores it.
			calendar.@set(Calendar.HOUR_OF_DAY, 0);
			calendar.@set(Calendar.MINUTE, 0);
			calendar.@set(Calendar.SECOND, 0);
			int offset;
			// Zone ids are compared by value; a zone reporting "Custom" is written as a fixed
			// offset taken from its raw offset.
			if (calendar.getTimeZone().getID() == "Custom")
			{
				offset = calendar.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = calendar.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				// An id that ZONEIDMAP does not know is accepted only for zones without daylight
				// time, and is then stored as a fixed offset like the Custom case.
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (calendar.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = calendar.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					// Known region: the table is refreshed when checkID asks for it, then
					// getLocalOffset fills offsetDST with the offset for the calendar's wall time.
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					int localOffset = TIMEZONETAB.getLocalOffset(calendar, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					// When the date is in daylight time and getLocalOffset returns 1, one hour is
					// added if the DST flag is 0; any other flag makes the conversion throw.
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					// Stores the region id with the flag bit. Id 300, for example, gives byte 11 =
					// 0x80|4 and byte 12 = 44<<2 = 176.
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			// Subtracting the offset turns local wall time into UTC fields. With +5:30 this takes
			// off 5 h and then 30 min, so 00:00 on Mar 5 becomes 18:30 on Mar 4.
			calendar.@add(Calendar.HOUR, -(offset / HOUR_MILLISECOND));
			calendar.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			// Year 2024 gives 120 and 124, which getJavaYear turns back into 2024.
			array[0] = (byte)(calendar.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(calendar.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(calendar.@get(Calendar.MONTH) + 1);
			array[3] = (byte)calendar.@get(Calendar.DAY_OF_MONTH);
			// Time fields are stored plus one, so 18:30:00 becomes 19, 31, 1.
			array[4] = (byte)(calendar.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(calendar.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(calendar.@get(Calendar.SECOND) + 1);
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			return array;
		}

		/// <summary>
		/// Same as the Date encoder, except that the day is read in the default zone while the
		/// offset, daylight state and region come from c2, which must not be null.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c1, Date d, Calendar c2)
		{
			if (d == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			Calendar calendar = Calendar.getInstance();
			calendar.setTime(d);
			bool inDaylight = c2.getTimeZone().inDaylightTime(d);
			calendar.@set(Calendar.HOUR_OF_DAY, 0);
			calendar.@set(Calendar.MINUTE, 0);
			calendar.@set(Calendar.SECOND, 0);
			int offset;
			if (c2.getTimeZone().getID() == "Custom")
			{
				offset = c2.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = c2.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (c2.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = c2.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c1, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					// getLocalOffset is given the default-zone calendar, even though the zone id
					// comes from c2.
					int localOffset = TIMEZONETAB.getLocalOffset(calendar, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			calendar.@add(Calendar.HOUR, -(offset / HOUR_MILLISECOND));
			calendar.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			array[0] = (byte)(calendar.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(calendar.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(calendar.@get(Calendar.MONTH) + 1);
			array[3] = (byte)calendar.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(calendar.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(calendar.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(calendar.@get(Calendar.SECOND) + 1);
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			return array;
		}

		/// <summary>
		/// Encodes only the time of day. The date is forced to 1900-01-01 in the session zone
		/// before the offset is subtracted, so a positive offset moves the stored date to
		/// 1899-12-31. This overload makes no daylight adjustment.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c, Time t)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			string sessionTimeZone = ((OracleConnection)c).getSessionTimeZone();
			Calendar calendar;
			if (sessionTimeZone == null)
			{
				calendar = Calendar.getInstance();
			}
			else
			{
				calendar = Calendar.getInstance(TimeZone.getTimeZone(sessionTimeZone));
			}
			calendar.setTime(t);
			// (119-100)*100 + 100%100 = 1900, with month 0 and day 1 set next.
			calendar.@set(Calendar.YEAR, (CENTURY_DEFAULT - 100) * 100 + DECADE_DEFAULT % 100);
			calendar.@set(Calendar.MONTH, MONTH_DEFAULT - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, DAY_DEFAULT);
			int offset;
			if (calendar.getTimeZone().getID() == "Custom")
			{
				offset = calendar.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = calendar.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (calendar.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = calendar.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					// The return value is not used here, so unlike the other encoders no extra
					// daylight hour is ever added.
					TIMEZONETAB.getLocalOffset(calendar, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			calendar.@add(Calendar.HOUR, -(offset / HOUR_MILLISECOND));
			calendar.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			array[0] = (byte)(calendar.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(calendar.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(calendar.@get(Calendar.MONTH) + 1);
			array[3] = (byte)calendar.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(calendar.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(calendar.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(calendar.@get(Calendar.SECOND) + 1);
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			return array;
		}

		/// <summary>
		/// Time encoder with the zone taken from c2. The date is set to 1900-01-01 on a
		/// default-zone calendar, and the daylight state comes from t in c2's zone; c2 must not be
		/// null.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c1, Time t, Calendar c2)
		{
			if (t == null)
			{
				return null;
			}
			Calendar calendar = Calendar.getInstance();
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			calendar.setTime(t);
			bool inDaylight = c2.getTimeZone().inDaylightTime(t);
			calendar.@set(Calendar.YEAR, (CENTURY_DEFAULT - 100) * 100 + DECADE_DEFAULT % 100);
			calendar.@set(Calendar.MONTH, MONTH_DEFAULT - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, DAY_DEFAULT);
			int offset;
			if (c2.getTimeZone().getID() == "Custom")
			{
				offset = c2.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = c2.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (c2.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = c2.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c1, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					int localOffset = TIMEZONETAB.getLocalOffset(calendar, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			calendar.@add(Calendar.HOUR_OF_DAY, -(offset / HOUR_MILLISECOND));
			calendar.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			array[0] = (byte)(calendar.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(calendar.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(calendar.@get(Calendar.MONTH) + 1);
			array[3] = (byte)calendar.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(calendar.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(calendar.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(calendar.@get(Calendar.SECOND) + 1);
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			return array;
		}

		/// <summary>
		/// Encodes a Timestamp so that its wall-clock reading is kept in the session zone. With no
		/// session zone, the default zone and t's own instant are used. Otherwise t's default-zone
		/// fields are re-parsed as session-zone time, so 10:00 local stays 10:00 in the session
		/// zone. Nanoseconds are stored exactly.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c, Timestamp t)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			string sessionTimeZone = ((OracleConnection)c).getSessionTimeZone();
			long millis;
			if (sessionTimeZone == null)
			{
				sessionTimeZone = TimeZone.getDefault().getID();
				millis = t.getTime();
			}
			else
			{
				int nanos = t.getNanos();
				Calendar instance = Calendar.getInstance();
				instance.setTime(t);
				int year = instance.@get(Calendar.YEAR);
				int month = instance.@get(Calendar.MONTH) + 1;
				int day = instance.@get(Calendar.DAY_OF_MONTH);
				int hour = instance.@get(Calendar.HOUR_OF_DAY);
				int minute = instance.@get(Calendar.MINUTE);
				int second = instance.@get(Calendar.SECOND);
				// The integer division happens before widening, so 123,456,789 ns gives 123.0.
				double milliseconds = nanos / 1000000;
				string s = java.lang.Integer.toString(year) + "/" + java.lang.Integer.toString(month) + "/" + java.lang.Integer.toString(day) + " " + java.lang.Integer.toString(hour) + ":" + java.lang.Integer.toString(minute) + ":" + java.lang.Integer.toString(second) + ":" + java.lang.Double.toString(milliseconds);
				// The pattern mirrors the text built above; a ParseException is rethrown as an
				// SQLException carrying its message.
				SimpleDateFormat format = new SimpleDateFormat("y/M/d H:m:s:S");
				format.setTimeZone(TimeZone.getTimeZone(sessionTimeZone));
				java.util.Date parsed;
				try
				{
					parsed = format.parse(s);
				}
				catch (ParseException e)
				{
					throw new SQLException(e.getMessage());
				}
				millis = parsed.getTime();
			}
			// sessionTimeZone is never null here, because the null case copied the default zone's
			// id above.
			Calendar instance2 = Calendar.getInstance(TimeZone.getTimeZone(sessionTimeZone));
			// Daylight state comes from t's own instant in the session zone, not from the
			// re-parsed millis.
			bool inDaylight = instance2.getTimeZone().inDaylightTime(t);
			instance2.setTime(new Timestamp(millis));
			int offset;
			if (instance2.getTimeZone().getID() == "Custom")
			{
				offset = instance2.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = instance2.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (instance2.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = instance2.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					int localOffset = TIMEZONETAB.getLocalOffset(instance2, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			// The session-zone wall fields are copied onto a GMT calendar and the whole offset is
			// subtracted in milliseconds, so the default zone's daylight rules do not affect the
			// UTC fields written next.
			TimeZone timeZone = TimeZone.getTimeZone("GMT");
			Calendar calendar = Calendar.getInstance(timeZone);
			calendar.@set(Calendar.YEAR, instance2.@get(Calendar.YEAR));
			calendar.@set(Calendar.MONTH, instance2.@get(Calendar.MONTH));
			calendar.@set(Calendar.DAY_OF_MONTH, instance2.@get(Calendar.DAY_OF_MONTH));
			calendar.@set(Calendar.HOUR_OF_DAY, instance2.@get(Calendar.HOUR_OF_DAY));
			calendar.@set(Calendar.MINUTE, instance2.@get(Calendar.MINUTE));
			calendar.@set(Calendar.SECOND, instance2.@get(Calendar.SECOND));
			calendar.@add(Calendar.MILLISECOND, -1 * offset);
			array[0] = (byte)(calendar.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(calendar.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(calendar.@get(Calendar.MONTH) + 1);
			array[3] = (byte)calendar.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(calendar.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(calendar.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(calendar.@get(Calendar.SECOND) + 1);
			// Nanoseconds are stored big-endian and read back the same way by toTimestamp and
			// toString.
			array[7] = (byte)(t.getNanos() >> 24);
			array[8] = (byte)((t.getNanos() >> 16) & 0xFF);
			array[9] = (byte)((t.getNanos() >> 8) & 0xFF);
			array[10] = (byte)(t.getNanos() & 0xFF);
			return array;
		}

		/// <summary>
		/// Encodes t's wall time in c2's zone, or in the default zone when c2 is null. After the
		/// offset is subtracted, a change in that zone's daylight state between the two instants is
		/// compensated by one hour.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c1, Timestamp t, Calendar c2)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			Calendar instance;
			if (c2 == null)
			{
				instance = Calendar.getInstance();
			}
			else
			{
				instance = Calendar.getInstance(c2.getTimeZone());
			}
			instance.setTime(t);
			TimeZone timeZone = instance.getTimeZone();
			// A null c2 falls back to the default-zone calendar built above.
			if (c2 == null)
			{
				c2 = instance;
			}
			bool inDaylight = c2.getTimeZone().inDaylightTime(t);
			int offset;
			if (c2.getTimeZone().getID() == "Custom")
			{
				offset = c2.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = c2.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (c2.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = c2.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c1, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					int localOffset = TIMEZONETAB.getLocalOffset(instance, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			// Crossing out of daylight time while subtracting the offset adds an hour back;
			// crossing into it removes one.
			bool wasInDaylight = timeZone.inDaylightTime(instance.getTime());
			instance.@add(Calendar.HOUR, -(offset / HOUR_MILLISECOND));
			instance.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			bool isInDaylight = timeZone.inDaylightTime(instance.getTime());
			if (wasInDaylight && !isInDaylight)
			{
				instance.@add(Calendar.MILLISECOND, 3600000);
			}
			else if (!wasInDaylight && isInDaylight)
			{
				instance.@add(Calendar.MILLISECOND, -3600000);
			}
			array[0] = (byte)(instance.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(instance.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(instance.@get(Calendar.MONTH) + 1);
			array[3] = (byte)instance.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(instance.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(instance.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(instance.@get(Calendar.SECOND) + 1);
			array[7] = (byte)(t.getNanos() >> 24);
			array[8] = (byte)((t.getNanos() >> 16) & 0xFF);
			array[9] = (byte)((t.getNanos() >> 8) & 0xFF);
			array[10] = (byte)(t.getNanos() & 0xFF);
			return array;
		}

		/// <summary>
		/// Encodes a DATE through its java Date in the default zone, keeping the time of day. The
		/// nanosecond bytes are zero, and a null date returns null.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c, DATE date)
		{
			if (date == null)
			{
				return null;
			}
			byte[] array = new byte[SIZE_TIMESTAMPTZ];
			Calendar instance = Calendar.getInstance();
			instance.setTime(DATE.toDate(date.toBytes()));
			bool inDaylight = instance.getTimeZone().inDaylightTime(DATE.toDate(date.toBytes()));
			int offset;
			if (instance.getTimeZone().getID() == "Custom")
			{
				offset = instance.getTimeZone().getRawOffset();
				array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
				array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
			}
			else
			{
				string id = instance.getTimeZone().getID();
				int zoneId = ZONEIDMAP.getID(id);
				if (zoneId == ZONEIDMAP.INV_ZONEID)
				{
					if (instance.getTimeZone().useDaylightTime())
					{
						throw new SQLException("Timezone not supported");
					}
					offset = instance.getTimeZone().getRawOffset();
					array[11] = (byte)(offset / HOUR_MILLISECOND + OFFSET_HOUR);
					array[12] = (byte)(offset % HOUR_MILLISECOND / MINUTE_MILLISECOND + OFFSET_MINUTE);
				}
				else
				{
					if (TIMEZONETAB.checkID(zoneId))
					{
						TIMEZONETAB.updateTable(c, zoneId);
					}
					OffsetDST offsetDST = new OffsetDST();
					int localOffset = TIMEZONETAB.getLocalOffset(instance, zoneId, offsetDST);
					offset = offsetDST.getOFFSET();
					if (inDaylight && localOffset == 1)
					{
						if (offsetDST.getDSTFLAG() == 0)
						{
							offset += HOUR_MILLISECOND;
						}
						else
						{
							throw new SQLException();
						}
					}
					array[11] = (byte)(setHighOrderbits(ZONEIDMAP.getID(id)) | REGIONIDBIT);
					array[12] = (byte)setLowOrderbits(ZONEIDMAP.getID(id));
				}
			}
			instance.@add(Calendar.HOUR, -(offset / HOUR_MILLISECOND));
			instance.@add(Calendar.MINUTE, -(offset % HOUR_MILLISECOND) / MINUTE_MILLISECOND);
			array[0] = (byte)(instance.@get(Calendar.YEAR) / 100 + 100);
			array[1] = (byte)(instance.@get(Calendar.YEAR) % 100 + 100);
			array[2] = (byte)(instance.@get(Calendar.MONTH) + 1);
			array[3] = (byte)instance.@get(Calendar.DAY_OF_MONTH);
			array[4] = (byte)(instance.@get(Calendar.HOUR_OF_DAY) + 1);
			array[5] = (byte)(instance.@get(Calendar.MINUTE) + 1);
			array[6] = (byte)(instance.@get(Calendar.SECOND) + 1);
			array[7] = 0;
			array[8] = 0;
			array[9] = 0;
			array[10] = 0;
			return array;
		}

		/// <summary>
		/// Timestamp.valueOf expects the JDBC escape form yyyy-[m]m-[d]d hh:mm:ss[.f...]; other
		/// text throws from there.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c, string str)
		{
			return toBytes(c, Timestamp.valueOf(str));
		}

		/// <summary>
		/// Same parsing, then the Calendar-based Timestamp encoder, so a null c2 falls back to the
		/// default zone.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static byte[] toBytes(Connection c1, string str, Calendar c2)
		{
			return toBytes(c1, Timestamp.valueOf(str), c2);
		}

		/// <summary>
		/// Removes the +100 bias from both year bytes: (120, 124) gives 2024.
		/// </summary>
		private static int getJavaYear(int a, int b)
		{
			return (a - 100) * 100 + (b - 100);
		}

		/// <summary>
		/// Decoder side: bits 0-6 of the flagged byte become bits 6-12 of the id.
		/// </summary>
		private static int getHighOrderbits(int a)
		{
			return (a & 0x7F) << 6;
		}

		/// <summary>
		/// Decoder side: the top 6 bits of byte 12 become bits 0-5 of the id, and its two low bits
		/// are dropped.
		/// </summary>
		private static int getLowOrderbits(int a)
		{
			return (a & 0xFC) >> 2;
		}

		/// <summary>
		/// Encoder side: the mask keeps bits 6-12 of the id and moves them to the low 7 bits of
		/// byte 11, so ids are held in 13 bits (0-8191).
		/// </summary>
		private static int setHighOrderbits(int a)
		{
			return (a & 0x1FC0) >> 6;
		}

		/// <summary>
		/// Encoder side: bits 0-5 of the id move to the top 6 bits of byte 12.
		/// </summary>
		private static int setLowOrderbits(int a)
		{
			return (a & 0x3F) << 2;
		}

		/// <summary>
		/// Formats as "year-month-day hour.minute.second.nanos zone" with no zero padding, taking
		/// the date and time from toTimestamp read in the default zone. The zone text is the region
		/// name from ZONEIDMAP or "hour:minute" of the fixed offset, so -3:30 prints as "-3:-30".
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static string toString(Connection c, byte[] barr)
		{
			Timestamp timestamp = toTimestamp(c, barr);
			Calendar instance = Calendar.getInstance();
			instance.setTime(timestamp);
			int year = instance.@get(Calendar.YEAR);
			int month = instance.@get(Calendar.MONTH) + 1;
			int day = instance.@get(Calendar.DAY_OF_MONTH);
			int hour = instance.@get(Calendar.HOUR_OF_DAY);
			int minute = instance.@get(Calendar.MINUTE);
			int second = instance.@get(Calendar.SECOND);
			// Nanoseconds are rebuilt from the raw bytes, as in toTimestamp.
			int nanos = barr[7] << 24;
			nanos |= barr[8] << 16;
			nanos |= barr[9] << 8;
			nanos |= barr[10] & 0xFF;
			string text;
			if ((barr[11] & REGIONIDBIT) != 0)
			{
				// The sbyte casts leave the id unchanged, because the masks in getHighOrderbits
				// and getLowOrderbits keep only the bits that matter.
				int zoneId = getHighOrderbits((sbyte)barr[11]);
				zoneId += getLowOrderbits((sbyte)barr[12]);
				text = ZONEIDMAP.getRegion(zoneId);
			}
			else
			{
				// Removes the biases, so bytes 25 and 90 print as 5:30.
				int offsetHour = (sbyte)barr[11] - OFFSET_HOUR;
				int offsetMinute = (sbyte)barr[12] - OFFSET_MINUTE;
				text = offsetHour + ":" + offsetMinute;
			}
			return year + "-" + month + "-" + day + " " + hour + "." + minute + "." + second + "." + nanos + " " + text;
		}

		/// <summary>
		/// Decodes to a Date by reading the stored UTC fields in the default zone and adding the
		/// offset field by field; unlike toTimestamp, it makes no daylight-saving correction.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static Date toDate(Connection c, byte[] barr)
		{
			int[] array = new int[SIZE_TIMESTAMPTZ];
			for (int i = 0; i < SIZE_TIMESTAMPTZ; i++)
			{
				array[i] = barr[i];
			}
			int javaYear = getJavaYear(array[0], array[1]);
			Calendar calendar = Calendar.getInstance();
			calendar.@set(Calendar.YEAR, javaYear);
			calendar.@set(Calendar.MONTH, array[2] - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, array[3]);
			calendar.@set(Calendar.HOUR_OF_DAY, array[4] - 1);
			calendar.@set(Calendar.MINUTE, array[5] - 1);
			calendar.@set(Calendar.SECOND, array[6] - 1);
			calendar.@set(Calendar.MILLISECOND, 0);
			if ((array[11] & REGIONIDBIT) != 0)
			{
				int zoneId = getHighOrderbits(array[11]);
				zoneId += getLowOrderbits(array[12]);
				if (TIMEZONETAB.checkID(zoneId))
				{
					TIMEZONETAB.updateTable(c, zoneId);
				}
				int offset = TIMEZONETAB.getOffset(calendar, zoneId);
				// The region offset is split into hours and minutes; 19,800,000 ms adds 5 h and
				// then 30 min.
				calendar.@add(Calendar.HOUR, offset / HOUR_MILLISECOND);
				calendar.@add(Calendar.MINUTE, offset % HOUR_MILLISECOND / MINUTE_MILLISECOND);
			}
			else
			{
				calendar.@add(Calendar.HOUR, array[11] - OFFSET_HOUR);
				calendar.@add(Calendar.MINUTE, array[12] - OFFSET_MINUTE);
			}
			long time = calendar.getTime().getTime();
			return new Date(time);
		}

		/// <summary>
		/// Decodes as toDate does, then keeps only hour, minute and second; java.sql.Time's (h, m,
		/// s) constructor puts them on 1970-01-01.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static Time toTime(Connection c, byte[] barr)
		{
			int[] array = new int[SIZE_TIMESTAMPTZ];
			for (int i = 0; i < SIZE_TIMESTAMPTZ; i++)
			{
				array[i] = barr[i];
			}
			Calendar calendar = Calendar.getInstance();
			int javaYear = getJavaYear(array[0], array[1]);
			calendar.@set(Calendar.YEAR, javaYear);
			calendar.@set(Calendar.MONTH, array[2] - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, array[3]);
			calendar.@set(Calendar.HOUR_OF_DAY, array[4] - 1);
			calendar.@set(Calendar.MINUTE, array[5] - 1);
			calendar.@set(Calendar.SECOND, array[6] - 1);
			calendar.@set(Calendar.MILLISECOND, 0);
			if ((array[11] & REGIONIDBIT) != 0)
			{
				int zoneId = getHighOrderbits(array[11]);
				zoneId += getLowOrderbits(array[12]);
				if (TIMEZONETAB.checkID(zoneId))
				{
					TIMEZONETAB.updateTable(c, zoneId);
				}
				int offset = TIMEZONETAB.getOffset(calendar, zoneId);
				calendar.@add(Calendar.HOUR, offset / HOUR_MILLISECOND);
				calendar.@add(Calendar.MINUTE, offset % HOUR_MILLISECOND / MINUTE_MILLISECOND);
			}
			else
			{
				calendar.@add(Calendar.HOUR, array[11] - OFFSET_HOUR);
				calendar.@add(Calendar.MINUTE, array[12] - OFFSET_MINUTE);
			}
			return new Time(calendar.@get(Calendar.HOUR_OF_DAY), calendar.@get(Calendar.MINUTE), calendar.@get(Calendar.SECOND));
		}

		/// <summary>
		/// Default value: 1970-01-01 00:00:00 with the JVM default zone's region, built by
		/// initTimestamptz.
		/// </summary>
		public TIMESTAMPTZ() : base(initTimestamptz())
		{
		}

		/// <summary>
		/// c2 supplies the zone, offset and daylight state; the day itself is read in the default
		/// zone.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c1, Date d, Calendar c2) : base(toBytes(c1, d, c2))
		{
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c1, Time t, Calendar c2) : base(toBytes(c1, t, c2))
		{
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c1, Timestamp t, Calendar c2) : base(toBytes(c1, t, c2))
		{
		}

		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPTZ(Connection c1, string str, Calendar c2) : base(toBytes(c1, str, c2))
		{
		}

		/// <summary>
		/// Decodes as toDate does, then wraps the Date in a DATE.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public static DATE toDATE(Connection c, byte[] barr)
		{
			int[] array = new int[SIZE_TIMESTAMPTZ];
			for (int i = 0; i < SIZE_TIMESTAMPTZ; i++)
			{
				array[i] = barr[i];
			}
			Calendar calendar = Calendar.getInstance();
			int javaYear = getJavaYear(array[0], array[1]);
			calendar.@set(Calendar.YEAR, javaYear);
			calendar.@set(Calendar.MONTH, array[2] - 1);
			calendar.@set(Calendar.DAY_OF_MONTH, array[3]);
			calendar.@set(Calendar.HOUR_OF_DAY, array[4] - 1);
			calendar.@set(Calendar.MINUTE, array[5] - 1);
			calendar.@set(Calendar.SECOND, array[6] - 1);
			calendar.@set(Calendar.MILLISECOND, 0);
			if ((array[11] & REGIONIDBIT) != 0)
			{
				int zoneId = getHighOrderbits(array[11]);
				zoneId += getLowOrderbits(array[12]);
				if (TIMEZONETAB.checkID(zoneId))
				{
					TIMEZONETAB.updateTable(c, zoneId);
				}
				int offset = TIMEZONETAB.getOffset(calendar, zoneId);
				calendar.@add(Calendar.HOUR, offset / HOUR_MILLISECOND);
				calendar.@add(Calendar.MINUTE, offset % HOUR_MILLISECOND / MINUTE_MILLISECOND);
			}
			else
			{
				calendar.@add(Calendar.HOUR, array[11] - OFFSET_HOUR);
				calendar.@add(Calendar.MINUTE, array[12] - OFFSET_MINUTE);
			}
			long time = calendar.getTime().getTime();
			return new DATE(new Date(time));
		}

		/// <summary>
		/// Returns the bytes held by getBytes, with no re-encoding.
		/// </summary>
		public virtual byte[] toBytes()
		{
			return getBytes();
		}

		/// <summary>
		/// Uses the same formatting as the static toString, on this value's bytes.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public virtual string stringValue(Connection c)
		{
			return toString(c, getBytes());
		}

		/// <summary>
		/// Returns null; the converting methods above all take a Connection.
		/// </summary>
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public override object toJdbc()
		{
			return null;
		}

		/// <summary>
		/// Allocates a Timestamp array of length i, with every element null.
		/// </summary>
		public override object makeJdbcArray(int i)
		{
			Timestamp[] array = new Timestamp[i];
			return array;
		}

		/// <summary>
		/// Matches on the fully qualified class name; the four accepted targets correspond to
		/// dateValue, timeValue, timestampValue and stringValue.
		/// </summary>
		public override bool isConvertibleTo(java.lang.Class c)
		{
			if (c.getName() == "java.sql.Date" || c.getName() == "java.sql.Time" || c.getName() == "java.sql.Timestamp" || c.getName() == "java.lang.String")
			{
				return true;
			}
			return false;
		}
	}
}
