/*
 * Binds a java.sql.Timestamp parameter into tdaBuf with DateCommonBinder's helpers. The recorded
 * length depends on whether the value has fractional seconds. init sets type 180 and bytelen 11,
 * and TimestampCopyingBinder reuses it. The class is not sealed because TimestampNullBinder
 * extends it. copyingBinder returns the static copying binder taken from
 * OraclePreparedStatementReadOnly in the constructor.
 */
using System;
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;
namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class TimestampBinder:DateCommonBinder
    {
        internal Binder theTimestampCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 61, 212, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal TimestampBinder():base()
        {
            this.theTimestampCopyingBinder = OraclePreparedStatementReadOnly.theStaticTimestampCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 61, 207, 107, 104})]
        internal static void  init(Binder binder)
        {
            binder.type = 180;
            binder.bytelen = 11;
        }
        
        internal override Binder copyingBinder()
        {
            return theTimestampCopyingBinder;
        }
        
        [LineNumberTable(new byte[]{143, 249, 99, 106, 132, 99, 132, 131, 200, 134, 185, 135, 131, 139, 234, 70, 166})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override void  bind(OraclePreparedStatement stmt, int paramIndex, int outSize, int rowIndex, byte[] tdaBuf, char[] charBinds, short[] tdaInds, int bytePitch, int charPitch, int tdaStart, int charStart, int tdaLenOffset, int tdaIndOffset, bool clearParams)
        {
            int cleanUp = Convert.ToInt32(clearParams?1:0);
            // The row's value is read before its slot may be cleared, so clearing does not affect
            // this call.
            java.sql.Timestamp[] arr1 = stmt.parameterTimestamp[rowIndex];
            java.sql.Timestamp toStoreTimestamp = arr1[paramIndex];
            if (cleanUp != 0)
            {
                arr1[paramIndex] = null;
            }
            if ((System.Object) toStoreTimestamp == null)
            {
                // A null timestamp sets only the indicator to -1, so tdaBuf and the length entry
                // are not written.
                tdaInds[tdaIndOffset] = -1;
            }
            else
            {
                tdaInds[tdaIndOffset] = 0;
                // The date and time-of-day parts are written first. setOracleCYMD's result feeds
                // setOracleHMS, so the order is fixed.
                setOracleHMS(setOracleCYMD(toStoreTimestamp.getTime(), tdaBuf, tdaStart, stmt), tdaBuf, tdaStart);
                int nanos = toStoreTimestamp.getNanos();
                // When nanos is not zero, setOracleNanos adds the fractional part and the full
                // bytePitch is recorded. When nanos is zero, the length is 7 and no nanos are
                // written. For example, nanos 0 records 7, while nanos 500000000 records
                // bytePitch.
                if (nanos != 0)
                {
                    setOracleNanos(nanos, tdaBuf, tdaStart);
                    tdaInds[tdaLenOffset] = (short) (bytePitch);
                }
                else
                {
                    tdaInds[tdaLenOffset] = 7;
                }
            }
        }
    }
}
