/*
 * Decodes fixed-size per-row byte records into a date and time of day, a nanosecond count and a
 * time zone, and returns them as an oracle.sql.TIMESTAMPTZ, a formatted string, or a java.sql
 * Date, Time or Timestamp. A constructor first calls init and then initForDataAccess, which sets
 * byteLength, the stride between rows. Every getter finds its row at columnIndex + byteLength *
 * row and reads the null flag at rowSpaceIndicator[indicatorIndex + row]. The zone bytes hold
 * either an hour and minute offset or a region id, selected by REGIONIDBIT. The calendar-based
 * getters share one decode, shift and DST-correction sequence.
 */
namespace oracle.jdbc.driver {
    using System;
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    
    
    /// <summary>
    /// Row data lives in the shared rowSpaceByte array inherited from the base accessor; an
    /// indicator value of -1 marks a SQL NULL row, and each getter returns null for it.
    /// </summary>
    internal class TimestamptzAccessor : oracle.jdbc.driver.DateTimeCommonAccessor {
        
        /// <summary>
        /// Full size of one stored value in bytes. getTIMESTAMPTZ always returns this many bytes,
        /// copying only byteLength of them when byteLength was clamped lower.
        /// </summary>
        internal const int maxLength = 13;
        
        /// <summary>
        /// Bias subtracted from the first zone byte in the offset case; a stored 25 gives an offset
        /// of +5 hours and a stored 15 gives -5.
        /// </summary>
        internal static int OFFSET_HOUR = 20;
        
        /// <summary>
        /// Bias subtracted from the second zone byte in the offset case; a stored 90 gives +30
        /// minutes and a stored 60 gives 0.
        /// </summary>
        internal static int OFFSET_MINUTE = 60;
        
        /// <summary>
        /// When this bit is set in the first zone byte, the two zone bytes carry a region id split
        /// across them rather than an hour and minute offset. The getters cast it to sbyte before
        /// masking.
        /// </summary>
        internal static byte REGIONIDBIT = ((byte)(128));
        
