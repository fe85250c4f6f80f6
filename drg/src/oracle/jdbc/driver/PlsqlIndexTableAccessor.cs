/*
 * Reads index-table bind values back out of the statement's shared bind buffers, and sizes those
 * buffers for this accessor. The constructor stores the element type and count, then calls
 * initForDataAccess, which fixes the width of each element's slot and the total char or byte
 * length needed. The two getters walk the statement's ibtBindIndicators, ibtBindChars and
 * ibtBindBytes from this accessor's own start indexes, one slot of elementMaxLen per element.
 * getPlsqlIndexTable returns Java values and getOraclePlsqlIndexTable returns Datum objects.
 */
namespace oracle.jdbc.driver
{
    using IKVM.Attributes;
    using IKVM.Runtime;
    using java.lang;
    using java.math;
    using java.sql;
    using oracle.sql;
    using System.Runtime.CompilerServices;

    internal class PlsqlIndexTableAccessor : Accessor
    {
        /// <summary>
        /// Element type code. initForDataAccess rewrites codes 1 and 0x60 to 9, so once
        /// construction succeeds the getters only see 9 or 6.
        /// </summary>
        internal int elementInternalType;
        internal int elementMaxLen;
        internal int ibtByteLength;
        internal int ibtCharLength;
        /// <summary>
        /// Start of this accessor's per-element indicator slots in statement.ibtBindIndicators; a
        /// slot holding -1 marks a null element.
        /// </summary>
        internal int ibtIndicatorIndex;
        internal int ibtLengthIndex;
        /// <summary>
        /// Base of the metadata slots in statement.ibtBindIndicators; the slots at +4 and +5
        /// together give the element count the getters read.
        /// </summary>
        internal int ibtMetaIndex;
        /// <summary>
        /// Start of the first element in ibtBindChars or ibtBindBytes; each later element begins
        /// elementMaxLen further on.
        /// </summary>
        internal int ibtValueIndex;
        internal int maxNumberOfElements;

        [Throws(new string[] { "java.sql.SQLException" }), LineNumberTable(new byte[] { 159, 132, 134, 104, 147, 103, 104, 136, 106 }), MethodImpl(MethodImplOptions.NoInlining)]
        internal PlsqlIndexTableAccessor(OracleStatement stmt, int externalType, int elementInternalType, int elementMaxLen, int maxNumberOfElements, short form, bool isOutBind)
        {
            // Both type arguments are the index-table type; the element type is kept separately
            // below.
            this.init(stmt, PLSQL_INDEX_TABLE, PLSQL_INDEX_TABLE, form, isOutBind);
            this.elementInternalType = elementInternalType;
            this.maxNumberOfElements = maxNumberOfElements;
            this.elementMaxLen = elementMaxLen;
            // This call must come after the two assignments above, because initForDataAccess
            // switches on elementInternalType and multiplies by maxNumberOfElements; it also
            // recomputes elementMaxLen, replacing the value just stored.
            this.initForDataAccess(externalType, elementMaxLen, null);
        }

