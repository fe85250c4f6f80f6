/*
 * Converts fixed-width timestamp values with a local time zone, held in the statement's row
 * buffer, into Java date and time objects. Each date/time getter checks the entry's indicator and
 * decodes the stored fields into the connection's database-time-zone calendar. It then calls
 * TimeZoneAdjust to carry that wall-clock time into a calendar for the session time zone, and that
 * calendar's instant becomes the result. TimeZoneAdjust relies on getZoneOffset and the zone
 * tables, updating a zone's table through the connection when checkID says to. initForDataAccess
 * fixes the per-entry width every getter uses to locate its bytes, and the object getters return
 * the raw bytes wrapped without zone conversion.
 */
namespace oracle.jdbc.driver
{
    using IKVM.Attributes;
    using IKVM.Runtime;
    using java.lang;
    using java.sql;
    using java.util;
    using oracle.sql;
    using System.Runtime.CompilerServices;

    internal class TimestampltzAccessor : DateTimeCommonAccessor
    {
        /// <summary>
        /// Sentinel zone number, set to -1 by the static constructor; ZONEIDMAP.getID results are
        /// compared against it to reject unknown zone IDs.
        /// </summary>
        internal static int INV_ZONEID;

        [MethodImpl(MethodImplOptions.NoInlining), SpecialName]
        public static new void RunClassInit()
        {
        }

