/*
 * Subclass of oracle.jdbc.Const that adds two compile-time trace switches, both false, and a
 * constant build stamp string.
 */
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;

namespace oracle.jdbc.driver
{
public class Const : global::oracle.jdbc.Const
{
    public const bool TRACE = false;
    public const bool PRIVATE_TRACE = false;
    public const string BUILD_DATE = "Sat_Feb__2_11:39:35_PST_2008";
    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(21)]
    public Const()
    {
    }
}
}
