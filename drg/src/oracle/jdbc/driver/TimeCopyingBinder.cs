using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    /// <summary>
    /// A copying variant that takes its type code and size from TimeBinder.init.
    /// </summary>
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class TimeCopyingBinder:ByteCopyingBinder
    {
        [LineNumberTable(new byte[]{208, 61, 194, 104, 102})]
        internal TimeCopyingBinder():base(){TimeBinder.init(this);}
    }
}
