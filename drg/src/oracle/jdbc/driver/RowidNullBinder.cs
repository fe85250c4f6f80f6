/*
 * Binds the parameter as NULL. bind writes only -1 to the indicator at tdaIndOffset and does not
 * touch statement data, tdaBuf or the length entry. copyingBinder returns this instance, so a copy
 * stays a NULL binder instead of the copying binder RowidBinder provides.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class RowidNullBinder:RowidBinder
    {
        [LineNumberTable(new byte[]{208, 63, 232, 102})]
        internal RowidNullBinder():base(){}
        
        [LineNumberTable(new byte[]{208, 63, 241, 102})]
        internal override void  bind(OraclePreparedStatement stmt, int paramIndex, int outSize, int rowIndex, byte[] tdaBuf, char[] charBinds, short[] tdaInds, int bytePitch, int charPitch, int tdaStart, int charStart, int tdaLenOffset, int tdaIndOffset, bool clearParams)
        {
            tdaInds[tdaIndOffset] = -1;
        }
        
        internal override Binder copyingBinder()
        {
            return this;
        }
    }
}