        /// <summary>
        /// Runs the base class's dwz before any member of this class is first used.
        /// </summary>
        static TimestamptzAccessor() {
            oracle.jdbc.driver.DateTimeCommonAccessor.dwz();
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [SpecialName]
        public static void dxx() {
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    159,
                    134,
                    102,
                    104,
                    115,
                    106})]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        internal TimestamptzAccessor(oracle.jdbc.driver.OracleStatement stmt, int maxLen, short form, int extType, bool forBind) : 
                base() {
            int formValue = form;
            int bindFlag = forBind ? 1 : 0;
            // Both the internal and the external type code are 181; forBind is passed through as a
            // bool.
            this.init(stmt, 181, 181, ((short)(formValue)), bindFlag != 0);
            // Must follow init: it fixes byteLength, which every getter uses as the row stride.
            this.initForDataAccess(extType, maxLen, null);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    159,
                    132,
                    102,
                    104,
                    115,
                    153,
                    105})]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        internal TimestamptzAccessor(oracle.jdbc.driver.OracleStatement stmt, int maxLen, bool nullable, int flags, int precision, int scale, int contFlag, int totalElems, short form) : 
                base() {
            int formValue = form;
            int nullableFlag = nullable ? 1 : 0;
            // This path is never a bind, so false is passed regardless of the caller.
            this.init(stmt, 181, 181, ((short)(formValue)), false);
            // Describe metadata is recorded before the data-access sizing below.
            this.initForDescribe(181, maxLen, nullableFlag != 0, flags, precision, scale, contFlag, totalElems, ((short)(formValue)), null);
            // Passing 0 as extType leaves whatever externalType init or initForDescribe produced
            // unchanged.
            this.initForDataAccess(0, maxLen, null);
        }
        
        [Throws(new string[] {
                "java.sql.SQLException"})]
        internal override void initForDataAccess(int extType, int maxLen, string typeName) {
            // Zero means "keep the current external type", so only a nonzero value overrides it.
            if ((extType != 0)) {
                externalType = extType;
            }
            internalTypeMaxLength = maxLength;
            // The stored size can only shrink: maxLen 11 gives 11, while maxLen 0, negative, or 20
            // leaves 13.
            if (((maxLen > 0) 
                        && (maxLen < internalTypeMaxLength))) {
                internalTypeMaxLength = maxLen;
            }
            // byteLength equals the clamped size and is both the row stride and the count copied
            // by getTIMESTAMPTZ. typeName is not used.
            byteLength = internalTypeMaxLength;
        }
        
        /// <summary>
        /// Takes the low 7 bits of the first zone byte and moves them to bits 6 to 12 of the region
        /// id. For byte 129, (129 &amp; 127) &lt;&lt; 6 = 64.
        /// </summary>
        internal static int getHighOrderbits(int value) {
            return ((int)(((value & 127) << 6)));
        }
        
        /// <summary>
        /// Takes the top 6 bits of the second zone byte as bits 0 to 5 of the region id. For byte
        /// 12, (12 &amp; 252) &gt;&gt; 2 = 3, so with the previous example the id is 64 + 3 = 67.
        /// </summary>
        internal static int getLowOrderbits(int value) {
            return ((int)(((value & 252) >> 2)));
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    161,
                    159,
                    130,
                    232,
                    69,
                    231,
                    71,
                    146,
                    112,
                    136,
                    144,
                    167})]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        internal override oracle.sql.TIMESTAMPTZ getTIMESTAMPTZ(int currentRow) {
            oracle.sql.TIMESTAMPTZ result = null;
            // If no indicator array is present, DatabaseError.throwSqlException is called before
            // the array is indexed.
            if ((this.rowSpaceIndicator == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(21);
            }
            // Any indicator other than -1 counts as a non-null value.
            if ((this.rowSpaceIndicator[(this.indicatorIndex + currentRow)] != -1)) {
                int offset = (this.columnIndex + (this.byteLength * currentRow));
                // A fresh array per call, so the returned TIMESTAMPTZ does not share rowSpaceByte.
                byte[] bytes = new byte[maxLength];
                // If byteLength was clamped below 13, the trailing bytes of the buffer stay zero.
                Array.Copy(this.rowSpaceByte, offset, bytes, 0, this.byteLength);
                result = new oracle.sql.TIMESTAMPTZ(bytes);
            }
            return result;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    15,
                    232,
                    69,
                    231,
                    71,
                    114,
                    130,
                    176,
                    130,
                    144,
                    109,
                    175,
                    104,
                    145,
                    206,
                    110,
                    143,
                    191,
                    8,
                    104,
                    137,
                    191,
                    1,
                    106,
                    111,
                    111,
                    112,
                    112,
                    112,
                    138,
                    147,
                    138,
                    112,
                    254,
                    77,
                    136,
                    244,
                    78,
                    136,
                    240,
                    74,
                    205,
                    118,
                    214,
                    138,
                    108,
                    106,
                    107,
                    107,
                    107,
                    137})]
        internal override string getString(int currentRow) {
            // Same indicator precondition as getTIMESTAMPTZ.
            if ((this.rowSpaceIndicator == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(21);
            }
            if ((this.rowSpaceIndicator[(this.indicatorIndex + currentRow)] == -1)) {
                return null;
            }
            int offset = (this.columnIndex + (this.byteLength * currentRow));
            // Stays 0 in the offset case; it is read again below only when the region bit is set.
            int regionId = 0;
            string zoneName;
            if ((((this.oracleTZ1(offset) & ((sbyte)(REGIONIDBIT))) 
                        != 0))) {
                // Rebuilds the 13-bit region id from both zone bytes, as traced in
                // getHighOrderbits and getLowOrderbits.
                regionId = oracle.jdbc.driver.TimestamptzAccessor.getHighOrderbits(this.oracleTZ1(offset));
                regionId = (regionId 
                            + oracle.jdbc.driver.TimestamptzAccessor.getLowOrderbits(this.oracleTZ2(offset)));
                // When checkID returns true, TIMEZONETAB is refreshed for this id over the
                // statement's connection before getRegion and getOffset use it.
                if (oracle.sql.TIMEZONETAB.checkID(regionId)) {
                    oracle.sql.TIMEZONETAB.updateTable(this.statement.connection, regionId);
                }
                // The region name both selects the calendar's zone and is appended to the returned
                // text.
                zoneName = java.lang.String.newhelper(oracle.sql.ZONEIDMAP.getRegion(regionId));
            }
            else {
                int tzHour = (this.oracleTZ1(offset) - OFFSET_HOUR);
                int tzMinute = (this.oracleTZ2(offset) - OFFSET_MINUTE);
                // The zone text is the two signed offsets joined by a colon, with no padding:
                // bytes 25 and 90 give "5:30", and bytes 15 and 60 give "-5:0".
                zoneName = java.lang.String.newhelper(new java.lang.StringBuffer().append(tzHour).append(":").append(tzMinute).toString());
            }
            // Unlike getDate, getTime and getTimestamp, the calendar here uses the zone named by
            // the row itself rather than the statement's default zone.
            java.util.TimeZone zone = java.util.TimeZone.getTimeZone(zoneName);
            java.util.Calendar calendar = java.util.Calendar.getInstance(zone);
            // Century and year-of-century are each stored biased by 100: bytes 120 and 124 give 20
            // * 100 + 24 = 2024.
            int year = (((this.rowSpaceByte[(0 + offset)] - 100) * 100) 
                        + (this.rowSpaceByte[(1 + offset)] - 100));
            // The java.util.Calendar field constants used are YEAR(1), MONTH(2), DAY_OF_MONTH(5),
            // HOUR_OF_DAY(11), MINUTE(12), SECOND(13) and MILLISECOND(14). Milliseconds are zeroed
            // because nanoseconds are read separately.
            calendar.set(1, year);
            calendar.set(2, this.oracleMonth(offset));
            calendar.set(5, this.oracleDay(offset));
            calendar.set(11, this.oracleHour(offset));
            calendar.set(12, this.oracleMin(offset));
            calendar.set(13, this.oracleSec(offset));
            calendar.set(14, 0);
            if ((((this.oracleTZ1(offset) & ((sbyte)(REGIONIDBIT))) 
                        != 0))) {
                // getOffset takes the calendar still holding the stored fields, so the offset is
                // looked up for that moment.
                int tzOffset = oracle.sql.TIMEZONETAB.getOffset(calendar, regionId);
                // Compares the zone's DST state at the stored moment with its state after applying
                // the offset. On entering DST the savings are subtracted, on leaving they are
                // added, and otherwise nothing changes.
                int wasDst = (zone.inDaylightTime(calendar.getTime()) ? 1 : 0);
                int isDst = (zone.inDaylightTime(new java.util.Date(calendar.getTimeInMillis() + tzOffset)) ? 1 : 0);
                if (((wasDst == 0) 
                            && (isDst == 1))) {
                    calendar.add(14, (-1 * zone.getDSTSavings()));
                }
                else {
                    if (((wasDst == 1) 
                                && (isDst == 0))) {
                        calendar.add(14, zone.getDSTSavings());
                    }
                }
                // Here the whole offset is added as milliseconds in one step.
                calendar.add(14, tzOffset);
            }
            else {
                // Offset case: field 10 is Calendar.HOUR, so stored bytes 25 and 90 move the time
                // forward 5 hours and 30 minutes.
                calendar.add(10, (this.oracleTZ1(offset) - OFFSET_HOUR));
                calendar.add(12, (this.oracleTZ2(offset) - OFFSET_MINUTE));
            }
            year = calendar.get(1);
            // Calendar months are zero-based, so one is added for display.
            int month = (calendar.get(2) + 1);
            int day = calendar.get(5);
            int hour = calendar.get(11);
            int minute = calendar.get(12);
            int second = calendar.get(13);
            int nanos = this.oracleNanos(offset);
            return new java.lang.StringBuffer().append(year).append("-").append(month).append("-").append(day).append(" ").append(hour).append(".").append(minute).append(".").append(second).append(".").append(nanos).append(" ").append(zoneName).toString();
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    160,
                    75,
                    232,
                    69,
                    231,
                    71,
                    114,
                    130,
                    144,
                    108,
                    135,
                    191,
                    0,
                    104,
                    110,
                    110,
                    111,
                    111,
                    111,
                    137,
                    211,
                    110,
                    177,
                    105,
                    146,
                    138,
                    110,
                    252,
                    76,
                    136,
                    242,
                    78,
                    136,
                    238,
                    75,
                    112,
                    223,
                    2,
                    117,
                    213,
                    173})]
        internal override java.sql.Date getDate(int currentRow) {
            // Same indicator precondition as the other getters.
            if ((this.rowSpaceIndicator == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(21);
            }
            if ((this.rowSpaceIndicator[(this.indicatorIndex + currentRow)] == -1)) {
                return null;
            }
            int offset = (this.columnIndex + (this.byteLength * currentRow));
            // The calendar starts in the statement's default zone, and that same zone is used for
            // the DST comparison below.
            java.util.TimeZone zone = this.statement.getDefaultTimeZone();
            java.util.Calendar calendar = java.util.Calendar.getInstance(zone);
            // Same biased century and year decode as getString: bytes 120 and 124 give 2024.
            int year = (((this.rowSpaceByte[(0 + offset)] - 100) * 100) 
                        + (this.rowSpaceByte[(1 + offset)] - 100));
            calendar.set(1, year);
            calendar.set(2, this.oracleMonth(offset));
            calendar.set(5, this.oracleDay(offset));
            calendar.set(11, this.oracleHour(offset));
            calendar.set(12, this.oracleMin(offset));
            calendar.set(13, this.oracleSec(offset));
            calendar.set(14, 0);
            if ((((this.oracleTZ1(offset) & ((sbyte)(REGIONIDBIT))) 
                        != 0))) {
                int regionId = oracle.jdbc.driver.TimestamptzAccessor.getHighOrderbits(this.oracleTZ1(offset));
                regionId = (regionId 
                            + oracle.jdbc.driver.TimestamptzAccessor.getLowOrderbits(this.oracleTZ2(offset)));
                // As in getString, a true checkID causes the table to be refreshed for this id
                // over the connection before getOffset.
                if (oracle.sql.TIMEZONETAB.checkID(regionId)) {
                    oracle.sql.TIMEZONETAB.updateTable(this.statement.connection, regionId);
                }
                int tzOffset = oracle.sql.TIMEZONETAB.getOffset(calendar, regionId);
                // The DST correction matches getString, but it is judged against the default zone
                // instead of the row's region.
                int wasDst = (zone.inDaylightTime(calendar.getTime()) ? 1 : 0);
                int isDst = (zone.inDaylightTime(new java.util.Date(calendar.getTimeInMillis() + tzOffset)) ? 1 : 0);
                if (((wasDst == 0) 
                            && (isDst == 1))) {
                    calendar.add(14, (-1 * zone.getDSTSavings()));
                }
                else {
                    if (((wasDst == 1) 
                                && (isDst == 0))) {
                        calendar.add(14, zone.getDSTSavings());
                    }
                }
                // Unlike getString, the offset is split into a whole-ONE_HOUR part and a
                // whole-ONE_MINUTE part of the remainder; any remainder smaller than ONE_MINUTE is
                // dropped by the integer division.
                calendar.add(10, (tzOffset / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR));
                calendar.add(12, (tzOffset % oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_MINUTE));
            }
            else {
                // Offset case shifts by the signed hour and minute taken from the two zone bytes.
                calendar.add(10, (this.oracleTZ1(offset) - OFFSET_HOUR));
                calendar.add(12, (this.oracleTZ2(offset) - OFFSET_MINUTE));
            }
            // The Date takes the calendar's instant as epoch milliseconds. The seconds and
            // milliseconds it carries are whatever the calendar holds, since milliseconds were set
            // to 0.
            long millis = calendar.getTime().getTime();
            return new java.sql.Date(millis);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    160,
                    180,
                    232,
                    69,
                    231,
                    71,
                    114,
                    130,
                    144,
                    108,
                    135,
                    191,
                    0,
                    104,
                    110,
                    110,
                    111,
                    111,
                    111,
                    137,
                    211,
                    110,
                    177,
                    105,
                    146,
                    138,
                    110,
                    252,
                    76,
                    136,
                    242,
                    78,
                    136,
                    238,
                    75,
                    112,
                    223,
                    2,
                    117,
                    213,
                    173})]
        internal override java.sql.Time getTime(int currentRow) {
            // Follows exactly the same decode, region or offset shift, and DST correction as
            // getDate; only the wrapper type differs.
            if ((this.rowSpaceIndicator == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(21);
            }
            if ((this.rowSpaceIndicator[(this.indicatorIndex + currentRow)] == -1)) {
                return null;
            }
            int offset = (this.columnIndex + (this.byteLength * currentRow));
            // Default statement zone again, so the result depends on that setting as well as on
            // the stored zone.
            java.util.TimeZone zone = this.statement.getDefaultTimeZone();
            java.util.Calendar calendar = java.util.Calendar.getInstance(zone);
            int year = (((this.rowSpaceByte[(0 + offset)] - 100) * 100) 
                        + (this.rowSpaceByte[(1 + offset)] - 100));
            calendar.set(1, year);
            calendar.set(2, this.oracleMonth(offset));
            calendar.set(5, this.oracleDay(offset));
            calendar.set(11, this.oracleHour(offset));
            calendar.set(12, this.oracleMin(offset));
            calendar.set(13, this.oracleSec(offset));
            calendar.set(14, 0);
            if ((((this.oracleTZ1(offset) & ((sbyte)(REGIONIDBIT))) 
                        != 0))) {
                int regionId = oracle.jdbc.driver.TimestamptzAccessor.getHighOrderbits(this.oracleTZ1(offset));
                regionId = (regionId 
                            + oracle.jdbc.driver.TimestamptzAccessor.getLowOrderbits(this.oracleTZ2(offset)));
                if (oracle.sql.TIMEZONETAB.checkID(regionId)) {
                    oracle.sql.TIMEZONETAB.updateTable(this.statement.connection, regionId);
                }
                // The offset is split into hours and minutes below, as in getDate.
                int tzOffset = oracle.sql.TIMEZONETAB.getOffset(calendar, regionId);
                int wasDst = (zone.inDaylightTime(calendar.getTime()) ? 1 : 0);
                int isDst = (zone.inDaylightTime(new java.util.Date(calendar.getTimeInMillis() + tzOffset)) ? 1 : 0);
                if (((wasDst == 0) 
                            && (isDst == 1))) {
                    calendar.add(14, (-1 * zone.getDSTSavings()));
                }
                else {
                    if (((wasDst == 1) 
                                && (isDst == 0))) {
                        calendar.add(14, zone.getDSTSavings());
                    }
                }
                calendar.add(10, (tzOffset / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR));
                calendar.add(12, (tzOffset % oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_MINUTE));
            }
            else {
                calendar.add(10, (this.oracleTZ1(offset) - OFFSET_HOUR));
                calendar.add(12, (this.oracleTZ2(offset) - OFFSET_MINUTE));
            }
            // The Time keeps the full instant in milliseconds, including the date part held by the
            // calendar.
            long millis = calendar.getTime().getTime();
            return new java.sql.Time(millis);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    161,
                    29,
                    232,
                    69,
                    231,
                    71,
                    114,
                    130,
                    144,
                    108,
                    135,
                    191,
                    0,
                    104,
                    110,
                    110,
                    111,
                    111,
                    111,
                    137,
                    211,
                    110,
                    177,
                    105,
                    146,
                    138,
                    110,
                    252,
                    76,
                    136,
                    242,
                    78,
                    136,
                    238,
                    74,
                    112,
                    223,
                    2,
                    117,
                    213,
                    173,
                    169,
                    169,
                    137})]
        internal override java.sql.Timestamp getTimestamp(int currentRow) {
            // Same flow as getDate, with the stored nanoseconds added back at the end.
            if ((this.rowSpaceIndicator == null)) {
                oracle.jdbc.driver.DatabaseError.throwSqlException(21);
            }
            if ((this.rowSpaceIndicator[(this.indicatorIndex + currentRow)] == -1)) {
                return null;
            }
            int offset = (this.columnIndex + (this.byteLength * currentRow));
            // Default statement zone, as in getDate and getTime.
            java.util.TimeZone zone = this.statement.getDefaultTimeZone();
            java.util.Calendar calendar = java.util.Calendar.getInstance(zone);
            int year = (((this.rowSpaceByte[(0 + offset)] - 100) * 100) 
                        + (this.rowSpaceByte[(1 + offset)] - 100));
            calendar.set(1, year);
            calendar.set(2, this.oracleMonth(offset));
            calendar.set(5, this.oracleDay(offset));
            calendar.set(11, this.oracleHour(offset));
            calendar.set(12, this.oracleMin(offset));
            calendar.set(13, this.oracleSec(offset));
            calendar.set(14, 0);
            if ((((this.oracleTZ1(offset) & ((sbyte)(REGIONIDBIT))) 
                        != 0))) {
                int regionId = oracle.jdbc.driver.TimestamptzAccessor.getHighOrderbits(this.oracleTZ1(offset));
                regionId = (regionId 
                            + oracle.jdbc.driver.TimestamptzAccessor.getLowOrderbits(this.oracleTZ2(offset)));
                if (oracle.sql.TIMEZONETAB.checkID(regionId)) {
                    oracle.sql.TIMEZONETAB.updateTable(this.statement.connection, regionId);
                }
                // The same DST correction and hour and minute split of the offset as getDate.
                int tzOffset = oracle.sql.TIMEZONETAB.getOffset(calendar, regionId);
                int wasDst = (zone.inDaylightTime(calendar.getTime()) ? 1 : 0);
                int isDst = (zone.inDaylightTime(new java.util.Date(calendar.getTimeInMillis() + tzOffset)) ? 1 : 0);
                if (((wasDst == 0) 
                            && (isDst == 1))) {
                    calendar.add(14, (-1 * zone.getDSTSavings()));
                }
                else {
                    if (((wasDst == 1) 
                                && (isDst == 0))) {
                        calendar.add(14, zone.getDSTSavings());
                    }
                }
                calendar.add(10, (tzOffset / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR));
                calendar.add(12, (tzOffset % oracle.jdbc.driver.DateTimeCommonAccessor.ONE_HOUR / oracle.jdbc.driver.DateTimeCommonAccessor.ONE_MINUTE));
            }
            else {
                calendar.add(10, (this.oracleTZ1(offset) - OFFSET_HOUR));
                calendar.add(12, (this.oracleTZ2(offset) - OFFSET_MINUTE));
            }
            // The calendar's milliseconds are 0, so the sub-second part comes only from the
            // setNanos call.
            long millis = calendar.getTime().getTime();
            java.sql.Timestamp timestamp = new java.sql.Timestamp(millis);
            // setNanos replaces the fractional second, so the Timestamp keeps the stored
            // nanosecond precision that the millisecond conversion cannot hold.
            int nanos = this.oracleNanos(offset);
            timestamp.setNanos(nanos);
            return timestamp;
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(511)]
        internal override object getObject(int currentRow) {
            // Returns the raw TIMESTAMPTZ bytes, or null for a NULL row, with no calendar
            // conversion.
            return this.getTIMESTAMPTZ(currentRow);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        [LineNumberTable(517)]
        internal override oracle.sql.Datum getOracleObject(int currentRow) {
            // Same value as getObject; a TIMESTAMPTZ is returned as the Datum.
            return this.getTIMESTAMPTZ(currentRow);
        }
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(523)]
        [Throws(new string[] {
                "java.sql.SQLException"})]
        internal override object getObject(int currentRow, java.util.Map typeMap) {
            // typeMap is ignored; the result is the same TIMESTAMPTZ as the one-argument overload.
            return this.getTIMESTAMPTZ(currentRow);
        }
        
        /// <summary>
        /// Inverse of getHighOrderbits: the mask 8128 keeps bits 6 to 12 of a region id. For id 67,
        /// (67 &amp; 8128) &gt;&gt; 6 = 1. REGIONIDBIT is not added here.
        /// </summary>
        internal static int setHighOrderbits(int value) {
            return ((int)(((value & 8128) >> 6)));
        }
        
        /// <summary>
        /// Inverse of getLowOrderbits: the low 6 bits move to bits 2 to 7. For id 67, (67 &amp; 63)
        /// &lt;&lt; 2 = 12, which getLowOrderbits turns back into 3.
        /// </summary>
        internal static int setLowOrderbits(int value) {
            return ((int)(((value & 63) << 2)));
        }
    }
}
