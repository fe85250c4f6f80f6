/*
 * Sets up a DatumBinder with type 180 and bytelen 11 and leaves binding to the inherited bind.
 * TimestampBinder uses the same type, the same length and the same static copying binder, but this
 * class extends DatumBinder instead of DateCommonBinder. The constructor fetches that shared
 * copying binder before init runs, and copyingBinder returns it.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class OracleTimestampBinder:DatumBinder
    {
        internal Binder theTimestampCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 63, 9, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal OracleTimestampBinder():base()
        {
            this.theTimestampCopyingBinder = OraclePreparedStatementReadOnly.theStaticTimestampCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 63, 4, 107, 104})]
        internal static void  init(Binder binder)
        {
            binder.type = 180;
            binder.bytelen = 11;
        }
        
        internal override Binder copyingBinder()
        {
            return theTimestampCopyingBinder;
        }
    }
}
