/*
 * Pairs one integer error code with an SQL state string. The constructor stores both as given, and
 * the public fields stay writable afterwards.
 */
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;

using global::java.lang;

namespace oracle.jdbc.util
{
public class SQLStateMapping : Object
{
    public int err;
    public string sqlState;
    public const bool TRACE = false;
    public const bool PRIVATE_TRACE = false;
    public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";
    [LineNumberTable(new byte[] {159, 167, 232, 69, 103, 103})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    public SQLStateMapping(int i, string str)
    {
        this.err = i;
        this.sqlState = str;
    }
}
}
