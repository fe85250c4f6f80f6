/*
 * Binds a java.sql.Time parameter by encoding its millisecond value into tdaBuf with
 * DateCommonBinder's helpers. init sets type 12 and bytelen 7, and TimeCopyingBinder reuses it.
 * copyingBinder returns the static copying binder taken from OraclePreparedStatementReadOnly in
 * the constructor.
 */
using System;
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class TimeBinder:DateCommonBinder
    {
        internal Binder theTimeCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 61, 153, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal TimeBinder():base()
        {
            this.theTimeCopyingBinder = OraclePreparedStatementReadOnly.theStaticTimeCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 61, 148, 104, 103})]
        internal static void  init(Binder binder)
        {
            binder.type = 12;
            binder.bytelen = 7;
        }
        
        internal override Binder copyingBinder()
        {
            return theTimeCopyingBinder;
        }
        
        [LineNumberTable(new byte[]{144, 8, 131, 106, 132, 99, 132, 131, 200, 134, 185, 136})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override void  bind(OraclePreparedStatement stmt, int paramIndex, int outSize, int rowIndex, byte[] tdaBuf, char[] charBinds, short[] tdaInds, int bytePitch, int charPitch, int tdaStart, int charStart, int tdaLenOffset, int tdaIndOffset, bool clearParams)
        {
            int cleanUp = clearParams ? 1 : 0;
            
            // The row's value is read before its slot may be cleared, so clearing does not affect
            // this call.
            java.sql.Time[] arr1 = stmt.parameterTime[rowIndex];
            java.sql.Time toStoreTime = arr1[paramIndex];
            if (cleanUp != 0)
            {
                arr1[paramIndex] = null;
            }
            if ((System.Object) toStoreTime == null)
            {
                // A null time sets only the indicator to -1, so tdaBuf and the length entry are
                // not written.
                tdaInds[tdaIndOffset] = -1;
            }
            else
            {
                tdaInds[tdaIndOffset] = 0;
                // setOracleCYMD must run first, because its return value is setOracleHMS's first
                // argument. Both write into tdaBuf at tdaStart.
                setOracleHMS(setOracleCYMD(((java.util.Date)toStoreTime).getTime(), tdaBuf, tdaStart, stmt), tdaBuf, tdaStart);
                // The length entry is the full bytePitch, not a size computed from the value.
                tdaInds[tdaLenOffset] = (short) (bytePitch);
            }
        }
    }
}
