/*
 * ByteCopyingBinder that gets type 181 and bytelen 13 from TSTZBinder.init, matching TSTZBinder.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class TSTZCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 63, 46, 104, 102})]
        internal TSTZCopyingBinder():base(){TSTZBinder.init(this);}
    }
}
