/*
 * Sets up a DatumBinder with type 23 and bytelen 32767 and leaves binding to the inherited bind.
 * It shares type 23 with RawBinder and differs only in the larger bytelen, 32767 against 2000.
 * copyingBinder returns the static copying binder taken from OraclePreparedStatementReadOnly in
 * the constructor.
 */
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class PlsqlRawBinder:DatumBinder
    {
        internal Binder thePlsqlRawCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 65, 59, 232, 54, 235, 75, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal PlsqlRawBinder():base()
        {
            this.thePlsqlRawCopyingBinder = OraclePreparedStatementReadOnly.theStaticPlsqlRawCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 65, 54, 104, 107})]
        internal static void  init(Binder binder)
        {
            binder.type = 23;
            binder.bytelen = 32767;
        }
        
        internal override Binder copyingBinder()
        {
            return thePlsqlRawCopyingBinder;
        }
    }
}
