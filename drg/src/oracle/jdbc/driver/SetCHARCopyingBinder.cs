/*
 * CharCopyingBinder set up by SetCHARBinder.init, so copies carry the same settings as
 * SetCHARBinder.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class SetCHARCopyingBinder:CharCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 59, 61, 104, 102})]
        internal SetCHARCopyingBinder():base(){SetCHARBinder.init(this);}
    }
}
