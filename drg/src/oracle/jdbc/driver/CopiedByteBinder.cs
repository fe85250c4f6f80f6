/*
 * Binds one parameter whose bytes are already held in a private array. The constructor records the
 * type code, the byte length `l` and a separate length value `maxLen`. `bind` marks the slot as
 * not null, stores that length and copies the held bytes into the shared byte buffer. Most of
 * `bind`'s parameters are ignored.
 */
using System;
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;
using global::IKVM.Runtime;

namespace oracle.jdbc.driver
{
[SourceFile("OraclePreparedStatement.java"), Modifiers(Modifiers.Super)]
internal sealed class CopiedByteBinder : Binder
{
    internal byte[] value;
    internal short len;

    [LineNumberTable(new byte[] {148, 21, 102, 104, 103, 103, 103, 103})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    internal CopiedByteBinder(short t, int l, byte[] v, short maxLen)
    {
        this.type = t;
        this.bytelen = l;
        this.value = v;
        this.len = maxLen;
    }

    internal override Binder copyingBinder()
    {
        return (Binder) this;
    }

    [LineNumberTable(new byte[] {208, 45, 133, 102, 139, 119})]
    internal override void bind(OraclePreparedStatement stmt, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePosition, int charPosition, int byteOffset, int charOffset, int lenOffset, int indOffset, bool clearPrior)
    {
        // An indicator of 0 marks the value as present, while CopiedNullBinder writes -1. The
        // whole held array is copied, so `bindBytes` needs at least `value.Length` slots from
        // `byteOffset` on.
        bindIndicators[indOffset] = (short) 0;
        bindIndicators[lenOffset] = this.len;
        ByteCodeHelper.arraycopy_primitive_1((Array) this.value, 0, (Array) bindBytes, byteOffset, this.value.Length);
    }
}
}
