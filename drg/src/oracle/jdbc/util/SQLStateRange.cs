/*
 * Holds a low and a high integer error code together with one SQL state string. The constructor
 * stores all three exactly as passed, without checking that low is at most high.
 */
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;

using global::java.lang;

namespace oracle.jdbc.util
{
public class SQLStateRange : Object
{
    public int low;
    public int high;
    public string sqlState;
    public const bool TRACE = false;
    public const bool PRIVATE_TRACE = false;
    public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";
    [MethodImpl(MethodImplOptions.NoInlining)]
    [LineNumberTable(new byte[] {159, 168, 232, 69, 103, 103, 103})]
    public SQLStateRange(int i1, int i2, string str)
    {
        this.low = i1;
        this.high = i2;
        this.sqlState = str;
    }
}
}
