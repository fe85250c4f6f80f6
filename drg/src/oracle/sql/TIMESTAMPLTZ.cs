/*
 * Converts between java.sql Date, Time and Timestamp values, oracle.sql.DATE and strings on one
 * side and a 7- or 11-byte form on the other: century+100, year-in-century+100, month 1 to 12,
 * day, hour+1, minute+1, second+1, then optionally four big-endian nanosecond bytes. Each
 * conversion loads wall-clock fields into one Calendar and has TimeZoneAdjust re-express them in
 * another zone. Connection-only methods move between the session zone and dbtz, a shared calendar
 * that getDbTimeZone builds once from a DBTIMEZONE query and that must exist before it is read.
 * Methods taking a Calendar pair it with a calendar in the default zone instead. Conversions
 * temporarily switch the process-wide default TimeZone.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
namespace oracle.sql
{
	[Serializable]
	public class TIMESTAMPLTZ : Datum
	{
		/// <summary>
		/// Hands the serialization data to Datum; this class declares no instance fields of its
		/// own, only static ones.
		/// </summary>
		[HideFromJava]
		protected TIMESTAMPLTZ(System.Runtime.Serialization.SerializationInfo A_0, System.Runtime.Serialization.StreamingContext A_1) : base(A_0, A_1)
		{
		}
		
		/// <summary>
		/// Fills the constants of the byte encoding. With these values getJavaYear(CENTURY_DEFAULT,
		/// DECADE_INIT) is (119-100)*100 + (170-100) = 1970, and the year used for time-only values
		/// is (119-100)*100 + 100%100 = 1900.
		/// </summary>
		static TIMESTAMPLTZ()
		{
			SIZE_TIMESTAMPLTZ = 11;
			SIZE_TIMESTAMPLTZ_NOFRAC = 7;
			SIZE_DATE = 7;
			global::oracle.sql.TIMESTAMPLTZ.CENTURY_DEFAULT = 119;
			DECADE_DEFAULT = 100;
			MONTH_DEFAULT = 1;
			DAY_DEFAULT = 1;
			global::oracle.sql.TIMESTAMPLTZ.DECADE_INIT = 170;
			// One hour and one minute in milliseconds; TimeZoneAdjust uses them to split a zone
			// offset into whole hours and leftover minutes.
			HOUR_MILLISECOND = 3600000;
			global::oracle.sql.TIMESTAMPLTZ.MINUTE_MILLISECOND = 60000;
			JAVA_YEAR = 1970;
			global::oracle.sql.TIMESTAMPLTZ.JAVA_MONTH = 0;
			global::oracle.sql.TIMESTAMPLTZ.JAVA_DATE = 1;
			// Starting false makes the first getDbTimeZone call run the query.
			global::oracle.sql.TIMESTAMPLTZ.cached = false;
		}
		
		/// <summary>
		/// Reads this value's bytes as wall time in the database zone and returns the same instant,
		/// seen from the session zone, as a java.sql.Date.
		/// </summary>
		[LineNumberTable(1562)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Date dateValue(global::java.sql.Connection c)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toDate(c, this.getBytes());
		}
		
		/// <summary>
		/// Same database-to-session conversion as dateValue, keeping only the time of day.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(1573)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual global::java.sql.Time timeValue(global::java.sql.Connection c)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toTime(c, this.getBytes());
		}
		
		/// <summary>
		/// The bytes are read as wall time in the zone of c2, and c2 is left holding those fields;
		/// c1 is only passed on to the zone lookups.
		/// </summary>
		[LineNumberTable(640)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Timestamp timestampValue(global::java.sql.Connection c1, global::java.util.Calendar c2)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toTimestamp(c1, this.getBytes(), c2);
		}
		
		/// <summary>
		/// The bytes are kept as given with no length check; the static conversions expect 7 or 11
		/// of them.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			38, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(byte[] barr) : base(barr)
		{
		}
		
		/// <summary>
		/// Stores the instant t as wall-clock fields in the database zone: the session calendar
		/// receives t, and toBytes shifts its fields into dbtz and encodes them. Nanos decide
		/// between 7 and 11 bytes.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 210, 115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c, global::java.sql.Timestamp t) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c), t))
		{
		}
		
		/// <summary>
		/// The date becomes midnight of its day in the session zone before it is shifted into the
		/// database zone; the result has 7 bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 193, 115
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c, global::java.sql.Date d) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c), d))
		{
		}
		
		/// <summary>
		/// The time keeps its hour, minute and second but is pinned to 1900-01-01 in the session
		/// zone before the shift into the database zone.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 177, 115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c, global::java.sql.Time t) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c), t))
		{
		}
		
		/// <summary>
		/// The DATE is turned into a java.util.Date from its bytes and then handled like a
		/// Timestamp without nanos.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 227, 115
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c, global::oracle.sql.DATE date) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c), date))
		{
		}
		
		/// <summary>
		/// str must have the form Timestamp.valueOf accepts, yyyy-[m]m-[d]d hh:mm:ss[.f...]; other
		/// text makes that call throw IllegalArgumentException.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 243, 120
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Obsolete]
		public TIMESTAMPLTZ(global::java.sql.Connection c, string str) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c), global::java.sql.Timestamp.valueOf(str)))
		{
		}
		
		/// <summary>
		/// Reads the bytes as wall time in the database zone and returns the same instant as a
		/// Timestamp. The fields go into the shared dbtz, TimeZoneAdjust moves them into the
		/// session calendar, and the instant is taken from that calendar; nanos come from bytes 7
		/// to 10 when there are 11 bytes and are 0 otherwise.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 203, 131, 104, 141, 139, 103, 38, 198, 198,
			166, 200, 173, 143, 109, 112, 110, 113, 113, 113,
			173, 237, 69, 174, 198, 105, 163, 137, 104, 107,
			107, 111, 203, 137
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::java.sql.Timestamp toTimestamp(global::java.sql.Connection c, byte[] barr)
		{
			// Any length other than 11 gets 7 slots, so an input of 8 bytes or more that is not
			// exactly 11 overruns the copy loop with IndexOutOfRangeException, and a shorter input
			// leaves its missing fields 0.
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				// C# bytes are unsigned, so each slot holds 0 to 255 and no sign correction is
				// needed.
				array[i] = barr[i];
			}
			// TimeZone.setDefault is process-wide. The current default is saved here and put back
			// after the conversion, also when it throws. The conversions of this class are
			// synchronized on the class, so they do not see each other's temporary zone, but other
			// code can.
			global::java.util.TimeZone timeZone = global::java.util.TimeZone.getDefault();
			// Must come before any use of dbtz, since on the first call this is what creates it.
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c);
			global::java.util.Calendar sessCalendar = global::oracle.sql.TIMESTAMPLTZ.getSessCalendar(c);
			// Example: century byte 120 and year byte 124 give (120-100)*100 + (124-100) = 2024.
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.TimeZone.setDefault(global::oracle.sql.TIMESTAMPLTZ.dbtz.getTimeZone());
			// The field numbers are java.util.Calendar constants: 1 YEAR, 2 MONTH, 5 DAY_OF_MONTH,
			// 11 HOUR_OF_DAY, 12 MINUTE, 13 SECOND, 14 MILLISECOND.
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(1, javaYear);
			// The month byte runs 1 to 12 while Calendar.MONTH counts from 0; hour, minute and
			// second are stored plus one, so a stored 1 means 0.
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(2, array[2] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(5, array[3]);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(11, array[4] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(12, array[5] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(13, array[6] - 1);
			// Milliseconds are cleared so a value left in the shared dbtz by an earlier call does
			// not leak in; sub-second precision travels only in the nanos bytes.
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(14, 0);
			long millis;
			try
			{
				// TimeZoneAdjust writes the converted fields into sessCalendar, so its getTime
				// yields the instant.
				global::oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c, global::oracle.sql.TIMESTAMPLTZ.dbtz, sessCalendar);
				millis = sessCalendar.getTime().getTime();
			}
			finally
			{
				global::java.util.TimeZone.setDefault(timeZone);
			}
			global::java.sql.Timestamp timestamp = new global::java.sql.Timestamp(millis);
			int nanos = 0;
			if (barr.Length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				// Big-endian: bytes 7, 91, 205, 21 give 7<<24 | 91<<16 | 205<<8 | 21 = 123456789
				// nanoseconds.
				nanos = array[7] << 24;
				nanos |= array[8] << 16;
				nanos |= array[9] << 8;
				nanos |= array[10] & 0xFF;
				timestamp.setNanos(nanos);
			}
			else
			{
				timestamp.setNanos(nanos);
			}
			return timestamp;
		}
		
		/// <summary>
		/// Re-expresses setCal's wall-clock fields in refCal's zone and writes them into refCal;
		/// both calendars are changed and refCal's zone is left as the default. Zone ids choose the
		/// path: equal ids other than Custom copy the fields unchanged, two Custom zones shift by
		/// the raw-offset difference, and otherwise setCal is shifted back by its own offset and
		/// forward by the reference offset. Every caller in this class is synchronized on the
		/// class.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			166, 52, 135, 113, 209, 223, 10, 230, 69, 138,
			232, 73, 142, 121, 159, 9, 238, 70, 104, 111,
			104, 141, 109, 239, 70, 136, 137, 109, 112, 207,
			105, 168, 234, 74, 174, 120, 159, 8, 238, 70,
			104, 111, 104, 237, 71, 159, 1, 109, 109, 131,
			166, 103, 174, 102, 133, 120, 255, 8, 69, 105,
			105, 105, 106, 106, 106, 170, 235, 69, 105, 105,
			105, 106, 106, 106, 202
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		internal static void TimeZoneAdjust(global::java.sql.Connection conn, global::java.util.Calendar setCal, global::java.util.Calendar refCal)
		{
			global::java.util.TimeZone setZone = setCal.getTimeZone();
			string setId = setCal.getTimeZone().getID();
			string refId = refCal.getTimeZone().getID();
			// Equal ids mean the same zone, so no shift is applied and the fields are copied as
			// they stand.
			if (!global::java.lang.String.instancehelper_equals(refId, setId))
			{
				if (!global::java.lang.String.instancehelper_equals(refId, "Custom") || !global::java.lang.String.instancehelper_equals(setId, "Custom"))
				{
					// getZoneOffset stores setCal's zone offset in offsetDST, and the offset is
					// read back from there.
					OffsetDST offsetDST = new OffsetDST();
					oracle.sql.TIMESTAMPLTZ.getZoneOffset(conn, setCal, offsetDST);
					int offset = offsetDST.getOFFSET();
					// The DST state of setZone is sampled before and after the shift; if the shift
					// crossed a change, one hour (3600000 on the MILLISECOND field) is added when
					// leaving DST and removed when entering it.
					bool wasDaylight = setZone.inDaylightTime(setCal.getTime());
					// The offset is split into whole hours and leftover minutes. Example: +5:30 is
					// 19800000 ms, giving -5 hours and -(1800000)/60000 = -30 minutes; for
					// -19800000 both parts come out positive, adding 5 hours and 30 minutes.
					setCal.add(11, -(offset / global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND));
					setCal.add(12, -(offset % global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND) / global::oracle.sql.TIMESTAMPLTZ.MINUTE_MILLISECOND);
					bool isDaylight = setZone.inDaylightTime(setCal.getTime());
					if (wasDaylight && !isDaylight)
					{
						setCal.add(14, 3600000);
					}
					else if (!wasDaylight && isDaylight)
					{
						setCal.add(14, -3600000);
					}
					// Custom reference zones use their raw offset; zones ZONEIDMAP does not know
					// use their raw offset only when they have no DST and throw SQLException
					// otherwise; known zones take the offset TIMEZONETAB gives for setCal's
					// already shifted fields.
					if (global::java.lang.String.instancehelper_equals(refId, "Custom"))
					{
						offset = refCal.getTimeZone().getRawOffset();
					}
					else
					{
						int zoneId = global::oracle.sql.ZONEIDMAP.getID(refId);
						if (zoneId == global::oracle.sql.ZONEIDMAP.INV_ZONEID)
						{
							if (refCal.getTimeZone().useDaylightTime())
							{
								throw new global::java.sql.SQLException("Timezone not supported");
							}
							offset = refCal.getTimeZone().getRawOffset();
						}
						else
						{
							if (global::oracle.sql.TIMEZONETAB.checkID(zoneId))
							{
								global::oracle.sql.TIMEZONETAB.updateTable(conn, zoneId);
							}
							offset = global::oracle.sql.TIMEZONETAB.getOffset(setCal, zoneId);
						}
					}
					// Same hour-long DST correction as above, this time for adding the reference
					// offset.
					wasDaylight = setZone.inDaylightTime(setCal.getTime());
					setCal.add(11, offset / global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND);
					setCal.add(12, (offset % global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND) / global::oracle.sql.TIMESTAMPLTZ.MINUTE_MILLISECOND);
					isDaylight = setZone.inDaylightTime(setCal.getTime());
					if (wasDaylight && !isDaylight)
					{
						setCal.add(14, 3600000);
					}
					else if (!wasDaylight && isDaylight)
					{
						setCal.add(14, -3600000);
					}
				}
			}
			// Both zones Custom: only raw offsets count and the shift is refRaw - setRaw. Example:
			// setRaw 3600000 and refRaw -18000000 differ by 21600000, and since setRaw is larger
			// the shift is -21600000, that is -6 hours and 0 minutes; equal offsets give no shift.
			if (global::java.lang.String.instancehelper_equals(refId, "Custom") && global::java.lang.String.instancehelper_equals(setId, "Custom"))
			{
				int setRawOffset = setCal.getTimeZone().getRawOffset();
				int refRawOffset = refCal.getTimeZone().getRawOffset();
				int offset = 0;
				if (setRawOffset != refRawOffset)
				{
					offset = setRawOffset - refRawOffset;
					offset = ((offset <= 0) ? (-offset) : offset);
				}
				if (setRawOffset > refRawOffset)
				{
					offset = -offset;
				}
				setCal.add(11, offset / global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND);
				setCal.add(12, (offset % global::oracle.sql.TIMESTAMPLTZ.HOUR_MILLISECOND) / global::oracle.sql.TIMESTAMPLTZ.MINUTE_MILLISECOND);
			}
			// The fields are read from setCal before refCal is touched; refCal.set only stores
			// them, and its instant is worked out when a caller later calls get or getTime.
			int year = setCal.get(1);
			int month = setCal.get(2);
			int day = setCal.get(5);
			int hour = setCal.get(11);
			int minute = setCal.get(12);
			int second = setCal.get(13);
			int millisecond = setCal.get(14);
			// Callers in this class either restore a saved default afterwards or pass as refCal a
			// calendar created in the default zone that was in force before they changed it.
			global::java.util.TimeZone.setDefault(refCal.getTimeZone());
			refCal.set(1, year);
			refCal.set(2, month);
			refCal.set(5, day);
			refCal.set(11, hour);
			refCal.set(12, minute);
			refCal.set(13, second);
			refCal.set(14, millisecond);
		}
		
		/// <summary>
		/// Default value for the no-argument constructor: 11 bytes meaning 1970-01-01 00:00:00 with
		/// zero nanos, since getJavaYear(119, 170) = 1970 and stored 1s mean hour, minute and
		/// second 0.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165, 206, 139, 105, 105, 105, 105, 100, 100, 132
		})]
		private static byte[] initTimestampltz()
		{
			return new byte[]
			{
				(byte)oracle.sql.TIMESTAMPLTZ.CENTURY_DEFAULT, (byte)oracle.sql.TIMESTAMPLTZ.DECADE_INIT, (byte)oracle.sql.TIMESTAMPLTZ.MONTH_DEFAULT, (byte)oracle.sql.TIMESTAMPLTZ.DAY_DEFAULT, 1, 1, 1, 0, 0, 0,
				0
			};
		}
		
		/// <summary>
		/// Pins t's time of day to 1900-01-01 in the default zone, moves it into c2's zone and
		/// encodes c2's fields as 7 bytes; c2 is overwritten, and a null t gives null.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[Obsolete]
		[LineNumberTable(new byte[]
		{
			162, 91, 99, 130, 107, 134, 231, 72, 110, 132,
			130, 127, 5, 110, 172, 136, 113, 122, 109, 107,
			110, 110, 142, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.sql.Time t, global::java.util.Calendar c2)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			// This calendar is in the default zone, and its zone is made the default again at the
			// end, after TimeZoneAdjust made c2's zone the default.
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(t);
			c2.getTimeZone().inDaylightTime(t);
			// (CENTURY_DEFAULT - 100) * 100 + DECADE_DEFAULT % 100 = 19 * 100 + 0 = 1900, with
			// month 0 and day 1, so only the time of day varies.
			instance.set(1, (global::oracle.sql.TIMESTAMPLTZ.CENTURY_DEFAULT - 100) * 100 + global::oracle.sql.TIMESTAMPLTZ.DECADE_DEFAULT % 100);
			instance.set(2, oracle.sql.TIMESTAMPLTZ.MONTH_DEFAULT - 1);
			instance.set(5, oracle.sql.TIMESTAMPLTZ.DAY_DEFAULT);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, instance, c2);
			// Example: year 2024 gives 2024/100 + 100 = 120 and 2024%100 + 100 = 124, which
			// getJavaYear turns back into 2024. Milliseconds are dropped.
			array[0] = (byte)(c2.get(1) / 100 + 100);
			array[1] = (byte)(c2.get(1) % 100 + 100);
			array[2] = (byte)(c2.get(2) + 1);
			array[3] = (byte)c2.get(5);
			array[4] = (byte)(c2.get(11) + 1);
			array[5] = (byte)(c2.get(12) + 1);
			array[6] = (byte)(c2.get(13) + 1);
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return array;
		}
		
		/// <summary>
		/// Takes midnight of d's day in the default zone, moves it into c2's zone and encodes c2's
		/// fields as 7 bytes; c2 is overwritten, and a null d gives null.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			162, 144, 99, 130, 107, 134, 231, 69, 110, 132,
			130, 105, 105, 169, 168, 113, 122, 109, 107, 110,
			110, 142, 107
		})]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.sql.Date d, global::java.util.Calendar c2)
		{
			if (d == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(d);
			instance.getTimeZone().inDaylightTime(d);
			// Only hour, minute and second are cleared; milliseconds never reach the 7-byte
			// result.
			instance.set(11, 0);
			instance.set(12, 0);
			instance.set(13, 0);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, instance, c2);
			array[0] = (byte)(c2.get(1) / 100 + 100);
			array[1] = (byte)(c2.get(1) % 100 + 100);
			array[2] = (byte)(c2.get(2) + 1);
			array[3] = (byte)c2.get(5);
			array[4] = (byte)(c2.get(11) + 1);
			array[5] = (byte)(c2.get(12) + 1);
			array[6] = (byte)(c2.get(13) + 1);
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return array;
		}
		
		/// <summary>
		/// Moves t from the default zone into c2's zone and encodes c2's fields; c2 is overwritten.
		/// Nanos 0 give 7 bytes, any other value gives 11, and a null t gives null.
		/// </summary>
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			162, 194, 99, 194, 199, 99, 141, 171, 134, 231,
			69, 110, 132, 194, 136, 113, 122, 109, 107, 110,
			110, 238, 70, 131, 109, 115, 115, 177, 139
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.sql.Timestamp t, global::java.util.Calendar c2)
		{
			if (t == null)
			{
				return null;
			}
			int nanos = t.getNanos();
			byte[] array;
			if (nanos == 0)
			{
				array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			else
			{
				array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(t);
			instance.getTimeZone().inDaylightTime(t);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, instance, c2);
			array[0] = (byte)(c2.get(1) / 100 + 100);
			array[1] = (byte)(c2.get(1) % 100 + 100);
			array[2] = (byte)(c2.get(2) + 1);
			array[3] = (byte)c2.get(5);
			array[4] = (byte)(c2.get(11) + 1);
			array[5] = (byte)(c2.get(12) + 1);
			array[6] = (byte)(c2.get(13) + 1);
			if (nanos != 0)
			{
				// Most significant byte first: 123456789 is 0x075BCD15 and is stored as 7, 91,
				// 205, 21.
				array[7] = (byte)(t.getNanos() >> 24);
				array[8] = (byte)(t.getNanos() >> 16 & 0xFF);
				array[9] = (byte)(t.getNanos() >> 8 & 0xFF);
				array[10] = (byte)(t.getNanos() & 0xFF);
			}
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return array;
		}
		
		/// <summary>
		/// The DATE is decoded from its bytes into a java.util.Date in the default zone, then
		/// handled like the Timestamp overload but always with 7 bytes.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			163, 8, 99, 130, 139, 134, 241, 69, 127, 3,
			132, 162, 136, 113, 122, 109, 107, 110, 110, 142,
			107
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::oracle.sql.DATE date, global::java.util.Calendar c2)
		{
			if (date == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(global::oracle.sql.DATE.toDate(date.toBytes()));
			global::java.util.TimeZone timeZone = instance.getTimeZone();
			timeZone.inDaylightTime(new global::java.sql.Date(instance.getTime().getTime()));
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, instance, c2);
			array[0] = (byte)(c2.get(1) / 100 + 100);
			array[1] = (byte)(c2.get(1) % 100 + 100);
			array[2] = (byte)(c2.get(2) + 1);
			array[3] = (byte)c2.get(5);
			array[4] = (byte)(c2.get(11) + 1);
			array[5] = (byte)(c2.get(12) + 1);
			array[6] = (byte)(c2.get(13) + 1);
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return array;
		}
		
		/// <summary>
		/// Parsing goes through Timestamp.valueOf, so text outside yyyy-[m]m-[d]d hh:mm:ss[.f...]
		/// throws IllegalArgumentException before any zone work starts.
		/// </summary>
		[LineNumberTable(934)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static byte[] toBytes(global::java.sql.Connection c1, string str, global::java.util.Calendar c2)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, global::java.sql.Timestamp.valueOf(str), c2);
		}
		
		/// <summary>
		/// Reads t in c2's zone, pins the date to 1900-01-01 there, shifts the fields into the
		/// database zone and encodes dbtz's fields; c2 is overwritten and dbtz keeps the converted
		/// fields.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			164, 136, 99, 130, 171, 166, 134, 231, 72, 114,
			132, 130, 127, 5, 110, 172, 140, 117, 126, 113,
			111, 114, 114, 146, 134
		})]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Time t)
		{
			if (t == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			// Saved because TimeZoneAdjust leaves dbtz's zone as the default; it is put back just
			// before returning.
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c1);
			c2.setTime(t);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.getTimeZone().inDaylightTime(t);
			c2.set(1, (global::oracle.sql.TIMESTAMPLTZ.CENTURY_DEFAULT - 100) * 100 + global::oracle.sql.TIMESTAMPLTZ.DECADE_DEFAULT % 100);
			c2.set(2, oracle.sql.TIMESTAMPLTZ.MONTH_DEFAULT - 1);
			c2.set(5, oracle.sql.TIMESTAMPLTZ.DAY_DEFAULT);
			// dbtz is shared by all threads. The method lock keeps its fields stable until this
			// conversion has read them.
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, oracle.sql.TIMESTAMPLTZ.dbtz);
			// Same encoding as the other overloads, but read from dbtz, which TimeZoneAdjust has
			// just filled.
			array[0] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) / 100 + 100);
			array[1] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) % 100 + 100);
			array[2] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(2) + 1);
			array[3] = (byte)oracle.sql.TIMESTAMPLTZ.dbtz.get(5);
			array[4] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(11) + 1);
			array[5] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(12) + 1);
			array[6] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(13) + 1);
			global::java.util.TimeZone.setDefault(@default);
			return array;
		}
		
		/// <summary>
		/// Takes midnight of d's day in c2's zone, shifts it into the database zone and encodes
		/// dbtz's fields as 7 bytes; c2 is overwritten, and a null d gives null.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			164, 193, 99, 130, 171, 166, 134, 231, 69, 110,
			132, 130, 105, 105, 169, 172, 117, 126, 113, 111,
			114, 114, 146, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Date d)
		{
			if (d == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c1);
			c2.setTime(d);
			c2.getTimeZone().inDaylightTime(d);
			c2.set(11, 0);
			c2.set(12, 0);
			c2.set(13, 0);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, oracle.sql.TIMESTAMPLTZ.dbtz);
			array[0] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) / 100 + 100);
			array[1] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) % 100 + 100);
			array[2] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(2) + 1);
			array[3] = (byte)oracle.sql.TIMESTAMPLTZ.dbtz.get(5);
			array[4] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(11) + 1);
			array[5] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(12) + 1);
			array[6] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(13) + 1);
			global::java.util.TimeZone.setDefault(@default);
			return array;
		}
		
		/// <summary>
		/// Reads t in c2's zone, shifts it into the database zone and encodes dbtz's fields; 7
		/// bytes when nanos are 0, else 11 with the nanos big-endian in bytes 7 to 10. c2 is
		/// overwritten.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			164, 247, 99, 194, 199, 99, 141, 171, 166, 134,
			231, 69, 110, 132, 194, 140, 117, 126, 113, 111,
			114, 114, 242, 70, 131, 109, 115, 115, 177, 134
		})]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Timestamp t)
		{
			if (t == null)
			{
				return null;
			}
			int nanos = t.getNanos();
			byte[] array;
			if (nanos == 0)
			{
				array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			else
			{
				array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c1);
			c2.setTime(t);
			c2.getTimeZone().inDaylightTime(t);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, oracle.sql.TIMESTAMPLTZ.dbtz);
			array[0] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) / 100 + 100);
			array[1] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) % 100 + 100);
			array[2] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(2) + 1);
			array[3] = (byte)oracle.sql.TIMESTAMPLTZ.dbtz.get(5);
			array[4] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(11) + 1);
			array[5] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(12) + 1);
			array[6] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(13) + 1);
			if (nanos != 0)
			{
				array[7] = (byte)(t.getNanos() >> 24);
				array[8] = (byte)(t.getNanos() >> 16 & 0xFF);
				array[9] = (byte)(t.getNanos() >> 8 & 0xFF);
				array[10] = (byte)(t.getNanos() & 0xFF);
			}
			global::java.util.TimeZone.setDefault(@default);
			return array;
		}
		
		/// <summary>
		/// The DATE is decoded into a java.util.Date, loaded into c2 and shifted from c2's zone
		/// into the database zone; the result always has 7 bytes.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			165, 63, 99, 130, 171, 166, 134, 241, 69, 127,
			3, 132, 162, 140, 117, 126, 113, 111, 114, 114,
			146, 102
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.util.Calendar c2, global::oracle.sql.DATE date)
		{
			if (date == null)
			{
				return null;
			}
			byte[] array = new byte[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c1);
			c2.setTime(global::oracle.sql.DATE.toDate(date.toBytes()));
			global::java.util.TimeZone timeZone = c2.getTimeZone();
			timeZone.inDaylightTime(new global::java.sql.Date(c2.getTime().getTime()));
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, oracle.sql.TIMESTAMPLTZ.dbtz);
			array[0] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) / 100 + 100);
			array[1] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(1) % 100 + 100);
			array[2] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(2) + 1);
			array[3] = (byte)oracle.sql.TIMESTAMPLTZ.dbtz.get(5);
			array[4] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(11) + 1);
			array[5] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(12) + 1);
			array[6] = (byte)(oracle.sql.TIMESTAMPLTZ.dbtz.get(13) + 1);
			global::java.util.TimeZone.setDefault(@default);
			return array;
		}
		
		/// <summary>
		/// With no session time zone the calendar is in the default zone. Otherwise the zone keeps
		/// the default zone's rules but takes the session string as its id; TimeZoneAdjust looks
		/// offsets up in ZONEIDMAP by id, so the id decides the shift there. conn must be an
		/// OracleConnection or the cast throws InvalidCastException.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			167, 15, 172, 99, 168, 102, 103, 167
		})]
		private static global::java.util.Calendar getSessCalendar(global::java.sql.Connection conn)
		{
			string sessionTimeZone = ((global::oracle.jdbc.OracleConnection)conn).getSessionTimeZone();
			global::java.util.Calendar calendar;
			if (sessionTimeZone == null)
			{
				calendar = global::java.util.Calendar.getInstance();
			}
			else
			{
				global::java.util.TimeZone timeZone = global::java.util.TimeZone.getDefault();
				timeZone.setID(sessionTimeZone);
				calendar = global::java.util.Calendar.getInstance(timeZone);
			}
			return calendar;
		}
		
		/// <summary>
		/// Parses str with Timestamp.valueOf and delegates to the Timestamp overload, so c2 is
		/// overwritten in the same way.
		/// </summary>
		[LineNumberTable(1505)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static byte[] toBytes(global::java.sql.Connection c1, global::java.util.Calendar c2, string str)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, c2, global::java.sql.Timestamp.valueOf(str));
		}
		
		/// <summary>
		/// Inverse of the two year bytes: 120 and 124 give 2024, and 119 and 170 give 1970.
		/// </summary>
		private static int getJavaYear(int hi, int lo)
		{
			return (hi - 100) * 100 + (lo - 100);
		}
		
		/// <summary>
		/// Reads the bytes as wall time in c2's zone, moves them into a default-zone calendar and
		/// returns that instant with nanos from bytes 7 to 10 when there are 11 bytes; c2 is
		/// overwritten.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 138, 131, 104, 141, 139, 103, 38, 230, 69,
			236, 69, 134, 139, 104, 108, 106, 109, 109, 109,
			137, 232, 69, 173, 203, 105, 162, 137, 104, 107,
			107, 111, 203, 136
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::java.sql.Timestamp toTimestamp(global::java.sql.Connection c1, byte[] barr, global::java.util.Calendar c2)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			// c2's zone is the default while its fields are set; TimeZoneAdjust then makes
			// instance's zone the default.
			global::java.util.TimeZone.setDefault(c2.getTimeZone());
			c2.set(1, javaYear);
			c2.set(2, array[2] - 1);
			c2.set(5, array[3]);
			c2.set(11, array[4] - 1);
			c2.set(12, array[5] - 1);
			c2.set(13, array[6] - 1);
			c2.set(14, 0);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, instance);
			long millis = instance.getTime().getTime();
			// instance was created before the default changed, so this puts back the default in
			// force on entry.
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			global::java.sql.Timestamp timestamp = new global::java.sql.Timestamp(millis);
			if (barr.Length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				int nanos = array[7] << 24;
				nanos |= array[8] << 16;
				nanos |= array[9] << 8;
				nanos |= array[10] & 0xFF;
				timestamp.setNanos(nanos);
			}
			else
			{
				timestamp.setNanos(0);
			}
			return timestamp;
		}
		
		/// <summary>
		/// Builds dbtz on the first call only; later calls return at once whichever connection they
		/// pass, so every connection shares the zone the first one reported.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			157, 168, 108, 135, 98, 98, 145, 103, 103, 104,
			102, 102, 107, 134
		})]
		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Synchronized)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		private static void getDbTimeZone(global::java.sql.Connection conn)
		{
			// This lock object is the class monitor that a static synchronized Java method would
			// use. The synchronized conversion methods here lock the class's Type and call this
			// only while holding that lock.
			object classLock = global::ikvm.@internal.ClassLiteral<global::oracle.sql.TIMESTAMPLTZ>.Value;
			System.Threading.Monitor.Enter(classLock);
			try
			{
				if (!global::oracle.sql.TIMESTAMPLTZ.cached)
				{
					// Only the first column of the first row is read; getDbTzCalendar accepts
					// either a signed offset or a zone id.
					global::oracle.jdbc.OraclePreparedStatement oraclePreparedStatement = (global::oracle.jdbc.OraclePreparedStatement)conn.prepareStatement("SELECT DBTIMEZONE FROM DUAL");
					global::java.sql.ResultSet resultSet = ((global::java.sql.PreparedStatement)oraclePreparedStatement).executeQuery();
					resultSet.next();
					string dbTimeZone = resultSet.getString(1);
					resultSet.close();
					((global::java.sql.Statement)oraclePreparedStatement).close();
					global::oracle.sql.TIMESTAMPLTZ.dbtz = global::oracle.sql.TIMESTAMPLTZ.getDbTzCalendar(dbTimeZone);
					// Set only after dbtz is assigned, so a failing query leaves cached false and
					// the next call retries.
					global::oracle.sql.TIMESTAMPLTZ.cached = true;
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(classLock);
			}
		}
		
		/// <summary>
		/// Formats the database-to-session result of toTimestamp, read back in the default zone, as
		/// year-month-day hour.minute.second.nanos without zero padding, for example 2024-3-5
		/// 7.4.9.0.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			164, 92, 104, 134, 199, 104, 106, 105, 106, 106,
			106, 131, 137, 104, 107, 107, 169
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static string toString(global::java.sql.Connection c, byte[] barr)
		{
			global::java.sql.Timestamp timestamp = global::oracle.sql.TIMESTAMPLTZ.toTimestamp(c, barr);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(timestamp);
			int year = instance.get(1);
			int month = instance.get(2) + 1;
			int day = instance.get(5);
			int hour = instance.get(11);
			int minute = instance.get(12);
			int second = instance.get(13);
			int nanos = 0;
			if (barr.Length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				// Nanos come straight from the bytes rather than from the Timestamp; a 7-byte
				// value prints 0.
				nanos = barr[7] << 24;
				nanos |= barr[8] << 16;
				nanos |= barr[9] << 8;
				nanos |= (int)barr[10];
			}
			return new global::java.lang.StringBuffer().append(year).append("-").append(month).append("-").append(day).append(" ").append(hour).append(".").append(minute).append(".").append(second).append(".")
				.append(nanos)
				.toString();
		}
		
		/// <summary>
		/// Same format as the other toString, but the bytes are read as wall time in c2's zone and
		/// c2 is overwritten.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 32, 137, 134, 199, 104, 106, 105, 106, 106,
			106, 131, 137, 104, 107, 107, 207
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static string toString(global::java.sql.Connection c1, byte[] barr, global::java.util.Calendar c2)
		{
			global::java.sql.Timestamp timestamp = global::oracle.sql.TIMESTAMPLTZ.toTimestamp(c1, barr, c2);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			instance.setTime(timestamp);
			int year = instance.get(1);
			int month = instance.get(2) + 1;
			int day = instance.get(5);
			int hour = instance.get(11);
			int minute = instance.get(12);
			int second = instance.get(13);
			int nanos = 0;
			if (barr.Length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				nanos = barr[7] << 24;
				nanos |= barr[8] << 16;
				nanos |= barr[9] << 8;
				nanos |= barr[10] & 0xFF;
			}
			return new global::java.lang.StringBuffer().append(year).append("-").append(month).append("-").append(day).append(" ").append(hour).append(".").append(minute).append(".").append(second).append(".")
				.append(nanos)
				.toString();
		}
		
		/// <summary>
		/// Reads the bytes as wall time in c2's zone and returns that instant as a Date with its
		/// time of day kept; c2 is overwritten and nanos are ignored.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 16, 131, 104, 141, 139, 103, 38, 230, 69,
			204, 134, 139, 104, 108, 106, 109, 109, 109, 169,
			200, 237, 69
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::java.sql.Date toDate(global::java.sql.Connection c1, byte[] barr, global::java.util.Calendar c2)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			global::java.util.TimeZone.setDefault(c2.getTimeZone());
			c2.set(1, javaYear);
			c2.set(2, array[2] - 1);
			c2.set(5, array[3]);
			c2.set(11, array[4] - 1);
			c2.set(12, array[5] - 1);
			c2.set(13, array[6] - 1);
			c2.set(14, 0);
			// TimeZoneAdjust ends by making instance's zone the default again, which was the
			// default before c2's zone replaced it.
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, instance);
			long millis = instance.getTime().getTime();
			return new global::java.sql.Date(millis);
		}
		
		/// <summary>
		/// Same database-to-session conversion as toTimestamp(c, barr), returning a Date that keeps
		/// the time of day and drops any nanos.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 77, 131, 104, 141, 139, 103, 38, 198, 166,
			166, 200, 141, 143, 109, 112, 110, 113, 113, 113,
			173, 205, 142, 198
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::java.sql.Date toDate(global::java.sql.Connection c, byte[] barr)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c);
			global::java.util.Calendar sessCalendar = global::oracle.sql.TIMESTAMPLTZ.getSessCalendar(c);
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.TimeZone.setDefault(global::oracle.sql.TIMESTAMPLTZ.dbtz.getTimeZone());
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(1, javaYear);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(2, array[2] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(5, array[3]);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(11, array[4] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(12, array[5] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(13, array[6] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(14, 0);
			long millis;
			try
			{
				global::oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c, global::oracle.sql.TIMESTAMPLTZ.dbtz, sessCalendar);
				millis = sessCalendar.getTime().getTime();
			}
			finally
			{
				global::java.util.TimeZone.setDefault(@default);
			}
			return new global::java.sql.Date(millis);
		}
		
		/// <summary>
		/// Same database-to-session conversion as toTimestamp(c, barr), keeping only hour, minute
		/// and second from the session calendar; Time(int,int,int) places them on 1970-01-01.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 141, 131, 104, 141, 139, 103, 38, 198, 166,
			166, 200, 173, 143, 109, 112, 110, 113, 113, 209,
			173, 230, 71
		})]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static global::java.sql.Time toTime(global::java.sql.Connection c, byte[] barr)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c);
			global::java.util.Calendar sessCalendar = global::oracle.sql.TIMESTAMPLTZ.getSessCalendar(c);
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.TimeZone.setDefault(global::oracle.sql.TIMESTAMPLTZ.dbtz.getTimeZone());
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(1, javaYear);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(2, array[2] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(5, array[3]);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(11, array[4] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(12, array[5] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(13, array[6] - 1);
			try
			{
				global::oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c, global::oracle.sql.TIMESTAMPLTZ.dbtz, sessCalendar);
			}
			finally
			{
				global::java.util.TimeZone.setDefault(@default);
			}
			return new global::java.sql.Time(sessCalendar.get(11), sessCalendar.get(12), sessCalendar.get(13));
		}
		
		/// <summary>
		/// Reads the bytes as wall time in c2's zone and returns the hour, minute and second they
		/// have in the default zone; c2 is overwritten.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 79, 131, 104, 141, 139, 103, 38, 230, 69,
			204, 134, 139, 104, 108, 106, 109, 109, 205, 200,
			235, 70
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::java.sql.Time toTime(global::java.sql.Connection c1, byte[] barr, global::java.util.Calendar c2)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			global::java.util.TimeZone.setDefault(c2.getTimeZone());
			c2.set(1, javaYear);
			c2.set(2, array[2] - 1);
			c2.set(5, array[3]);
			c2.set(11, array[4] - 1);
			c2.set(12, array[5] - 1);
			c2.set(13, array[6] - 1);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, instance);
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return new global::java.sql.Time(instance.get(11), instance.get(12), instance.get(13));
		}
		
		/// <summary>
		/// Puts cal's zone offset in milliseconds into dstinfo for Custom ids and for zones
		/// ZONEIDMAP does not know that have no DST; unknown zones with DST throw SQLException, and
		/// known zones hand dstinfo to TIMEZONETAB.getLocalOffset. The return value is that call's
		/// result cast to byte, or 0 on the other paths.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			166, 206, 194, 114, 246, 69, 241, 69, 103, 136,
			109, 144, 211, 104, 167, 202
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		private static byte getZoneOffset(global::java.sql.Connection conn, global::java.util.Calendar cal, OffsetDST dstinfo)
		{
			int offset = 0;
			// C# == on strings compares contents, so this matches the id Custom exactly.
			if (cal.getTimeZone().getID() == "Custom")
			{
				dstinfo.setOFFSET(cal.getTimeZone().getRawOffset());
			}
			else
			{
				string zoneName = cal.getTimeZone().getID();
				int zoneId = global::oracle.sql.ZONEIDMAP.getID(zoneName);
				if (zoneId == global::oracle.sql.ZONEIDMAP.INV_ZONEID)
				{
					if (cal.getTimeZone().useDaylightTime())
					{
						throw new global::java.sql.SQLException("Timezone not supported");
					}
					dstinfo.setOFFSET(cal.getTimeZone().getRawOffset());
				}
				else
				{
					if (global::oracle.sql.TIMEZONETAB.checkID(zoneId))
					{
						global::oracle.sql.TIMEZONETAB.updateTable(conn, zoneId);
					}
					offset = (sbyte)global::oracle.sql.TIMEZONETAB.getLocalOffset(cal, zoneId, dstinfo);
				}
			}
			return (byte)offset;
		}
		
		/// <summary>
		/// A leading sign marks a numeric offset, which gets the GMT prefix so TimeZone.getTimeZone
		/// reads it as a fixed-offset zone, e.g. -07:00 becomes GMT-07:00; anything else is passed
		/// as a zone id, and java.util.TimeZone falls back to GMT for ids it does not know.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			166, 249, 136, 138, 221, 226, 69, 135
		})]
		private static global::java.util.Calendar getDbTzCalendar(string dbtzStr)
		{
			int firstChar = global::java.lang.String.instancehelper_charAt(dbtzStr, 0);
			string ID;
			if (firstChar == '+' || firstChar == '-')
			{
				ID = new global::java.lang.StringBuffer().append("GMT").append(dbtzStr).toString();
			}
			else
			{
				ID = dbtzStr;
			}
			global::java.util.TimeZone timeZone = global::java.util.TimeZone.getTimeZone(ID);
			return new global::java.util.GregorianCalendar(timeZone);
		}
		
		/// <summary>
		/// Encodes t through the obsolete overload: the time of day is pinned to 1900-01-01 in the
		/// default zone and moved into c2's zone.
		/// </summary>
		[Obsolete]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			56, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.sql.Time t, global::java.util.Calendar c2) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, t, c2))
		{
		}
		
		/// <summary>
		/// Holds the 11-byte default from initTimestampltz, 1970-01-01 00:00:00.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			23, 107
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ() : base(oracle.sql.TIMESTAMPLTZ.initTimestampltz())
		{
		}
		
		/// <summary>
		/// Encodes midnight of d's day in the default zone, moved into c2's zone.
		/// </summary>
		[Obsolete]
		[LineNumberTable(new byte[]
		{
			74, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.sql.Date d, global::java.util.Calendar c2) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, d, c2))
		{
		}
		
		/// <summary>
		/// Encodes t moved from the default zone into c2's zone; nanos decide between 7 and 11
		/// bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			92, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[Obsolete]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.sql.Timestamp t, global::java.util.Calendar c2) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, t, c2))
		{
		}
		
		/// <summary>
		/// Encodes the DATE moved from the default zone into c2's zone, always as 7 bytes.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			111, 110
		})]
		[Obsolete]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::oracle.sql.DATE date, global::java.util.Calendar c2) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, date, c2))
		{
		}
		
		/// <summary>
		/// Parses str with Timestamp.valueOf, then encodes it like the Timestamp constructor with a
		/// trailing Calendar.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 68, 110
		})]
		[Obsolete]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, string str, global::java.util.Calendar c2) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, str, c2))
		{
		}
		
		/// <summary>
		/// c2 supplies the zone t is read in and is overwritten; the stored fields are in the
		/// database zone.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 90, 110
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Time t) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, c2, t))
		{
		}
		
		/// <summary>
		/// Midnight of d's day in c2's zone is stored in the database zone; c2 is overwritten.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[]
		{
			160, 107, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Date d) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, c2, d))
		{
		}
		
		/// <summary>
		/// t is read in c2's zone and stored in the database zone with its nanos; c2 is
		/// overwritten.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 124, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.util.Calendar c2, global::java.sql.Timestamp t) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, c2, t))
		{
		}
		
		/// <summary>
		/// The DATE is loaded into c2 and shifted from c2's zone into the database zone; c2 is
		/// overwritten.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 142, 110
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.util.Calendar c2, global::oracle.sql.DATE date) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, c2, date))
		{
		}
		
		/// <summary>
		/// The string goes through the session calendar of c1, the same path as the string
		/// constructor without a Calendar.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			160, 160, 115
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[Obsolete]
		public TIMESTAMPLTZ(global::java.sql.Connection c1, global::java.util.Calendar c2, string str) : base(global::oracle.sql.TIMESTAMPLTZ.toBytes(c1, oracle.sql.TIMESTAMPLTZ.getSessCalendar(c1), str))
		{
		}
		
		/// <summary>
		/// Reads the bytes as wall time in c2's zone and wraps the default-zone instant in a DATE
		/// via java.sql.Date. Eleven slots are always allocated, so a 7-byte input simply leaves
		/// the nanos slots 0, while more than 11 bytes overrun the loop.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			161, 216, 139, 103, 38, 230, 69, 204, 134, 139,
			104, 108, 106, 109, 109, 173, 200, 140, 235, 70
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		public static global::oracle.sql.DATE toDATE(global::java.sql.Connection c1, byte[] barr, global::java.util.Calendar c2)
		{
			int[] array = new int[global::oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.Calendar instance = global::java.util.Calendar.getInstance();
			global::java.util.TimeZone.setDefault(c2.getTimeZone());
			c2.set(1, javaYear);
			c2.set(2, array[2] - 1);
			c2.set(5, array[3]);
			c2.set(11, array[4] - 1);
			c2.set(12, array[5] - 1);
			c2.set(13, array[6] - 1);
			oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c1, c2, instance);
			long millis = instance.getTime().getTime();
			global::java.util.TimeZone.setDefault(instance.getTimeZone());
			return new global::oracle.sql.DATE(new global::java.sql.Date(millis));
		}
		
		[LineNumberTable(699)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual byte[] toBytes()
		{
			return this.getBytes();
		}
		
		/// <summary>
		/// Same database-to-session conversion as toTimestamp(c, barr), with the instant wrapped in
		/// an oracle.sql.DATE through java.sql.Date; milliseconds are not cleared on dbtz before
		/// the shift.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[]
		{
			164, 31, 131, 104, 141, 139, 103, 38, 198, 166,
			166, 200, 141, 143, 109, 112, 110, 113, 113, 177,
			205, 142, 230, 70
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		public static global::oracle.sql.DATE toDATE(global::java.sql.Connection c, byte[] barr)
		{
			int length = barr.Length;
			int[] array;
			if (length == oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ)
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ];
			}
			else
			{
				array = new int[oracle.sql.TIMESTAMPLTZ.SIZE_TIMESTAMPLTZ_NOFRAC];
			}
			for (int i = 0; i < barr.Length; i++)
			{
				array[i] = barr[i];
			}
			global::java.util.TimeZone @default = global::java.util.TimeZone.getDefault();
			global::oracle.sql.TIMESTAMPLTZ.getDbTimeZone(c);
			global::java.util.Calendar sessCalendar = global::oracle.sql.TIMESTAMPLTZ.getSessCalendar(c);
			int javaYear = global::oracle.sql.TIMESTAMPLTZ.getJavaYear(array[0], array[1]);
			global::java.util.TimeZone.setDefault(global::oracle.sql.TIMESTAMPLTZ.dbtz.getTimeZone());
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(1, javaYear);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(2, array[2] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(5, array[3]);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(11, array[4] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(12, array[5] - 1);
			global::oracle.sql.TIMESTAMPLTZ.dbtz.set(13, array[6] - 1);
			long millis;
			try
			{
				global::oracle.sql.TIMESTAMPLTZ.TimeZoneAdjust(c, global::oracle.sql.TIMESTAMPLTZ.dbtz, sessCalendar);
				millis = sessCalendar.getTime().getTime();
			}
			finally
			{
				global::java.util.TimeZone.setDefault(@default);
			}
			return new global::oracle.sql.DATE(new global::java.sql.Date(millis));
		}
		
		/// <summary>
		/// Formats this value through the database-to-session conversion.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(1518)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual string stringValue(global::java.sql.Connection c)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toString(c, this.getBytes());
		}
		
		/// <summary>
		/// Formats this value reading its bytes in c2's zone; c2 is overwritten.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(1533)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual string stringValue(global::java.sql.Connection c1, global::java.util.Calendar c2)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toString(c1, this.getBytes(), c2);
		}
		
		/// <summary>
		/// Returns this value read in c2's zone as a Date; c2 is overwritten.
		/// </summary>
		[LineNumberTable(1548)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual global::java.sql.Date dateValue(global::java.sql.Connection c1, global::java.util.Calendar c2)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toDate(c1, this.getBytes(), c2);
		}
		
		/// <summary>
		/// Returns this value's time of day read in c2's zone and seen in the default zone; c2 is
		/// overwritten.
		/// </summary>
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(1584)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual global::java.sql.Time timeValue(global::java.sql.Connection c1, global::java.util.Calendar c2)
		{
			return global::oracle.sql.TIMESTAMPLTZ.toTime(c1, this.getBytes(), c2);
		}
		
		[LineNumberTable(1624)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override object toJdbc()
		{
			return this.timestampValue();
		}
		
		/// <summary>
		/// The array has length i and every element starts null.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165, 241, 135
		})]
		public override object makeJdbcArray(int i)
		{
			return new global::java.sql.Timestamp[i];
		}
		
		/// <summary>
		/// Compares class names exactly, so only these four types qualify and their subclasses do
		/// not.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			165, 255, 223, 41, 130
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override bool isConvertibleTo(global::java.lang.Class c)
		{
			return global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Date") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Time") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.sql.Timestamp") == 0 || global::java.lang.String.instancehelper_compareTo(c.getName(), "java.lang.String") == 0;
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void dvt()
		{
		}
		
		/// <summary>
		/// Eleven bytes: the seven date-time bytes plus four big-endian nanosecond bytes.
		/// </summary>
		private static int SIZE_TIMESTAMPLTZ;
		
		/// <summary>
		/// Seven bytes; the encoders use it whenever nanos are 0 and always for Date, Time and DATE
		/// input.
		/// </summary>
		private static int SIZE_TIMESTAMPLTZ_NOFRAC;
		
		private static int SIZE_DATE;
		
		/// <summary>
		/// Century byte for the default and time-only values; 119 - 100 gives century 19.
		/// </summary>
		private static int CENTURY_DEFAULT;
		
		/// <summary>
		/// Time-only values use DECADE_DEFAULT % 100 as the year in century, so 100 gives 0 and the
		/// year 1900.
		/// </summary>
		private static int DECADE_DEFAULT;
		
		private static int MONTH_DEFAULT;
		
		private static int DAY_DEFAULT;
		
		/// <summary>
		/// Year byte of the no-argument default; 170 - 100 = 70, which with CENTURY_DEFAULT gives
		/// 1970.
		/// </summary>
		private static int DECADE_INIT;
		
		private static int HOUR_MILLISECOND;
		
		private static int MINUTE_MILLISECOND;
		
		private static int JAVA_YEAR;
		
		private static int JAVA_MONTH;
		
		private static int JAVA_DATE;
		
		/// <summary>
		/// Guarded by the class lock in getDbTimeZone and never reset here.
		/// </summary>
		private static bool cached;
		
		/// <summary>
		/// Calendar in the zone DBTIMEZONE reported; each conversion that uses it overwrites its
		/// fields, so its contents after a call are that call's converted value.
		/// </summary>
		private static global::java.util.Calendar dbtz;
	}
}
