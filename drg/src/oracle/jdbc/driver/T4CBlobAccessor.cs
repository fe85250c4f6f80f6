/*
 * Reads one column value per row from the wire engine mare, where each value is preceded by an
 * unsigned 4-byte length read with unmarshalUB4. A zero length means no bytes follow, so the row
 * is recorded as NULL, meta[0] is set to -1, and only the indicator fields are consumed. Otherwise
 * the bytes are read with unmarshalCLR into the row's byteLength-wide slot in rowSpaceByte, and
 * meta[0] decides the indicator and length kept in rowSpaceIndicator. copyRow and
 * saveDataFromOldDefineBuffers move rows between slots using the same offset arithmetic. getObject
 * serves values only as type 2004, through getBLOB.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
    /// <summary>
    /// The class <c>T4CBlobAccessor</c>
    /// </summary>
    [Modifiers(Modifiers.Super)]
    sealed class T4CBlobAccessor : oracle.jdbc.driver.BlobAccessor
    {
        /// <summary>
        /// The field <c>mare</c>
        /// </summary>
        internal oracle.jdbc.driver.T4CMAREngine mare;

        /// <summary>
        /// After each unmarshalCLR call, element 0 holds the length that was read; the zero-length
        /// locator path sets it to -1 itself.
        /// </summary>
        [Modifiers(Modifiers.Final)]
        internal int[] meta;

        /// <summary>
        /// The static field <c>TRACE</c>
        /// </summary>
        public const bool TRACE = false;
        /// <summary>
        /// The static field <c>PRIVATE_TRACE</c>
        /// </summary>
        public const bool PRIVATE_TRACE = false;

        /// <summary>
        /// The static field <c>BUILD_DATE</c>
        /// </summary>
        public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

        [LineNumberTable(new byte[]
        {
            36, 255, 8, 71, 108, 145, 210, 140, 158, 142,
            191, 7, 116
        })]
        [Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void processIndicator(int length)
        {
            // These two internalType/describeType pairs consume two unsigned 2-byte fields
            // whatever the length is.
            if (((((int)internalType) == 1) && ((int)describeType == 112)) || ((((int)internalType) == 23) && ((int)describeType == 113)))
            {
                mare.unmarshalUB2();
                mare.unmarshalUB2();
            }
            else
            {
                // Engines below 9200 get one signed 2-byte read, and a second one for any sqlKind
                // other than 1 and 4.
                if ((int)mare.versionNumber < 9200)
                {
                    mare.unmarshalSB2();
                    if (((((sbyte)this.statement.sqlKind) != 1) && (((sbyte)this.statement.sqlKind) != 4)))
                    {
                        mare.unmarshalSB2();
                    }
                }
                else
                {
                    // Newer engines process the indicator only for sqlKind 1 or 4 or a
                    // DML-returned parameter; the -1 passed after a zero locator counts as length
                    // <= 0.
                    if (((((sbyte)statement.sqlKind) == 1) || (((sbyte)statement.sqlKind) == 4)) || isDMLReturnedParam)
                    {
                        mare.processIndicator((length <= 0), length);
                    }
                }
            }
        }

        [LineNumberTable(new byte[] { 23, 136, 154, 142 })]
        [Throws(new string[] { "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override string getString(int row_index)
        {
            string text = base.getString(row_index);
            // Cuts the text to definedColumnSize characters only when that size is positive and
            // the text is longer; for example, size 4 turns "abcdef" into "abcd".
            if (((((text != null && ((int)definedColumnSize) > 0)) && ((int)java.lang.String.instancehelper_length(text)) > definedColumnSize)))
            {
                text = java.lang.String.instancehelper_substring(text, 0, definedColumnSize);
            }
            return text;
        }

        [LineNumberTable(new byte[]
        {
            84, 136, 142, 226, 69, 136, 141, 131, 137, 135,
            142, 194, 139, 115, 142, 142, 162, 117, 110, 206, 136, 105, 105, 142, 114, 231,
            69, 162, 142, 132, 137, 167, 105, 201, 142, 162, 190, 238, 69, 202, 105, 203,
            113, 169, 206
        })]
        [Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override bool unmarshalOneRow()
        {
            // An isUseLess column skips its slot without touching the stream.
            if (isUseLess)
            {
                lastRowProcessed++;

                return false;
            }
            if (rowSpaceIndicator == null)
            {
                // With no row space, the length prefix is still read; a zero prefix ends the row
                // after its indicator fields, and any other value is read into a dropped
                // 16000-byte scratch array.
                int locatorLength = (int)mare.unmarshalUB4();
                if (locatorLength == 0)
                {
                    meta[0] = -1;
                    processIndicator(0);
                    lastRowProcessed++;

                    return false;
                }
                byte[] buffer = new byte[16000];
                mare.unmarshalCLR(buffer, 0, meta);
                processIndicator(meta[0]);

            }
            else
            {
                // The data slot, indicator slot and length slot for the current row, each taken
                // from its own base index.
                int dataOffset = columnIndex + lastRowProcessed * (int)byteLength;
                int indicatorPos = indicatorIndex + lastRowProcessed;
                int lengthPos = lengthIndex + lastRowProcessed;
                // A value the describe already marked NULL is stored as indicator -1 and length 0
                // with no prefix read; indicator fields are consumed only below engine version
                // 9200.
                if (isNullByDescribe)
                {
                    rowSpaceIndicator[indicatorPos] = -1;
                    rowSpaceIndicator[lengthPos] = 0;
                    lastRowProcessed++;
                    if ((int)mare.versionNumber < 9200)
                    {
                        processIndicator(0);
                    }
                    return false;
                }
                // A zero length prefix means no value bytes follow: the row is stored as NULL and
                // the cursor advances before the early return.
                int locatorLength = (int)mare.unmarshalUB4();
                if (locatorLength == 0)
                {
                    meta[0] = -1;
                    processIndicator(0);
                    rowSpaceIndicator[indicatorPos] = -1;
                    rowSpaceIndicator[lengthPos] = 0;
                    lastRowProcessed++;

                    return false;
                }
                // The value's bytes, at most byteLength of them, land in this row's slot.
                mare.unmarshalCLR(rowSpaceByte, dataOffset, meta, (int)byteLength);
                processIndicator(meta[0]);
                // A read length of 0 is also stored as NULL; otherwise the length is narrowed to
                // short and indicator 0 marks the value as present.
                if (meta[0] == 0)
                {
                    rowSpaceIndicator[indicatorPos] = -1;
                    rowSpaceIndicator[lengthPos] = 0;
                }
                else
                {
                    rowSpaceIndicator[lengthPos] = (short)meta[0];
                    rowSpaceIndicator[indicatorPos] = 0;
                }
            }
            lastRowProcessed++;

            return false;
        }

        [LineNumberTable(new byte[]
        {
            160, 127, 104, 142, 135, 117, 146, 110, 108, 111,
            108, 139, 108, 177, 181, 110
        })]
        [Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
        internal override void copyRow()
        {
            int sourceRow;
            // When the cursor is at 0, the row to repeat is the last one of the previous fetch
            // (row rowPrefetchInLastFetch - 1); otherwise it is the row just before the cursor.
            if (lastRowProcessed == 0)
            {
                sourceRow = statement.rowPrefetchInLastFetch;
            }
            else
            {
                sourceRow = lastRowProcessed;
            }
            int destOffset = columnIndex + lastRowProcessed * (int)byteLength;
            int srcOffset = columnIndex + (sourceRow - 1) * (int)byteLength;
            int destIndicator = indicatorIndex + lastRowProcessed;
            int srcIndicator = indicatorIndex + sourceRow - 1;
            int destLength = lengthIndex + lastRowProcessed;
            int srcLength = lengthIndex + sourceRow - 1;
            // The byte count comes from the source row's length slot, so copying a NULL row moves
            // its -1 indicator and no bytes.
            int length = (int)rowSpaceIndicator[srcLength];
            rowSpaceIndicator[destLength] = (short)length;
            rowSpaceIndicator[destIndicator] = rowSpaceIndicator[srcIndicator];
            ByteCodeHelper.arraycopy_primitive_1(rowSpaceByte, srcOffset, rowSpaceByte, destOffset, length);
            lastRowProcessed++;
        }

        [LineNumberTable(new byte[]
        {
            160, 158, 147, 147, 108, 108, 109, 109, 134, 108,
            171, 132, 208
        })]
        [Throws(new string[] { "java.sql.SQLException" })]
        internal override void saveDataFromOldDefineBuffers(byte[] data, char[] data_chars, short[] inds, int currentRowProcessed, int currentRowValue)
        {
            // Row numbers here are 1-based: currentRowValue 1 and currentRowProcessed 5 move old
            // row 4 into new row 0.
            int destOffset = columnIndex + (currentRowValue - 1) * (int)byteLength;
            int srcOffset = columnIndexLastRow + (currentRowProcessed - 1) * (int)byteLength;
            int destIndicator = indicatorIndex + currentRowValue - 1;
            int srcIndicator = indicatorIndexLastRow + currentRowProcessed - 1;
            int destLength = lengthIndex + currentRowValue - 1;
            int srcLength = lengthIndexLastRow + currentRowProcessed - 1;
            int length = (int)inds[srcLength];
            rowSpaceIndicator[destLength] = (short)length;
            rowSpaceIndicator[destIndicator] = inds[srcIndicator];
            // Only a non-zero length copies bytes; the indicator and length are transferred either
            // way.
            if (length != 0)
            {
                ByteCodeHelper.arraycopy_primitive_1(data, srcOffset, rowSpaceByte, destOffset, length);
            }
        }

        [LineNumberTable(new byte[]
        {
            160, 188, 104, 170, 130, 104, 135, 146, 212, 170, 134,
            194
        })]
        [Throws(new string[] { "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override object getObject(int currentRowValue)
        {
            // A type of 0 leaves conversion to the base class.
            if (definedColumnType == 0)
            {
                return base.getObject(currentRowValue);
            }
            if (rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(21);
            }
            // NULL rows (indicator -1) return null before the type is checked.
            if (rowSpaceIndicator[indicatorIndex + currentRowValue] != -1)
            {
                // 2004 is the only defined type accepted; any other raises error 4.
                if (definedColumnType != 2004)
                {
                    DatabaseError.throwSqlException(4);

                    return null;
                }
                return getBLOB(currentRowValue);
            }

            return null;
        }
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        }
}
