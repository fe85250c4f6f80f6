/*
 * ByteCopyingBinder whose type and length settings come from RowidBinder.init. The class is not
 * sealed.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class RowidCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 63, 222, 104, 102})]
        internal RowidCopyingBinder():base(){RowidBinder.init(this);}
    }
}