        [Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] {
            48, 98, 108, 191, 0, 167, 222, 103, 141, 139, 142, 204, 249, 69, 233, 51, 
            232, 83, 103, 141, 139, 142, 204, 102, 137, 143, 176, 233, 48, 235, 86, 167
        })]
        internal virtual object[] getPlsqlIndexTable(int arrayBindIndex)
        {
            object[] o = null;
            short[] ibtBindIndicators = this.statement.ibtBindIndicators;
            // The count joins two meta slots: slot 4 shifted right by 16, plus slot 5 read as
            // unsigned, so slot 4 of 0 and slot 5 of 3 give 3 elements.
            int length = (ibtBindIndicators[this.ibtMetaIndex + 4] >> 0x10) + (ibtBindIndicators[this.ibtMetaIndex + 5] & 0xffff);
            int ibtValueIndex = this.ibtValueIndex;
            switch (this.elementInternalType)
            {
                case 9:
                {
                    o = new string[length];
                    char[] ibtBindChars = this.statement.ibtBindChars;
                    for (int i = 0; i < length; i++)
                    {
                        if (ibtBindIndicators[this.ibtIndicatorIndex + i] == -1)
                        {
                            o[i] = null;
                        }
                        else
                        {
                            // The first char of each slot holds a length that is halved to get the
                            // char count, so a leading 10 yields a 5-char string read from the
                            // chars after it.
                            o[i] = new string(ibtBindChars, ibtValueIndex + 1, ibtBindChars[ibtValueIndex] >> 1);
                        }
                        // The offset advances by the full slot width even for null elements, which
                        // keeps every later element aligned to its slot.
                        ibtValueIndex += this.elementMaxLen;
                    }
                    break;
                }

                case 6:
                {
                    o = new BigDecimal[length];
                    byte[] ibtBindBytes = this.statement.ibtBindBytes;
                    for (int j = 0; j < length; j++)
                    {
                        if (ibtBindIndicators[this.ibtIndicatorIndex + j] == -1)
                        {
                            o[j] = null;
                        }
                        else
                        {
                            // The first byte of the slot is the length of the encoded number, read
                            // as signed; the bytes after it are copied out and converted to
                            // BigDecimal.
                            int numberLength = (sbyte) ibtBindBytes[ibtValueIndex];
                            byte[] dst = new byte[numberLength];
                            ByteCodeHelper.arraycopy_primitive_1(ibtBindBytes, ibtValueIndex + 1, dst, 0, numberLength);
                            o[j] = NUMBER.toBigDecimal(dst);
                        }
                        ibtValueIndex += this.elementMaxLen;
                    }
                    break;
                }

                default:
                    // Any element type other than 9 or 6 is reported through error 0x61.
                    DatabaseError.throwSqlException(0x61);
                    break;
            }
            return o;
        }

        [Throws(new string[] { "java.sql.SQLException" }), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] {
            124, 98, 108, 191, 0, 167, 222, 135, 108, 141, 139, 142, 204, 102, 137, 178, 
            178, 233, 47, 235, 87, 103, 141, 139, 142, 204, 102, 137, 143, 176, 233, 48, 
            235, 86, 167
        })]
        internal override Datum[] getOraclePlsqlIndexTable(int arrayBindIndex)
        {
            Datum[] datumArray = null;
            short[] ibtBindIndicators = this.statement.ibtBindIndicators;
            int length = (ibtBindIndicators[this.ibtMetaIndex + 4] >> 0x10) + (ibtBindIndicators[this.ibtMetaIndex + 5] & 0xffff);
            int ibtValueIndex = this.ibtValueIndex;
            switch (this.elementInternalType)
            {
                case 9:
                {
                    datumArray = new CHAR[length];
                    // Every string element becomes a CHAR in this one character set, which is
                    // built once per call rather than once per element.
                    CharacterSet nCharSet = CharacterSet.make(0x7d0);
                    char[] ibtBindChars = this.statement.ibtBindChars;
                    for (int i = 0; i < length; i++)
                    {
                        if (ibtBindIndicators[this.ibtIndicatorIndex + i] == -1)
                        {
                            datumArray[i] = null;
                        }
                        else
                        {
                            // Here the leading char is used unhalved as the byte count, and half
                            // that many chars are converted at two bytes each, so dst is filled
                            // exactly; a leading 10 gives 5 chars in 10 bytes.
                            int charLength = ibtBindChars[ibtValueIndex];
                            byte[] dst = new byte[charLength];
                            DBConversion.javaCharsToUcs2Bytes(ibtBindChars, ibtValueIndex + 1, dst, 0, charLength >> 1);
                            datumArray[i] = new CHAR(dst, nCharSet);
                        }
                        ibtValueIndex += this.elementMaxLen;
                    }
                    break;
                }

                case 6:
                {
                    datumArray = new NUMBER[length];
                    byte[] ibtBindBytes = this.statement.ibtBindBytes;
                    for (int j = 0; j < length; j++)
                    {
                        if (ibtBindIndicators[this.ibtIndicatorIndex + j] == -1)
                        {
                            datumArray[j] = null;
                        }
                        else
                        {
                            int numberLength = (sbyte) ibtBindBytes[ibtValueIndex];
                            byte[] buffer = new byte[numberLength];
                            ByteCodeHelper.arraycopy_primitive_1(ibtBindBytes, ibtValueIndex + 1, buffer, 0, numberLength);
                            // Unlike getPlsqlIndexTable, this keeps the number bytes as a NUMBER
                            // and does not convert them to BigDecimal.
                            datumArray[j] = new NUMBER(buffer);
                        }
                        ibtValueIndex += this.elementMaxLen;
                    }
                    break;
                }

                default:
                    DatabaseError.throwSqlException(0x61);
                    break;
            }
            return datumArray;
        }

        [MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[] { 5, 99, 135, 255, 0, 70, 235, 69, 116, 115, 136, 162, 104, 110, 147, 162, 135 }), Throws(new string[] { "java.sql.SQLException" })]
        internal override void initForDataAccess(int externalType, int forceSize, string classNameForCursors)
        {
            if (externalType != 0)
            {
                this.externalType = externalType;
            }
            switch (this.elementInternalType)
            {
                case 1:
                case 0x60:
                    // Char-type elements take forceSize, or 0x7d0 when it is 0, as their width,
                    // plus one slot for the leading length; forceSize 30 with 10 elements gives
                    // elementMaxLen 31 and ibtCharLength 310.
                    this.internalTypeMaxLength = 0x7d0;
                    this.elementMaxLen = ((forceSize != 0) ? forceSize : this.internalTypeMaxLength) + 1;
                    this.ibtCharLength = this.elementMaxLen * this.maxNumberOfElements;
                    // After sizing, both char codes become 9, the only char code the getters
                    // handle, so this method runs once per accessor: a later call would find 9,
                    // which has no case here.
                    this.elementInternalType = 9;
                    break;

                case 6:
                    // Number elements ignore forceSize: 21 bytes plus the length byte make a
                    // 22-byte slot, so 10 elements need an ibtByteLength of 220.
                    this.internalTypeMaxLength = 0x15;
                    this.elementMaxLen = this.internalTypeMaxLength + 1;
                    this.ibtByteLength = this.elementMaxLen * this.maxNumberOfElements;
                    break;

                default:
                    DatabaseError.throwSqlException(0x61);
                    break;
            }
        }
    }
}
