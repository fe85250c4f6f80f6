/*
 * Sets up a TypeBinder with type 111 and bytelen 24 and leaves binding to TypeBinder. The
 * constructor first stores the static copying binder from OraclePreparedStatementReadOnly, which
 * copyingBinder returns, and then runs init. RefTypeCopyingBinder calls the same init to get
 * matching settings.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class RefTypeBinder:TypeBinder
    {
        internal Binder theRefTypeCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 66, 13, 232, 59, 235, 70, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal RefTypeBinder():base()
        {
            this.theRefTypeCopyingBinder = OraclePreparedStatementReadOnly.theStaticRefTypeCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 66, 19, 104, 104})]
        internal static void  init(Binder binder)
        {
            binder.type = 111;
            binder.bytelen = 24;
        }
        
        internal override Binder copyingBinder()
        {
            return theRefTypeCopyingBinder;
        }
    }
}
