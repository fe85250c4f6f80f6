/*
 * Sets up a DatumBinder with type 231 and bytelen 11 and leaves binding to the inherited bind. The
 * constructor stores the static copying binder from OraclePreparedStatementReadOnly before init
 * runs, and copyingBinder returns it. TSLTZCopyingBinder reuses init, and TSLTZNullBinder extends
 * the class.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class TSLTZBinder:DatumBinder
    {
        internal Binder theTSLTZCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 63, 88, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal TSLTZBinder():base()
        {
            this.theTSLTZCopyingBinder = OraclePreparedStatementReadOnly.theStaticTSLTZCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 63, 83, 107, 104})]
        internal static void  init(Binder binder)
        {
            binder.type = 231;
            binder.bytelen = 11;
        }
        
        internal override Binder copyingBinder()
        {
            return theTSLTZCopyingBinder;
        }
    }
}
