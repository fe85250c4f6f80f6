/*
 * Reads one fixed-width column value per row from the wire engine mare into shared row buffers,
 * and converts stored rows back into Java objects. Row i's bytes sit at columnIndex + i*byteLength
 * in rowSpaceByte. Its indicator and length sit at indicatorIndex + i and lengthIndex + i in the
 * one short array rowSpaceIndicator. unmarshalOneRow reads a value with unmarshalCLR, then calls
 * processIndicator to consume the indicator fields that follow it. Every row-writing method
 * advances the shared cursor lastRowProcessed. When rowSpaceIndicator is null, values are still
 * read so the stream stays in step, but nothing is kept.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
    /// <summary>
    /// The class <c>T4CBinaryFloatAccessor</c>
    /// </summary>
    [Modifiers(Modifiers.Super)]
    sealed class T4CBinaryFloatAccessor : oracle.jdbc.driver.BinaryFloatAccessor
    {
        /// <summary>
        /// The field <c>mare</c>
        /// </summary>
        internal oracle.jdbc.driver.T4CMAREngine mare;

        /// <summary>
        /// The field <c>underlyingLongRaw</c>
        /// </summary>
        internal bool underlyingLongRaw;
        /// <summary>
        /// Receives the outcome of each unmarshalCLR call; element 0 is then used as the value's
        /// length, and a 0 there is stored as a NULL row.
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

        [LineNumberTable(new byte[] {
            19, 255, 8, 71, 108, 145, 210, 140, 158, 142, 191, 7, 116
        })]
        [Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void processIndicator(int length)
		{
			// For these two internalType/describeType pairs, two unsigned 2-byte fields are
			// consumed and the length argument is not used.
			if (((((int)internalType) == 1) && ((int)describeType == 112)) || ((((int)internalType) == 23) && ((int)describeType == 113)))
			{
				mare.unmarshalUB2();
				mare.unmarshalUB2();
			}
			else
			{
				// Below engine version 9200, one signed 2-byte field is read, plus a second unless
				// sqlKind is 1 or 4; mare.processIndicator is never called on this path.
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
					// From version 9200 on, the engine handles the indicator only for sqlKind 1 or
					// 4 or a DML-returned parameter; it receives whether length is zero or
					// negative together with the length itself.
					if (((((sbyte)statement.sqlKind) == 1) || (((sbyte)statement.sqlKind) == 4)) || isDMLReturnedParam)
					{
						mare.processIndicator((length <= 0), length);
					}
				}
			}
		}

        [LineNumberTable(new byte[] { 54, 136, 154, 142 })]
        [Throws(new string[] { "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override string getString(int row_index)
		{
			string text = base.getString(row_index);
			// Cuts the base-class string to definedColumnSize characters when a positive size was
			// defined, so size 3 turns "1.25" into "1.2"; null text or a size of 0 leaves it as it
			// is.
			if (((((text != null && ((int)definedColumnSize) > 0)) && ((int)java.lang.String.instancehelper_length(text)) > definedColumnSize)))
			{
				text = java.lang.String.instancehelper_substring(text, 0, definedColumnSize);
			}
			return text;
		}

        [LineNumberTable(new byte[] {
            85, 136, 142, 226, 69, 200, 139, 115, 142, 142,
            194, 110, 206, 136, 105, 105, 142, 114, 231, 69, 162, 213, 254, 69, 142, 202,
            105, 203, 113, 169, 206
        })]
        [Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override bool unmarshalOneRow()
        {
            // A column marked isUseLess still takes a row slot but reads nothing from the stream.
            if (isUseLess)
            {
                lastRowProcessed++;

                return false;
            }
            // With no row space, the value goes into a local 16000-byte scratch array that is then
            // dropped, so the stream moves past the column and its indicators but nothing is
            // stored.
            if (rowSpaceIndicator == null)
            {
                byte[] buffer = new byte[16000];
                mare.unmarshalCLR(buffer, 0, meta);
                processIndicator(meta[0]);

            }
            else
            {
                int indicatorPos = indicatorIndex + lastRowProcessed;
                int lengthPos = lengthIndex + lastRowProcessed;
                // A column the describe already marked NULL has no value to read: the row gets
                // indicator -1 and length 0, and only engines below 9200 still consume indicator
                // fields. This path advances the cursor itself, because it returns before the
                // shared increment at the end.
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
                // Each row has a byteLength-wide slot, so columnIndex 100, byteLength 4 and row 3
                // give offset 112; unmarshalCLR is capped at byteLength bytes.
                int dataOffset = columnIndex + lastRowProcessed * (int)byteLength;
                mare.unmarshalCLR(rowSpaceByte, dataOffset, meta, (int)byteLength);
                processIndicator(meta[0]);
                // A zero length is stored as NULL (indicator -1, length 0); otherwise the length,
                // narrowed to short, goes into the length slot and indicator 0 marks a present
                // value.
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
            // Every path that does not return early advances the cursor here, so the next call
            // writes the following row.
            lastRowProcessed++;

            return false;
        }

        [LineNumberTable(new byte[]
        {
            160, 100, 104, 142, 135, 117, 146, 110, 108, 111,
            108, 139, 108, 177, 181, 110
        })]
        [Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
        internal override void copyRow()
        {
            int sourceRow;
            // Copies the previous row into the current one; at row 0 the source is the last row of
            // the previous fetch. With rowPrefetchInLastFetch 10, row 9 is copied into row 0 of
            // the same buffers.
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
            // The source row's stored length sets how many bytes are copied, so a NULL source
            // copies 0 bytes along with its -1 indicator.
            int length = (int)rowSpaceIndicator[srcLength];
            rowSpaceIndicator[destLength] = (short)length;
            rowSpaceIndicator[destIndicator] = rowSpaceIndicator[srcIndicator];
            ByteCodeHelper.arraycopy_primitive_1(rowSpaceByte, srcOffset, rowSpaceByte, destOffset, length);
            lastRowProcessed++;
        }

        [LineNumberTable(new byte[]
        {
            160, 131, 147, 147, 108, 108, 109, 109, 134, 108,
            171, 132, 208
        })]
        [Throws(new string[] { "java.sql.SQLException" })]
        internal override void saveDataFromOldDefineBuffers(byte[] data, char[] data_chars, short[] inds, int currentRowProcessed, int currentRowValue)
        {
            // Moves one row from an older buffer set (data and inds, addressed by the LastRow base
            // indexes) into the current buffers; both row numbers are 1-based, so each is reduced
            // by one before scaling. data_chars is not used.
            int destOffset = columnIndex + (currentRowValue - 1) * (int)byteLength;
            int srcOffset = columnIndexLastRow + (currentRowProcessed - 1) * (int)byteLength;
            int destIndicator = indicatorIndex + currentRowValue - 1;
            int srcIndicator = indicatorIndexLastRow + currentRowProcessed - 1;
            int destLength = lengthIndex + currentRowValue - 1;
            int srcLength = lengthIndexLastRow + currentRowProcessed - 1;
            int length = (int)inds[srcLength];
            rowSpaceIndicator[destLength] = (short)length;
            rowSpaceIndicator[destIndicator] = inds[srcIndicator];
            // The indicator and length are always carried over, but bytes are copied only when the
            // length is non-zero.
            if (length != 0)
            {
                ByteCodeHelper.arraycopy_primitive_1(data, srcOffset, rowSpaceByte, destOffset, length);
            }
        }

        [LineNumberTable(new byte[]
        {
            160, 158, 104, 170, 130, 104, 135, 149, 255, 127,
            72, 170, 180, 181, 244, 69, 244, 69, 170, 180, 170, 244, 71, 170, 134, 194
        })]
        [Throws(new string[] { "java.sql.SQLException" })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal override object getObject(int currentRowValue)
        {
            // With no defined column type, conversion is left to the base class.
            if (definedColumnType == 0)
            {
                return base.getObject(currentRowValue);
            }
            if (rowSpaceIndicator == null)
            {
                DatabaseError.throwSqlException(21);
            }
            // An indicator of -1 marks NULL and yields null whatever the defined type is.
            if (rowSpaceIndicator[indicatorIndex + currentRowValue] != -1)
            {
                // The defined type picks the conversion: the byte-array types use getBytes, the
                // character types use getString, the integer, float and double types are boxed as
                // Java wrappers, the two decimal types use getBigDecimal, and 100 uses
                // getBINARY_FLOAT; any other type raises error 4.
                switch (definedColumnType)
                {
                    case -2:
                    case -3:
                    case -4:
                        return getBytes(currentRowValue);

                    case -1:
                    case 1:
                    case 12:
                        return getString(currentRowValue);

                    case 4:
                        return new java.lang.Integer(getInt(currentRowValue));

                    case -5:
                        return new java.lang.Long(getLong(currentRowValue));

                    case 5:
                        return new java.lang.Short(getShort(currentRowValue));

                    case 7:
                        return new java.lang.Float(getFloat(currentRowValue));

                    case 8:
                    case 6:
                        return new java.lang.Double(getDouble(currentRowValue));

                    case -6:
                        return new java.lang.Byte(getByte(currentRowValue));

                    case 2:
                    case 3:
                        return getBigDecimal(currentRowValue);

                    case 100:
                        return getBINARY_FLOAT(currentRowValue);
                }
                DatabaseError.throwSqlException(4);

                return null;
            }

            return null;
        }
        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        }
}
