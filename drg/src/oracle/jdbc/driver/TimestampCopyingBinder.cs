/*
 * ByteCopyingBinder that gets type 180 and bytelen 11 from TimestampBinder.init, matching
 * TimestampBinder.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class TimestampCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 62, 33, 104, 102})]
        internal TimestampCopyingBinder():base(){TimestampBinder.init(this);}
    }
}
