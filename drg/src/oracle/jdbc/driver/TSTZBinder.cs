/*
 * Sets up a DatumBinder with type 181 and bytelen 13 and leaves binding to the inherited bind. The
 * constructor stores the static copying binder from OraclePreparedStatementReadOnly before init
 * runs, and copyingBinder returns it. TSTZCopyingBinder reuses init, and TSTZNullBinder extends
 * the class.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class TSTZBinder:DatumBinder
    {
        internal Binder theTSTZCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 63, 32, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal TSTZBinder():base()
        {
            this.theTSTZCopyingBinder = OraclePreparedStatementReadOnly.theStaticTSTZCopyingBinder;
            init(this);
        }

        [LineNumberTable(new byte[]{208, 63, 27, 107, 104})]
        internal static void  init(Binder binder)
        {
            binder.type = 181;
            binder.bytelen = 13;
        }
        
        internal override Binder copyingBinder()
        {
            return theTSTZCopyingBinder;
        }
    }
}
