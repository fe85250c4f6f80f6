/*
 * Byte-copying counterpart of PlsqlRawBinder. ByteCopyingBinder supplies the copying, and
 * PlsqlRawBinder.init sets type 23 and bytelen 32767.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class PlsqlRawCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 65, 73, 104, 102})]
        internal PlsqlRawCopyingBinder():base(){PlsqlRawBinder.init(this);}
    }
}
