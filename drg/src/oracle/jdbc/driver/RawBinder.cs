/*
 * Sets type 23 and bytelen 2000 on a DatumBinder and returns the static copying binder from
 * OraclePreparedStatementReadOnly. The class is not sealed: RawNullBinder extends it, and
 * RawCopyingBinder calls its static init so that both share these settings.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;
namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class RawBinder:DatumBinder
    {
        internal Binder theRawCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 65, 27, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal RawBinder():base()
        {
            this.theRawCopyingBinder = OraclePreparedStatementReadOnly.theStaticRawCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 65, 22, 104, 107})]
        internal static void  init(Binder binder)
        {
            binder.type = 23;
            binder.bytelen = 2000;
        }
        
        internal override Binder copyingBinder()
        {
            return theRawCopyingBinder;
        }
    }
}
