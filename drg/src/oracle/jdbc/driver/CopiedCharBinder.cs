/*
 * Binds one parameter whose characters are already held in a private array. It mirrors
 * CopiedByteBinder but fills the char buffer instead, and it sets `bytelen` to 0 because no bytes
 * are written. `copyingBinder` hands back this same instance, so no further copy is made.
 */
using System;
using System.Runtime.CompilerServices;

using global::IKVM.Attributes;
using global::IKVM.Runtime;

namespace oracle.jdbc.driver
{
[Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
internal sealed class CopiedCharBinder : Binder
{
    internal char[] value;
    internal short len;
    
    [LineNumberTable(new byte[] {148, 13, 102, 104, 103, 103, 103, 103})]
    [MethodImpl(MethodImplOptions.NoInlining)]
    internal CopiedCharBinder(short t, char[] v, short maxLen)
    {
        this.type = t;
        this.bytelen = 0;
        this.value = v;
        this.len = maxLen;
    }
    
    internal override Binder copyingBinder()
    {
        return (Binder) this;
    }
    
    [LineNumberTable(new byte[] {208, 45, 165, 102, 139, 119})]
    internal override void bind(OraclePreparedStatement stmt, int offset, int charPitch, int bytePitch, byte[] bindBytes, char[] bindChars, short[] bindIndicators, int bytePosition, int charPosition, int byteOffset, int charOffset, int lenOffset, int indOffset, bool clearPrior)
    {
        // The indicator is 0 (not null) and the length slot gets `len` as given. The full array
        // then goes to `bindChars` at `charOffset`, so that buffer needs `value.Length` free slots
        // from there.
        bindIndicators[indOffset] = (short) 0;
        bindIndicators[lenOffset] = this.len;
        ByteCodeHelper.arraycopy_primitive_2((Array) this.value, 0, (Array) bindChars, charOffset, this.value.Length);
    }
}
}
