/*
 * Writes an array parameter held in a PlsqlIbtBindInfo into the statement's shared ibtBindChars,
 * ibtBindBytes and ibtBindIndicators buffers, not the per-row buffers passed to bind. Each element
 * has a fixed slot of elemMaxLen positions, starting at ibtValueIndex. Its null indicator sits at
 * ibtIndicatorIndex + ii and its length entry at ibtLengthIndex + ii. Element type 9 is written as
 * chars and type 6 as Datum bytes. Any other element type raises SQL error 97.
 * PlsqlIbtCopyingBinder subclasses this class and reuses its init.
 */
using System;
using System.Runtime.CompilerServices;
using oracle.jdbc.driver;
using IKVM.Attributes;

namespace oracle.jdbc.driver
{
    [SourceFile("OraclePreparedStatement.java")]
    class PlsqlIbtBinder:Binder
    {
        /// <summary>
        /// The shared copying binder taken from OraclePreparedStatementReadOnly in the constructor
        /// and returned by copyingBinder.
        /// </summary>
        internal Binder thePlsqlIbtCopyingBinder;
        
        [LineNumberTable(new byte[]{208, 66, 68, 232, 60, 235, 69, 102})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal PlsqlIbtBinder():base()
        {
            this.thePlsqlIbtCopyingBinder = OraclePreparedStatementReadOnly.theStaticPlsqlIbtCopyingBinder;
            init(this);
        }
        
        [LineNumberTable(new byte[]{208, 66, 74, 107})]
        internal static void  init(Binder binder)
        {
            // Only type is set here, so bytelen keeps the value the base constructor gave it.
            binder.type = 998;
        }
        
        [LineNumberTable(new byte[]{142, 221, 99, 140, 99, 140, 135, 222, 142, 98, 143, 135, 137, 108, 138, 147, 112, 102, 171, 253, 70, 144, 233, 37, 233, 98, 142, 131, 106, 148, 132, 210, 112, 149, 140, 212, 233, 42, 233, 92, 135})]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [ThrowsAttribute(new System.String[]{"java.sql.SQLException"})]
        internal override void  bind(OraclePreparedStatement stmt, int paramIndex, int outSize, int rowIndex, byte[] tdaBuf, char[] charBinds, short[] tdaInds, int bytePitch, int charPitch, int tdaStart, int charStart, int tdaLenOffset, int tdaIndOffset, bool clearParams)
        {
            int cleanUp = clearParams ? 1 : 0;
            // The local bindInfo keeps the data for this call, even when the slot is cleared just
            // below.
            PlsqlIbtBindInfo bindInfo = stmt.parameterPlsqlIbt[rowIndex][paramIndex];
            if (cleanUp != 0)
                stmt.parameterPlsqlIbt[rowIndex][paramIndex] = null;

            // Slot cursor. It starts at ibtValueIndex and moves by elemMaxLen for every element,
            // null or not. It indexes ibtBindChars for type 9 and ibtBindBytes for type 6.
            int ibtCharPos = bindInfo.ibtValueIndex;

            switch (bindInfo.element_internal_type)
            {
                case 9: 
                    for (int ii = 0; ii < bindInfo.curLen; ii++)
                    {
                        System.String bindString = (System.String) (bindInfo.arrayData[ii]);
                        if (bindString != null)
                        {
                            int len1 = bindString.Length;
                            // The first char of a slot holds the length, so at most elemMaxLen - 1
                            // chars of text fit. For example, with elemMaxLen 10 a 15-char string
                            // keeps 9 chars, written at ibtCharPos + 1 through ibtCharPos + 9.
                            if (len1 > bindInfo.elemMaxLen - 1)
                                len1 = bindInfo.elemMaxLen - 1; // NULL termination
                            
                            bindString.CopyTo(0, stmt.ibtBindChars, ibtCharPos + 1, len1);
                            
                            stmt.ibtBindIndicators[bindInfo.ibtIndicatorIndex + ii] = 0;
                            // The stored length counts bytes at two per char, so 9 chars are
                            // recorded as 18.
                            len1 <<= 1;
                            stmt.ibtBindChars[ibtCharPos] = (char) (len1);
                            // The length entry adds the two-byte prefix, so 18 becomes 20. An
                            // empty string gets 3 rather than 2.
                            stmt.ibtBindIndicators[bindInfo.ibtLengthIndex + ii] = (len1 != 0)?(short)(len1 + 2):(short)3;
                        }
                        else
                        {
                            // A null element sets only its indicator, and its slot and length
                            // entry are not written.
                            stmt.ibtBindIndicators[bindInfo.ibtIndicatorIndex + ii] = -1;
                        }
                        
                        ibtCharPos += bindInfo.elemMaxLen;
                    }
                    return ;
                
                case 6: 
                    for (int ii = 0; ii < bindInfo.curLen; ii++)
                    {
                        // A null element and a Datum whose getBytes yields null both lead to the
                        // null indicator below.
                        var bindBytes = (byte[]) null;
                        if (bindInfo.arrayData[ii] != null)
                            bindBytes = ((oracle.sql.Datum)bindInfo.arrayData[ii]).getBytes();

                        if (bindBytes == null)
                        {
                            stmt.ibtBindIndicators[bindInfo.ibtIndicatorIndex + ii] = -1;
                        }
                        else
                        {
                            stmt.ibtBindIndicators[bindInfo.ibtIndicatorIndex + ii] = 0;
                            // The length entry counts the one-byte prefix, so a 5-byte value
                            // records 6.
                            stmt.ibtBindIndicators[bindInfo.ibtLengthIndex + ii] = (short) (bindBytes.Length + 1);
                            // The first byte of the slot holds the value's length, cast to byte,
                            // and the value's bytes follow from ibtCharPos + 1.
                            stmt.ibtBindBytes[ibtCharPos] = (byte) (bindBytes.Length);
                            Array.Copy(bindBytes, 0, stmt.ibtBindBytes, ibtCharPos + 1, bindBytes.Length);
                        }

                        ibtCharPos += bindInfo.elemMaxLen;
                    }

                    return ;

                default:
                    // Element types other than 9 and 6 are refused through DatabaseError with code
                    // 97.
                    DatabaseError.throwSqlException(97);
                    return ;
            }
        }
        
        internal override Binder copyingBinder()
        {
            return thePlsqlIbtCopyingBinder;
        }
    }
}
