/*
 * Binds a string parameter into the per-row char buffer. The char at charStart holds the byte
 * length and the characters follow it. The tdaInds entries mark the value null or record its
 * length. The value comes from stmt.parameterString for the row and is cleared there when
 * clearParams is set. Type and buffer settings come from VarcharBinder.
 */
using System;
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [Modifiers(Modifiers.Super), SourceFile("OraclePreparedStatement.java")]
    sealed class StringBinder:VarcharBinder
    {
        [LineNumberTable(15237)]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal StringBinder():base()
        {
        }
        
        [LineNumberTable(new byte[]{144, 171, 131, 106, 132, 99, 132, 131, 200, 134, 135, 142, 100, 135, 104, 137, 137})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override void  bind(OraclePreparedStatement stmt, int paramIndex, int outSize, int rowIndex, byte[] tdaBuf, char[] charBinds, short[] tdaInds, int bytePitch, int charPitch, int tdaStart, int charStart, int tdaLenOffset, int tdaIndOffset, bool clearParams)
        {
            int cleanUp = System.Convert.ToInt32(clearParams?1:0);
            
            System.String[] arr = stmt.parameterString[rowIndex];
            System.String str1 = arr[paramIndex];
            if (cleanUp != 0)
            {
                arr[paramIndex] = null;
            }
            // A null string sets only the indicator to -1, leaving charBinds and the length entry
            // unwritten.
            if (str1 == null)
            {
                tdaInds[tdaIndOffset] = -1;
                return ;
            }
            else
            {
                tdaInds[tdaIndOffset] = 0;
            }

            int len1 = str1.Length;
            str1.CopyTo(0, charBinds, charStart + 1, len1);

            // The length is kept in bytes at two per char. For example, 5 chars give 10, so the
            // length entry becomes 12 with the two-byte prefix.
            len1 <<= 1;
            charBinds[charStart] = (char) (len1);

            // A byte length above 65532 is recorded as -2. Otherwise the entry is the byte length
            // plus 2, cast to short.
            if (len1 > 65532)
                tdaInds[tdaLenOffset] = -2;
            else
                tdaInds[tdaLenOffset] = (short) (len1 + 2);
        }
    }
}
