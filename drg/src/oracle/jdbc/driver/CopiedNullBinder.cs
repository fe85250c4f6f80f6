/*
 * Binds a null parameter. It keeps only the type code and byte length, and `bind` touches nothing
 * but the indicator slot.
 */
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;

namespace oracle.jdbc.driver
{
[SourceFile("OraclePreparedStatement.java"), Modifiers(Modifiers.Super)]
internal sealed class CopiedNullBinder : Binder
{
    [LineNumberTable(new byte[] {148, 28, 131, 104, 103, 103})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    internal CopiedNullBinder(short t, int l)
    {
        this.type = t;
        this.bytelen = l;
    }

    internal override Binder copyingBinder()
    {
        return (Binder) this;
    }

    [LineNumberTable(new byte[] {208, 45, 104, 102})]
    internal override void bind(OraclePreparedStatement stmt, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePosition, int charPosition, int byteOffset, int charOffset, int lenOffset, int indOffset, bool clearPrior)
    {
        // -1 in the indicator slot marks the value as null, unlike the 0 the other copied binders
        // write. The length slot and the data buffers are left as they were.
        bindIndicators[indOffset] = (short) -1;
    }
}
}
