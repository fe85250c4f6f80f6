/*
 * TypeCopyingBinder whose constructor calls RefTypeBinder.init, which gives it type 111 and
 * bytelen 24.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class RefTypeCopyingBinder:TypeCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 66, 33, 104, 102})]
        internal RefTypeCopyingBinder():base(){RefTypeBinder.init(this);}
    }
}
