/*
 * Binds the parameter as NULL. bind writes only -1 to the indicator at tdaIndOffset and does not
 * touch statement data, charBinds or the length entry. copyingBinder returns this instance, so a
 * copy stays a NULL binder instead of SetCHARBinder's copying binder.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class SetCHARNullBinder:SetCHARBinder
    {
        [LineNumberTable(new byte[]{208, 59, 188, 102})]
        internal SetCHARNullBinder():base(){}
        
        [LineNumberTable(new byte[]{208, 59, 197, 102})]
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
