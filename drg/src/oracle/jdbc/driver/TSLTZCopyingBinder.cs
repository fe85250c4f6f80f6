/*
 * ByteCopyingBinder that gets type 231 and bytelen 11 from TSLTZBinder.init, matching TSLTZBinder.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class TSLTZCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 63, 102, 104, 102})]
        internal TSLTZCopyingBinder():base(){TSLTZBinder.init(this);}
    }
}