        [MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 159, 134, 70, 104, 115, 106 })]
        internal TimestampltzAccessor(OracleStatement stmt, int maxLength, short form, int externalType, bool isOutBind)
        {
            // Binds use the 0xe7 code for both types and take their entry width from maxLength
            // through initForDataAccess.
            this.init(stmt, 0xe7, 0xe7, form, isOutBind);
            this.initForDataAccess(externalType, maxLength, null);
        }

        [MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 159, 132, 70, 104, 115, 153, 105 })]
        internal TimestampltzAccessor(OracleStatement stmt, int maxLength, bool nullable, int flags, int precision, int scale, int contflag, int totalElements, short form)
        {
            this.init(stmt, 0xe7, 0xe7, form, false);
            // The describe path records column metadata first, then sizes entries with
            // externalType 0, which leaves the external type as it stands.
            this.initForDescribe(0xe7, maxLength, nullable, flags, precision, scale, contflag, totalElements, form, null);
            this.initForDataAccess(0, maxLength, null);
        }

        /// <summary>
        /// Moves the wall-clock time in prcvCalendar into jdbcCalendar's zone: it removes the
        /// source offset, adds the target offset, then copies year through millisecond into
        /// jdbcCalendar. prcvCalendar is changed in place. When the zone IDs are equal, only the
        /// custom-offset block and the final copy can apply.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 
            160, 251, 108, 172, 140, 166, 138, 167, 112, 159, 0, 223, 4, 239, 69, 136, 
            105, 144, 105, 210, 202, 112, 223, 0, 255, 51, 69, 109, 109, 162, 166, 102, 
            170, 102, 131, 111, 222, 105, 105, 104, 106, 106, 106, 170, 105, 105, 104, 106, 
            106, 106, 106
        })]
        internal virtual void TimeZoneAdjust(Calendar prcvCalendar, Calendar jdbcCalendar)
        {
            string prcvZoneId = prcvCalendar.getTimeZone().getID();
            string jdbcZoneId = jdbcCalendar.getTimeZone().getID();
            if (!jdbcZoneId.Equals(prcvZoneId))
            {
                OffsetDST dst = new OffsetDST();
                // Only the OFFSET part of the filled OffsetDST is used here; the byte that
                // getZoneOffset returns is ignored.
                this.getZoneOffset(prcvCalendar, dst);
                int offset = dst.getOFFSET();
                // The offset is split into whole hours and leftover minutes, and integer division
                // truncates toward zero, so a negative offset gives hours and minutes of the same
                // sign. With ONE_HOUR and ONE_MINUTE in the offset's unit, an offset of 5 h 30 min
                // becomes -5 hours, then -30 minutes.
                prcvCalendar.add(11, -offset / ONE_HOUR);
                prcvCalendar.add(12, -((offset % ONE_HOUR) / ONE_MINUTE));
                int jdbcOffset = 0;
                // An ID of "Custom", or "GMT" followed by more characters, carries a fixed raw
                // offset and skips the zone tables; plain "GMT" has length 3 and goes through the
                // lookup.
                if (jdbcZoneId.Equals("Custom") || (jdbcZoneId.StartsWith("GMT", System.StringComparison.Ordinal) && (jdbcZoneId.Length > 3)))
                {
                    jdbcOffset = jdbcCalendar.getTimeZone().getRawOffset();
                }
                else
                {
                    int zoneNumber = ZONEIDMAP.getID(jdbcZoneId);
                    // An ID unknown to ZONEIDMAP yields INV_ZONEID and fails the conversion.
                    if (zoneNumber == INV_ZONEID)
                    {
                        throw new SQLException("Timezone not supported");
                    }
                    // When checkID returns true, the table is updated for this zone through the
                    // statement's connection before getOffset is asked for the offset.
                    if (TIMEZONETAB.checkID(zoneNumber))
                    {
                        TIMEZONETAB.updateTable(this.statement.connection, zoneNumber);
                    }
                    // The target offset is taken at prcvCalendar's current fields, which by now
                    // have had the source offset removed.
                    jdbcOffset = TIMEZONETAB.getOffset(prcvCalendar, zoneNumber);
                }
                prcvCalendar.add(11, jdbcOffset / ONE_HOUR);
                prcvCalendar.add(12, (jdbcOffset % ONE_HOUR) / ONE_MINUTE);
            }
            // When both zones are custom fixed offsets of the same kind, the calendar is shifted
            // by jdbcRaw minus prcvRaw. Traced: prcv 3 h and jdbc 1 h gives 2 h, negated to -2 h;
            // prcv 1 h and jdbc 3 h gives -2 h, made positive to +2 h; equal offsets give 0.
            if ((jdbcZoneId.Equals("Custom") && prcvZoneId.Equals("Custom")) || ((jdbcZoneId.StartsWith("GMT", System.StringComparison.Ordinal) && (jdbcZoneId.Length > 3)) && (prcvZoneId.StartsWith("GMT", System.StringComparison.Ordinal) && (prcvZoneId.Length > 3))))
            {
                int prcvRawOffset = prcvCalendar.getTimeZone().getRawOffset();
                int jdbcRawOffset = jdbcCalendar.getTimeZone().getRawOffset();
                int difference = 0;
                if (prcvRawOffset != jdbcRawOffset)
                {
                    difference = prcvRawOffset - jdbcRawOffset;
                    difference = (difference <= 0) ? -difference : difference;
                }
                if (prcvRawOffset > jdbcRawOffset)
                {
                    difference = -difference;
                }
                prcvCalendar.add(11, difference / ONE_HOUR);
                prcvCalendar.add(12, (difference % ONE_HOUR) / ONE_MINUTE);
            }
            // Field numbers follow java.util.Calendar: 1 YEAR, 2 MONTH, 5 DAY_OF_MONTH, 11
            // HOUR_OF_DAY, 12 MINUTE, 13 SECOND, 14 MILLISECOND. Copying fields rather than the
            // instant gives jdbcCalendar the adjusted wall-clock time in its own zone.
            int year = prcvCalendar.get(1);
            int month = prcvCalendar.get(2);
            int day = prcvCalendar.get(5);
            int hour = prcvCalendar.get(11);
            int minute = prcvCalendar.get(12);
            int second = prcvCalendar.get(13);
            int millisecond = prcvCalendar.get(14);
            jdbcCalendar.set(1, year);
            jdbcCalendar.set(2, month);
            jdbcCalendar.set(5, day);
            jdbcCalendar.set(11, hour);
            jdbcCalendar.set(12, minute);
            jdbcCalendar.set(13, second);
            jdbcCalendar.set(14, millisecond);
        }

        /// <summary>
        /// Returns the stored bytes of one entry unchanged as a TIMESTAMPLTZ, or null when the
        /// entry's indicator slot is -1.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 160, 215, 130, 232, 69, 231, 71, 146, 112, 112, 135, 143, 167 }), Throws(new string[] { "java.sql.SQLException" })]
        internal override TIMESTAMPLTZ getTIMESTAMPLTZ(int columnIndex)
        {
            TIMESTAMPLTZ timestampltz = null;
            if (this.rowSpaceIndicator == null)
            {
                // Error 0x15 is raised when no row indicators have been allocated.
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + columnIndex] != -1)
            {
                // The length slot gives how many bytes were stored. Each entry starts byteLength
                // bytes per index past the base this.columnIndex, so with byteLength 11 and base
                // 0, index 2 starts at byte 22.
                int length = this.rowSpaceIndicator[this.lengthIndex + columnIndex];
                int srcOffset = this.columnIndex + (this.byteLength * columnIndex);
                byte[] dst = new byte[length];
                ByteCodeHelper.arraycopy_primitive_1(this.rowSpaceByte, srcOffset, dst, 0, length);
                timestampltz = new TIMESTAMPLTZ(dst);
            }
            return timestampltz;
        }

        /// <summary>
        /// Finds the zone offset at calendar's current fields. Custom and "GMT"-prefixed IDs put
        /// their raw offset in offsetDST and return 0. Named zones are resolved through ZONEIDMAP
        /// and TIMEZONETAB, and the result of getLocalOffset, narrowed to a signed byte, is
        /// returned.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 161, 86, 162, 172, 254, 69, 243, 70, 135, 104, 144, 104, 209, 170 }), Throws(new string[] { "java.sql.SQLException" })]
        internal virtual byte getZoneOffset(Calendar calendar, OffsetDST offsetDST)
        {
            int zoneOffset = 0;
            string zoneId = calendar.getTimeZone().getID();
            if ("Custom".Equals(zoneId) || (zoneId.StartsWith("GMT", System.StringComparison.Ordinal) && (zoneId.Length > 3)))
            {
                offsetDST.setOFFSET(calendar.getTimeZone().getRawOffset());
            }
            else
            {
                int zoneNumber = ZONEIDMAP.getID(zoneId);
                if (zoneNumber == INV_ZONEID)
                {
                    throw new SQLException("Timezone not supported");
                }
                if (TIMEZONETAB.checkID(zoneNumber))
                {
                    TIMEZONETAB.updateTable(this.statement.connection, zoneNumber);
                }
                zoneOffset = (sbyte) TIMEZONETAB.getLocalOffset(calendar, zoneNumber, offsetDST);
            }
            return (byte) zoneOffset;
        }

        [Throws(new string[] { "java.sql.SQLException" })]
        internal override void initForDataAccess(int externalType, int forceSize, string classNameForCursors)
        {
            if (externalType != 0)
            {
                this.externalType = externalType;
            }
            // Entries are 11 bytes unless forceSize lies between 1 and 10: forceSize 7 gives 7,
            // while 0 or 20 keeps 11. byteLength, the per-entry stride in rowSpaceByte, takes the
            // same value.
            this.internalTypeMaxLength = 11;
            if ((forceSize > 0) && (forceSize < this.internalTypeMaxLength))
            {
                this.internalTypeMaxLength = forceSize;
            }
            this.byteLength = this.internalTypeMaxLength;
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 
            14, 232, 69, 231, 71, 114, 162, 209, 145, 131, 176, 140, 135, 135, 113, 145, 
            191, 3, 105, 111, 111, 112, 112, 112, 169, 168, 137, 107, 105, 106, 106, 106, 
            131, 134, 170
        }), Throws(new string[] { "java.sql.SQLException" })]
        internal override string getString(int columnIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + columnIndex] == -1)
            {
                return null;
            }
            // The stored fields are read in the database time zone and converted into a calendar
            // for the session time zone; a session zone that is not set raises an error instead of
            // falling back to another zone.
            Calendar dbTzCalendar = this.statement.connection.getDbTzCalendar();
            string sessionTimeZone = this.statement.connection.getSessionTimeZone();
            if (sessionTimeZone == null)
            {
                throw new SQLException("Session Time Zone not set!");
            }
            TimeZone defaultTimeZone = this.statement.getDefaultTimeZone();
            // Setting the ID changes the TimeZone object returned by getDefaultTimeZone before the
            // session calendar is built from it.
            defaultTimeZone.setID(sessionTimeZone);
            Calendar sessionCalendar = Calendar.getInstance(defaultTimeZone);
            int offset = this.columnIndex + (this.byteLength * columnIndex);
            int length = this.rowSpaceIndicator[this.lengthIndex + columnIndex];
            // The first two bytes hold the century and the year of the century, each offset by
            // 100: bytes 120 and 124 give (20 * 100) + 24 = 2024.
            int year = ((this.rowSpaceByte[0 + offset] - 100) * 100) + (this.rowSpaceByte[1 + offset] - 100);
            dbTzCalendar.set(1, year);
            dbTzCalendar.set(2, this.oracleMonth(offset));
            dbTzCalendar.set(5, this.oracleDay(offset));
            dbTzCalendar.set(11, this.oracleHour(offset));
            dbTzCalendar.set(12, this.oracleMin(offset));
            dbTzCalendar.set(13, this.oracleSec(offset));
            // Milliseconds are cleared so only the stored seconds feed the conversion; sub-second
            // digits come from oracleNanos afterwards.
            dbTzCalendar.set(14, 0);
            this.TimeZoneAdjust(dbTzCalendar, sessionCalendar);
            year = sessionCalendar.get(1);
            // Calendar MONTH is zero-based, so 1 is added for display; the other fields are used
            // as read.
            int month = sessionCalendar.get(2) + 1;
            int day = sessionCalendar.get(5);
            int hour = sessionCalendar.get(11);
            int minute = sessionCalendar.get(12);
            int second = sessionCalendar.get(13);
            int nanos = 0;
            // Only a full 11-byte value carries fractional seconds; shorter values report 0
            // nanoseconds.
            if (length == 11)
            {
                nanos = this.oracleNanos(offset);
            }
            // The text is built without zero padding and with dots between the time parts, so
            // March 5, 2024 at 09:07:02 with no fraction gives 2024-3-5 9.7.2.0.
            return new StringBuffer().append(year).append("-").append(month).append("-").append(day).append(" ").append(hour).append(".").append(minute).append(".").append(second).append(".").append(nanos).toString();
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 
            86, 232, 69, 231, 71, 114, 162, 209, 145, 131, 176, 140, 135, 135, 113, 191, 
            3, 105, 111, 111, 112, 112, 112, 169, 136, 141
        }), Throws(new string[] { "java.sql.SQLException" })]
        internal override java.sql.Date getDate(int columnIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + columnIndex] == -1)
            {
                return null;
            }
            Calendar dbTzCalendar = this.statement.connection.getDbTzCalendar();
            string sessionTimeZone = this.statement.connection.getSessionTimeZone();
            if (sessionTimeZone == null)
            {
                throw new SQLException("Session Time Zone not set!");
            }
            TimeZone defaultTimeZone = this.statement.getDefaultTimeZone();
            defaultTimeZone.setID(sessionTimeZone);
            Calendar sessionCalendar = Calendar.getInstance(defaultTimeZone);
            int offset = this.columnIndex + (this.byteLength * columnIndex);
            int year = ((this.rowSpaceByte[0 + offset] - 100) * 100) + (this.rowSpaceByte[1 + offset] - 100);
            dbTzCalendar.set(1, year);
            dbTzCalendar.set(2, this.oracleMonth(offset));
            dbTzCalendar.set(5, this.oracleDay(offset));
            dbTzCalendar.set(11, this.oracleHour(offset));
            dbTzCalendar.set(12, this.oracleMin(offset));
            dbTzCalendar.set(13, this.oracleSec(offset));
            dbTzCalendar.set(14, 0);
            this.TimeZoneAdjust(dbTzCalendar, sessionCalendar);
            // The date is built from the adjusted session calendar's instant in milliseconds since
            // the epoch, time of day included.
            long time = sessionCalendar.getTime().getTime();
            return new java.sql.Date(time);
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 
            160, 78, 232, 69, 231, 70, 114, 162, 209, 145, 131, 176, 140, 135, 135, 113, 
            191, 3, 105, 111, 111, 112, 112, 112, 169, 136, 141
        }), Throws(new string[] { "java.sql.SQLException" })]
        internal override Time getTime(int columnIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + columnIndex] == -1)
            {
                return null;
            }
            Calendar dbTzCalendar = this.statement.connection.getDbTzCalendar();
            string sessionTimeZone = this.statement.connection.getSessionTimeZone();
            if (sessionTimeZone == null)
            {
                throw new SQLException("Session Time Zone not set!");
            }
            TimeZone defaultTimeZone = this.statement.getDefaultTimeZone();
            defaultTimeZone.setID(sessionTimeZone);
            Calendar sessionCalendar = Calendar.getInstance(defaultTimeZone);
            int offset = this.columnIndex + (this.byteLength * columnIndex);
            int year = ((this.rowSpaceByte[0 + offset] - 100) * 100) + (this.rowSpaceByte[1 + offset] - 100);
            dbTzCalendar.set(1, year);
            dbTzCalendar.set(2, this.oracleMonth(offset));
            dbTzCalendar.set(5, this.oracleDay(offset));
            dbTzCalendar.set(11, this.oracleHour(offset));
            dbTzCalendar.set(12, this.oracleMin(offset));
            dbTzCalendar.set(13, this.oracleSec(offset));
            dbTzCalendar.set(14, 0);
            this.TimeZoneAdjust(dbTzCalendar, sessionCalendar);
            // As in getDate, the result carries the full adjusted instant, date part included.
            long time = sessionCalendar.getTime().getTime();
            return new Time(time);
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 
            160, 133, 232, 69, 231, 71, 114, 162, 209, 145, 131, 176, 140, 135, 135, 113, 
            145, 191, 3, 105, 111, 111, 112, 112, 112, 169, 136, 109, 137, 134, 175
        }), Throws(new string[] { "java.sql.SQLException" })]
        internal override Timestamp getTimestamp(int columnIndex)
        {
            if (this.rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(0x15);
            }
            if (this.rowSpaceIndicator[this.indicatorIndex + columnIndex] == -1)
            {
                return null;
            }
            Calendar dbTzCalendar = this.statement.connection.getDbTzCalendar();
            string sessionTimeZone = this.statement.connection.getSessionTimeZone();
            if (sessionTimeZone == null)
            {
                throw new SQLException("Session Time Zone not set!");
            }
            TimeZone defaultTimeZone = this.statement.getDefaultTimeZone();
            defaultTimeZone.setID(sessionTimeZone);
            Calendar sessionCalendar = Calendar.getInstance(defaultTimeZone);
            int offset = this.columnIndex + (this.byteLength * columnIndex);
            int length = this.rowSpaceIndicator[this.lengthIndex + columnIndex];
            int year = ((this.rowSpaceByte[0 + offset] - 100) * 100) + (this.rowSpaceByte[1 + offset] - 100);
            dbTzCalendar.set(1, year);
            dbTzCalendar.set(2, this.oracleMonth(offset));
            dbTzCalendar.set(5, this.oracleDay(offset));
            dbTzCalendar.set(11, this.oracleHour(offset));
            dbTzCalendar.set(12, this.oracleMin(offset));
            dbTzCalendar.set(13, this.oracleSec(offset));
            dbTzCalendar.set(14, 0);
            this.TimeZoneAdjust(dbTzCalendar, sessionCalendar);
            long time = sessionCalendar.getTime().getTime();
            Timestamp timestamp = new Timestamp(time);
            // setNanos replaces the fractional second of the millisecond-based instant, whose
            // milliseconds were cleared above, so values shorter than 11 bytes keep a zero
            // fraction.
            if (length == 11)
            {
                timestamp.setNanos(this.oracleNanos(offset));
            }
            return timestamp;
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(0x137), Throws(new string[] { "java.sql.SQLException" })]
        internal override object getObject(int columnIndex)
        {
            // Returns the raw TIMESTAMPLTZ without any time-zone conversion.
            return this.getTIMESTAMPLTZ(columnIndex);
        }

        [LineNumberTable(0x13d), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[] { "java.sql.SQLException" })]
        internal override Datum getOracleObject(int columnIndex)
        {
            return this.getTIMESTAMPLTZ(columnIndex);
        }

        [LineNumberTable(0x143), Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining)]
        internal override object getObject(int columnIndex, Map map)
        {
            // The type map is not consulted; the result matches that of getObject(int).
            return this.getTIMESTAMPLTZ(columnIndex);
        }

        static TimestampltzAccessor()
        {
            // The base class is initialised before INV_ZONEID is assigned.
            DateTimeCommonAccessor.RunClassInit();
            INV_ZONEID = -1;
        }
    }
}
