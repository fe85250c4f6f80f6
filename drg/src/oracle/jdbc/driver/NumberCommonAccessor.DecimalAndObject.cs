/*
 * Decodes one row's numeric column value from the shared row buffer into a double, a BigDecimal, a
 * string, an oracle.sql.NUMBER or raw bytes. Every reader finds the value at columnIndex +
 * byteLength * index + 1 in rowSpaceByte, reads the length byte just before it, and checks
 * rowSpaceIndicator first, where -1 marks a null row. The first value byte is an exponent whose
 * high bit gives the sign, and each later byte holds one base-100 digit. For positive values that
 * digit is the byte minus 1; for negative values it is 101 minus the byte. getBigDecimaln builds
 * its exact value in the instance scratch array digs, so each call overwrites what the last call
 * left there.
 */
#pragma warning disable 109

namespace oracle.jdbc.driver {
    internal partial class NumberCommonAccessor : oracle.jdbc.driver.Accessor {
        /// <summary>
        /// Computes the value as a double by adding up groups of base-100 digits, each scaled by a
        /// factorTable entry chosen from the exponent and the digit position; a null row gives 0.0.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(new byte[] { 
            168, 77, 134, 104, 199, 181, 103, 114, 134, 165, 
            135, 229, 75, 234, 69, 106, 134, 146, 138, 142, 
            229, 72, 148, 143, 218, 147, 162, 191, 2, 162, 
            223, 17, 226, 70, 105, 63, 50, 235, 75, 104, 
            138, 144, 133, 112, 230, 72, 148, 143, 218, 148, 
            165, 191, 4, 162, 223, 20, 226, 70, 105, 63, 
            54, 235, 69, 197, 163
         })]
        internal virtual double getDoubleImprecise(int index) {
            double result = 0.0;

            // A missing indicator array raises a SQLException through DatabaseError with code 21
            // before any buffer is read.
            if (this.rowSpaceIndicator == null)global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);;

            if (this.rowSpaceIndicator[this.indicatorIndex + index] == -1) return result;

            byte[] bytes = this.rowSpaceByte;

            // Example: columnIndex 10, byteLength 22 and index 2 give offset 55, so the length
            // byte is at 54 and the exponent byte at 55.
            int offset = this.columnIndex + this.byteLength * index + 1;

            // The length counts the exponent byte as well as the digit bytes, so digitCount is
            // length - 1.
            int length = ((sbyte) bytes[offset - 1]);
            int exponentByte = ((sbyte) bytes[offset + 0]);

            double mantissa = 0.0;
            int start = offset + 1;

            if ((exponentByte & 0x80) != 0){
                // A lone 0x80 exponent byte encodes zero; the two-byte form 0xFF followed by 101
                // is returned as positive infinity.
                if (exponentByte == -128 && length == 1) return 0.0;
                if (length == 2 && exponentByte == -1 && ((sbyte) bytes[offset + 1]) == 101) return double.PositiveInfinity;

                // Clearing bit 7 and subtracting 65, then narrowing to sbyte, turns the biased
                // byte into a signed base-100 exponent. For example, 0xC1 becomes 0.
                int exponent = ((sbyte) ((exponentByte & ~0x80) - 65));
                int digitCount = length - 1;
                int factorIndex = 127 - exponent;

                // The digitCount % 4 leading digits are folded first, so that the loop below
                // always takes whole groups of four. The factor index points at the last digit of
                // the group.
                switch (digitCount % 4){
                case 1:
                    mantissa = (((sbyte) bytes[start]) - 1) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex];
                    break;

                case 2:
                    mantissa = ((((sbyte) bytes[start]) - 1) * 100 + (((sbyte) bytes[start + 1]) - 1)) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + 1];
                    break;

                case 3:
                    mantissa = ((((sbyte) bytes[start]) - 1) * 10000 + (((sbyte) bytes[start + 1]) - 1) * 100 + (((sbyte) bytes[start + 2]) - 1)) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + 2];
                    break;

                case 0:
                    break;
                }

                // Each pass packs four base-100 digits into one integer of up to 99999999 and
                // scales it by the factor of the group's last digit.
                for (int pos = digitCount % 4; pos < digitCount; pos += 4){
                    mantissa = mantissa + ((((sbyte) bytes[start + pos]) - 1) * 1000000 + (((sbyte) bytes[start + pos + 1]) - 1) * 10000 + (((sbyte) bytes[start + pos + 2]) - 1) * 100 + (((sbyte) bytes[start + pos + 3]) - 1)) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + pos + 3];
                }
            } else {
                // A lone 0x00 exponent byte is the negative-infinity marker.
                if (exponentByte == 0 && length == 1) return double.NegativeInfinity;

                // Negative values store the complemented exponent, so the byte is inverted before
                // the same bias is removed.
                int exponent = ((sbyte) (((exponentByte ^ -1) & ~0x80) - 65));
                int digitCount = length - 1;

                // The trailing byte is not a digit and is dropped, except when there are exactly
                // 20 digit bytes and the last one is not 102.
                if (digitCount != 20 || ((sbyte) bytes[offset + digitCount]) == 102)--digitCount;

                int factorIndex = 127 - exponent;

                switch (digitCount % 4){
                case 1:
                    mantissa = (101 - ((sbyte) bytes[start])) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex];
                    break;

                case 2:
                    mantissa = ((101 - ((sbyte) bytes[start])) * 100 + (101 - ((sbyte) bytes[start + 1]))) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + 1];
                    break;

                case 3:
                    mantissa = ((101 - ((sbyte) bytes[start])) * 10000 + (101 - ((sbyte) bytes[start + 1])) * 100 + (101 - ((sbyte) bytes[start + 2]))) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + 2];
                    break;

                case 0:
                    break;
                }

                for (int pos = digitCount % 4; pos < digitCount; pos += 4){
                    mantissa = mantissa + ((101 - ((sbyte) bytes[start + pos])) * 1000000 + (101 - ((sbyte) bytes[start + pos + 1])) * 10000 + (101 - ((sbyte) bytes[start + pos + 2])) * 100 + (101 - ((sbyte) bytes[start + pos + 3]))) * global::oracle.jdbc.driver.NumberCommonAccessor.factorTable[factorIndex + pos + 3];
                }

                // The digits were accumulated as a magnitude, so the sign is applied only at the
                // end.
                mantissa = -mantissa;
            }

            result = mantissa;

            return result;
        }

        /// <summary>
        /// Builds an exact BigDecimal. It regroups the base-100 digits into base-10000 chunks, and
        /// each chunk multiplies the base-65536 limbs in digs by 10000 and adds itself. The limbs
        /// then become a big-endian magnitude for BigInteger. Zero returns BIGDEC_ZERO, and the
        /// infinity markers call throwOverflow.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(new byte[] { 
            181, 109, 130, 104, 199, 181, 103, 114, 134, 105, 
            42, 168, 98, 131, 100, 162, 229, 69, 131, 234, 
            72, 106, 134, 210, 134, 99, 174, 101, 102, 139, 
            133, 99, 134, 101, 156, 145, 137, 102, 137, 151, 
            232, 75, 168, 134, 99, 176, 133, 112, 134, 134, 
            139, 133, 99, 134, 101, 157, 146, 134, 102, 137, 
            152, 200, 132, 102, 167, 134, 135, 136, 132, 191, 
            34, 140, 134, 191, 2, 204, 131, 134, 131, 102, 
            55, 168, 101, 39, 200, 178, 132, 191, 37, 140, 
            134, 191, 4, 204, 131, 134, 131, 102, 56, 168, 
            101, 39, 200, 173, 138, 138, 119, 241, 61, 232, 
            70, 100, 146, 172, 235, 75, 148, 135, 105, 137, 
            138, 137, 121, 245, 59, 232, 72, 217, 105, 137, 
            138, 137, 119, 247, 59, 232, 72, 102, 244, 69, 
            139, 203
         })]
        internal virtual global::java.math.BigDecimal getBigDecimaln(int index){
            var result = default(global::java.math.BigDecimal);

            if (this.rowSpaceIndicator == null)global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);;

            if (this.rowSpaceIndicator[this.indicatorIndex + index] == -1) return result;

            byte[] bytes = this.rowSpaceByte;

            int offset = this.columnIndex + this.byteLength * index + 1;
            int length = ((sbyte) bytes[offset - 1]);

            // digs is shared instance state, so all 27 limbs are cleared before reuse.
            for (int i = 0; i < 27; ++i){
                this.digs[i] = 0;
            }

            int pos = 1;
            // firstDigit is the index of the most significant limb in use. digs[26] is the least
            // significant limb, kept in value until the end.
            int firstDigit = 26;
            int exponentByte = ((sbyte) bytes[offset]);
            int dropDigit = 0;
            int sign, exponent, digitCount, remaining, scale, value;

            if ((exponentByte & 0x80) != 0){
                if (exponentByte == -128 && length == 1) return global::oracle.jdbc.driver.NumberCommonAccessor.BIGDEC_ZERO;
                if (length == 2 && exponentByte == -1 && ((sbyte) bytes[offset + 1]) == 101)throwOverflow();;

                sign = 1;
                exponent = ((sbyte) ((exponentByte & ~0x80) - 65));
                digitCount = length - 1;
                remaining = digitCount - 1;
                // Shift binds looser than subtraction, so this is (exponent - digitCount + 1) * 2:
                // the power of ten of the last stored base-100 digit.
                scale = exponent - digitCount + 1 << 1;

                // A positive power means an integer with trailing zero pairs. The scale becomes 0
                // and remaining is set so that padding zeros are generated in place of the missing
                // digits.
                if (scale > 0){
                    scale = 0;
                    remaining = exponent;
                } else if (scale < 0) {
                    // If the last base-100 digit ends in decimal 0, one decimal digit is dropped
                    // so that the scale is one smaller.
                    dropDigit = ((((sbyte) bytes[offset + digitCount]) - 1) % 10) != 0 ? 0 : 1;
                }

                value = ((sbyte) bytes[offset + pos++]) - 1;

                // An odd remaining count pulls one more digit, or a zero pad, into value, so that
                // later steps always consume two base-100 digits (four decimal digits) at a time.
                for (; (remaining & 1) != 0; --remaining){
                    if (pos > digitCount) {
                        value *= 100;
                    } else {
                        value = value * 100 + (((sbyte) bytes[offset + pos++]) - 1);
                    }
                }
            } else {
                if (exponentByte == 0 && length == 1)throwOverflow();;

                sign = -1;
                exponent = ((sbyte) (((exponentByte ^ -1) & ~0x80) - 65));
                digitCount = length - 1;

                if (digitCount != 20 || ((sbyte) bytes[offset + digitCount]) == 102)--digitCount;

                remaining = digitCount - 1;
                scale = exponent - digitCount + 1 << 1;

                if (scale > 0){
                    scale = 0;
                    remaining = exponent;
                } else if (scale < 0) {
                    dropDigit = ((101 - ((sbyte) bytes[offset + digitCount])) % 10) != 0 ? 0 : 1;
                }

                value = 101 - ((sbyte) bytes[offset + pos++]);

                for (; (remaining & 1) != 0; --remaining){
                    if (pos > digitCount) {
                        value *= 100;
                    } else {
                        value = value * 100 + (101 - ((sbyte) bytes[offset + pos++]));
                    }
                }
            }

            // Dropping the digit shifts everything right by one decimal place. Example 1.5, stored
            // as digits 1 and 50: value 150 becomes 15 and scale -2 becomes -1.
            if (dropDigit != 0) {
                ++scale;
                value /= 10;
            }

            int count, chunk;
            // Before the last pair, two full digit bytes remain; from there on the tail is read
            // with padding.
            int lastPair = digitCount - 1;

            // Each pass makes the next base-10000 chunk, with value as its high part, and then
            // folds any overflow past 16 bits into the higher limbs.
            while (remaining != 0){
                if (sign == 1) {
                    if (dropDigit != 0) {
                        // With a dropped digit, the four decimal digits straddle three bytes: the
                        // last decimal of the previous byte, the whole next byte, and the tens of
                        // the one after it.
                        chunk = (((sbyte) bytes[offset + pos - 1]) - 1) % 10 * 1000 + (((sbyte) bytes[offset + pos + 0]) - 1) * 10 + (((sbyte) bytes[offset + pos + 1]) - 1) / 10 + value * 10000;
                        pos += 2;
                    } else if (pos < lastPair) {
                        chunk = (((sbyte) bytes[offset + pos + 0]) - 1) * 100 + (((sbyte) bytes[offset + pos + 1]) - 1) + value * 10000;
                        pos += 2;
                    } else {
                        // The leftover bytes, if any, are padded with zero base-100 digits until
                        // the chunk holds four decimal places.
                        chunk = 0;

                        if (pos <= digitCount) {
                            for (count = 0; pos <= digitCount; ++count){
                                chunk = chunk * 100 + (((sbyte) bytes[offset + pos++]) - 1);
                            }

                            for (; count < 2; ++count){
                                chunk *= 100;
                            }
                        }

                        chunk += value * 10000;
                    }
                } else if (dropDigit != 0) {
                    chunk = (101 - ((sbyte) bytes[offset + pos - 1])) % 10 * 1000 + (101 - ((sbyte) bytes[offset + pos + 0])) * 10 + (101 - ((sbyte) bytes[offset + pos + 1])) / 10 + value * 10000;
                    pos += 2;
                } else if (pos < lastPair) {
                    chunk = (101 - ((sbyte) bytes[offset + pos + 0])) * 100 + (101 - ((sbyte) bytes[offset + pos + 1])) + value * 10000;
                    pos += 2;
                } else {
                    chunk = 0;

                    if (pos <= digitCount) {
                        for (count = 0; pos <= digitCount; ++count){
                            chunk = chunk * 100 + (101 - ((sbyte) bytes[offset + pos++]));
                        }

                        for (; count < 2; ++count){
                            chunk *= 100;
                        }
                    }

                    chunk += value * 10000;
                }

                // The low 16 bits stay in value as the pending least significant limb.
                value = chunk & 65535;

                // Multiplies the higher limbs by 10000 while carrying chunk >> 16 upward, from
                // digs[25] to firstDigit.
                for (count = 25; count >= firstDigit; --count){
                    chunk = (chunk >> 16) + this.digs[count] * 10000;
                    this.digs[count] = chunk & 65535;
                }

                // A carry left over after the top limb opens a new most significant limb.
                if ((chunk >> 16) != 0)this.digs[--firstDigit] = chunk >> 16;;

                remaining -= 2;
            }

            this.digs[26] = value;

            // The top limb's high byte decides whether the magnitude needs a leading byte for it.
            int leadByte = ((sbyte) (this.digs[firstDigit] >> 8 & 255));

            int at;
            byte[] magnitude;

            // When that high byte is zero, the top limb is written as a single byte and the other
            // limbs are shifted one place forward. Otherwise every limb takes two bytes.
            if (leadByte == 0){
                magnitude = new byte[global::oracle.jdbc.driver.NumberCommonAccessor.MANTISSA_SIZE - (firstDigit << 1)];

                for (int j = 26; j > firstDigit; --j){
                    at = j - firstDigit << 1;
                    magnitude[at - 1] = ((byte) (this.digs[j] >> 8 & 255));
                    magnitude[at] = ((byte) (this.digs[j] & 255));
                }

                magnitude[0] = ((byte) (this.digs[firstDigit] & 255));
            } else {
                magnitude = new byte[54 - (firstDigit << 1)];

                for (int j = 26; j > firstDigit; --j){
                    at = j - firstDigit << 1;
                    magnitude[at + 0] = ((byte) (this.digs[j] >> 8 & 255));
                    magnitude[at + 1] = ((byte) (this.digs[j] & 255));
                }

                magnitude[0] = ((byte) leadByte);
                magnitude[1] = ((byte) (this.digs[firstDigit] & 255));
            }

            // The scale here counts powers of ten, so BigDecimal gets its negation. For 1.5 the
            // magnitude is {15} with scale 1.
            var unscaled = new global::java.math.BigInteger(sign, magnitude);
            result = new global::java.math.BigDecimal(unscaled, -scale);
            return result;
        }

        /// <summary>
        /// Returns the BigDecimal from getBigDecimal(index) with its scale set to the requested
        /// one; a null row gives null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] { 182, 125, 104, 199, 146, 194 })]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        internal override global::java.math.BigDecimal getBigDecimal(int index, int scale) {
            var result = default(global::java.math.BigDecimal);

            if (this.rowSpaceIndicator == null)global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);;

            if (this.rowSpaceIndicator[this.indicatorIndex + index] == -1) return result;

            // Rounding mode 6 is BigDecimal.ROUND_HALF_EVEN.
            result = this.getBigDecimal(index).setScale(scale, 6);
            return result;
        }

        /// <summary>
        /// Formats the value as text with oracle.sql.NUMBER; null rows give null. Results of more
        /// than 38 characters switch to an exponent form.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(new byte[] { 
            182, 152, 130, 104, 199, 181, 103, 114, 230, 161, 
            25, 135, 138, 232, 73, 104, 137, 124, 134, 233, 
            74, 204, 107, 139, 133, 171, 134, 141, 168, 110, 
            130, 133, 207, 173, 191, 11, 242, 70
         })]
        internal override string getString(int index) {
            var result = default(string);

            if (this.rowSpaceIndicator == null)global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);;

            if (this.rowSpaceIndicator[this.indicatorIndex + index] == -1) return result;

            byte[] bytes = this.rowSpaceByte;

            int offset = this.columnIndex + this.byteLength * index + 1;
            int length = ((sbyte) bytes[offset - 1]);
            // The number bytes are copied without the length byte so that NUMBER sees only the
            // encoded value.
            byte[] numberBytes = new byte[length];

            global::System.Array.Copy(bytes, offset, numberBytes, 0, length);
            var number = new global::oracle.sql.NUMBER(numberBytes);
            string text = global::oracle.sql.NUMBER.toString(numberBytes);
            // The length is counted in characters of the plain text. A leading "0." or "-0." does
            // not count its zero.
            int digitCount = text.Length;

            if (text.StartsWith("0.", global::System.StringComparison.Ordinal) || text.StartsWith("-0.", global::System.StringComparison.Ordinal))digitCount--;;

            if (digitCount > 38) {
                // The exponent-form text is then rewritten so the mantissa has no trailing zeros
                // and the exponent has no plus sign.
                text = number.toText(-44, (global::java.text.DecimalFormatSymbols) null);

                int exponentPos = text.IndexOf('E');
                int plusPos = text.IndexOf('+');

                if (exponentPos == -1)exponentPos = text.IndexOf('e');;

                // Trailing zeros are removed by walking back from the character before the
                // exponent marker. For example, "1.2300E+45" keeps "1.23".
                int end = exponentPos - 1;

                while (text[end] == '0')end--;;

                string mantissaText = text.Substring(0, end + 1);
                string exponentText;

                // The exponent digits start after '+' if one is present, otherwise after the
                // marker, so "1.2300E+45" becomes "1.23E45".
                if (plusPos > 0)exponentText = text.Substring(plusPos + 1);
                else exponentText = text.Substring(exponentPos + 1);

                result = global::java.lang.String.instancehelper_trim(new global::java.lang.StringBuffer().append(mantissaText).append("E").append(exponentText).toString());
                return result;
            } else {
                // Shorter values are formatted with toText(38, null) and trimmed.
                result = global::java.lang.String.instancehelper_trim(number.toText(38, (global::java.text.DecimalFormatSymbols) null));
                return result;
            }
        }

        /// <summary>
        /// The type map plays no part; the value is the one getObject(index) returns.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(6404)]
        internal override object getObject(int index, global::java.util.Map map) {
            return this.getObject(index);
        }

        /// <summary>
        /// Returns the NUMBER from getNUMBER(index) as a Datum, leaving null checks to that call.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(6418)]
        internal override global::oracle.sql.Datum getOracleObject(int index) {
            var result = default(global::oracle.sql.Datum);
            var number = this.getNUMBER(index);
            result = number;
            return result;
        }

        /// <summary>
        /// Returns a copy of the stored number bytes, without the leading length byte; null rows
        /// give null.
        /// </summary>
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.ThrowsAttribute(typeof(global::java.sql.SQLException))]
        [global::IKVM.Attributes.LineNumberTable(new byte[] { 184, 178, 130, 104, 199, 146, 114, 139, 135, 175 })]
        internal override byte[] getBytes(int index) {
            var result = default(byte[]);

            if (this.rowSpaceIndicator == null)global::oracle.jdbc.driver.DatabaseError.throwSqlException(21);;

            if (this.rowSpaceIndicator[this.indicatorIndex + index] == -1) return result;

            int offset = this.columnIndex + this.byteLength * index + 1;

            int length = ((sbyte) this.rowSpaceByte[offset - 1]);

            result = new byte[length];
            global::System.Array.Copy(this.rowSpaceByte, offset, result, 0, length);
            return result;
        }
    }
}
