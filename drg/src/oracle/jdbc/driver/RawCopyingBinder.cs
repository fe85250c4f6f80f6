/*
 * ByteCopyingBinder that gets type 23 and bytelen 2000 from RawBinder.init, matching RawBinder's
 * settings.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class RawCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 65, 41, 104, 102})]
        internal RawCopyingBinder():base(){RawBinder.init(this);}
    }
}
