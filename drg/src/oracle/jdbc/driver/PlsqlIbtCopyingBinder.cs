/*
 * PlsqlIbtBinder subclass whose constructor runs PlsqlIbtBinder.init, so it binds with the same
 * type 998.
 */
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class PlsqlIbtCopyingBinder:PlsqlIbtBinder
    {
        [LineNumberTable(new byte[]{208, 66, 170, 104, 102})]
        internal PlsqlIbtCopyingBinder():base(){PlsqlIbtBinder.init(this);}
    }
}
