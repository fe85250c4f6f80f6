/*
 * Builds one request over the marshaling engine meg and reads back its reply. marshal copies the
 * caller's statement, bind and define arrays into fields, then builds column define descriptors
 * (initDefinesDefinition) and bind descriptors (initBindsDefinition), computes the options bitmask
 * (setOptions) and the al8i4 values, and writes everything through marshalAll. receive then reads
 * tagged messages until tag 4 ends the call, filling accessors as rows arrive. receiveState links
 * the calls: marshal needs 0, receive moves it through 1 and 2, and 3 means rows are still
 * pending, which continueReadRow resumes and getNumRows reports as -2.
 */
namespace oracle.jdbc.driver {
[IKVM.Attributes.ModifiersAttribute(IKVM.Attributes.Modifiers.Super)]
internal sealed partial class T4C8Oall : oracle.jdbc.driver.T4CTTIfun {
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[System.Runtime.CompilerServices.SpecialName]
public static void ecm() {}

/// <summary>
/// Fills oacdefDefines with one descriptor per requested column type. It reads meg, conversion,
/// dbCharSet and NCharSet, so it must run after marshal has stored them, as marshal does. defCols
/// is set here and later drives both the define count in marshalPisdef and the define loop in
/// marshalAll.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.LineNumberTable(new byte[] { 165, 6, 103, 140, 106, 98, 238, 60, 230, 70, 113,
                                              143, 120, 117, 134, 98, 221, 130, 100, 103, 101, 104,
                                              169, 226, 70, 146, 221, 151, 101, 134, 252, 27, 233,
                                              107 })]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
internal void initDefinesDefinition() {
    this.defCols = 0;
    // The first zero type ends the list, so {1, 2, 0, 5} gives defCols 2; with no zero, defCols
    // equals the array length.
    for (int index = 0; index < this.definedColumnType.Length; index++) {
        if (this.definedColumnType[index] == 0) {
            break;
        }
        this.defCols++;
    }
    this.oacdefDefines = new oracle.jdbc.driver.T4CTTIoac[this.defCols];
    for (int index = 0; index < this.oacdefDefines.Length; index++) {
        oracle.jdbc.driver.T4CTTIoac.dwa();
        this.oacdefDefines[index] = new oracle.jdbc.driver.T4CTTIoac(meg);
        short internalType = (short)oracleStatement.getInternalType(this.
                                                                     definedColumnType[index]);
        // Types that match none of the branches below keep this unbounded maximum length.
        int maxLen = int.MaxValue;
        int csform = 1;
        // The form-of-use array may be null or shorter than the type list; a missing entry leaves
        // the default form 1.
        if (this.definedColumnFormOfUse != null && this.definedColumnFormOfUse.Length > index &&
            this.definedColumnFormOfUse[index] == 2) {
            csform = 2;
        }
        // The branches form a single else-if chain, so type 8 becomes 1 and type 24 becomes 23,
        // and both keep maxLen int.MaxValue. A column that arrives as 24 therefore never reaches
        // the 4000 limit applied to a column that arrives as 23.
        if (internalType == 8) {
            internalType = 1;
        } else if (internalType == 24) {
            internalType = 23;
        } else if (internalType == 1 ||
                   internalType == 96) {
            internalType = 1;
            // With sMaxCharSize 3 the default is 4000 * 3 = 12000; a defined size of 100 lowers it
            // to 100 * 3 = 300.
            maxLen = 4000 * conversion.sMaxCharSize;
            if (this.definedColumnSize != null && this.definedColumnSize.Length > index &&
                this.definedColumnSize[index] > 0) {
                maxLen = this.definedColumnSize[index] * conversion.sMaxCharSize;
            }
        } else if (internalType == 23) {
            maxLen = 4000;
        }
        oacdefDefines[index].init(internalType, maxLen, dbCharSet, NCharSet, (short)csform);
    }
}

/// <summary>
/// Fills the shared scratch descriptor oac for each bind position from bindIndicators, then keeps
/// the stored entry in oacdef when isOldSufficient accepts it. Otherwise it stores a copy. It
/// returns true when the array was resized or any entry was replaced; marshal saves this as
/// sendBindsDefinition, which controls option bit 8 and whether marshalAll writes the bind types.
/// For every bind, bindIndicators holds 10 shorts starting at bindIndicatorSubRange + 5: +0 is the
/// external type, +1 the precision, +2 the maximum size and +9 the character set form.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 163, 255, 130, 138, 98, 205, 167, 162, 162, 238,
                                              74, 207, 169, 238, 69, 139, 104, 137, 103, 191, 4,
                                              140, 146, 120, 137, 145, 110, 223, 9, 144, 146, 169,
                                              209, 143, 146, 114, 255, 25, 69, 188, 255, 22, 72,
                                              241, 69, 140, 109, 236, 69, 236, 69, 140, 180, 255,
                                              15, 72, 255, 4, 78, 238, 69, 199, 223, 12, 140, 234,
                                              70, 174, 101, 144, 249, 69, 206, 105, 136, 101, 230,
                                              70, 133, 242, 77, 223, 1, 252, 69, 240, 73, 100, 228,
                                              70, 111, 131, 254, 69, 245, 69, 146, 101, 226, 159,
                                              32, 233, 160, 230, 99, 142 })]
internal bool initBindsDefinition(oracle.jdbc.driver.T4CTTIoac[] oacdef) {
    bool needToResend = false;
    // A previous descriptor array of the wrong length cannot be reused, so a fresh one is made and
    // the whole bind definition is sent again. The fresh array also replaces the stored field.
    if (oacdef.Length != this.numberOfBindPositions) {
        needToResend = true;
        oacdef = new oracle.jdbc.driver.T4CTTIoac[this.numberOfBindPositions];
        // The parameter was reassigned, so the field must be updated as well; marshalAll and
        // marshal's return value read the field, not the local.
        this.oacdefBindsSent = oacdef;
    }
    short[] tmpBindIndicators = bindIndicators;
    int count = 0;
    for (int i = 0; i < numberOfBindPositions; i++) {
        // With bindIndicatorSubRange 0 and i = 2, cursor is 25, so the type is read from index 25
        // and the form from index 34.
        int cursor = bindIndicatorSubRange + 5 + (10 * i);
        int csfrm = tmpBindIndicators[cursor + 9];
        int externalType = tmpBindIndicators[cursor + 0] & 0xffff;
        int maxLen;
        // Types 8 and 24 are limited to 32760 in PL/SQL statements (types 1 and 4) and are
        // unbounded otherwise.
        if (externalType == 8 || externalType == 24) {
            if (plsql) {
                maxLen = 32760;
            } else {
                maxLen = int.MaxValue;
            }
            oac.init((short)externalType, maxLen, dbCharSet, NCharSet, (short)csfrm);
        } else if (externalType == 998) {
            if (outBindAccessors != null && outBindAccessors[i] != null) {
                this.oac.init((oracle.jdbc.driver.PlsqlIndexTableAccessor)outBindAccessors[i]);
                count++;
            } else if (ibtBindIndicators[6 + (count * 8)] != 0) {
                short ibtInternalElementType =
                    (short)ibtBindIndicators[6 + (count * 8)];
                // The element count is assembled from the entries at +2 and +3, and the element
                // length is taken from +1.
                int ibtMaxNumberOfElements = ibtBindIndicators[6 + (count * 8) + 2] << 16 &
                                             0xffff000 |
                                             ibtBindIndicators[6 + (count * 8) + 3];
                int ibtMaxLengthOfElements =
                    ibtBindIndicators[6 + (count * 8) + 1];

                oac.initIbt(ibtInternalElementType, ibtMaxNumberOfElements, ibtMaxLengthOfElements);
                count++;
            } else {
                // Throws when neither an out-bind accessor nor a nonzero element type is available
                // for this table bind.
                DatabaseError.throwSqlException("INTERNAL ERROR: Binding PLSQL index-by table but no type defined", (string)null,
                                                -1);
            }
        } else if (externalType == 109 || externalType == 111) {
            // Types 109 and 111 take their object type from the out-bind accessor if there is one,
            // otherwise from parameterOtype for the first batch row, with a maximum length of 11
            // for 109 and 4000 for 111.
            if (outBindAccessors != null && outBindAccessors[i] != null) {
                if (outBindAccessors[i].internalOtype != null) {
                    oac.init((oracle.jdbc.oracore.OracleTypeADT)((oracle.jdbc.driver.TypeAccessor)outBindAccessors[i]).internalOtype,
                             externalType, (externalType == 109 ? 11 : 4000));
                }
            } else if (parameterOtype != null && parameterOtype[oracleStatement.firstRowInBatch] != null) {
                oac.init(parameterOtype[oracleStatement.firstRowInBatch][i], externalType,
                         (externalType == 109 ? 11 : 4000));
            } else {
                DatabaseError.throwSqlException("INTERNAL ERROR: Binding NAMED_TYPE but no type defined", (string)null, -1);
            }
        } else if (externalType == 994) {
            // returnParamMeta has 3 header ints, then 3 ints per bind: the type at 3 + 3i and the
            // maximum length at 3 + 3i + 2. For i = 1 these are indices 6 and 8.
            int[] rpm = oracleStatement.returnParamMeta;
            externalType = rpm[3 + i * 3 + 0];
            maxLen = rpm[3 + i * 3 + 2];
            if (externalType == 109 || externalType == 111) {
                oracle.jdbc.driver.TypeAccessor accessor = (oracle.jdbc.driver.TypeAccessor)oracleStatement.
                                                            returnParamAccessors[i];
                oac.init((oracle.jdbc.oracore.OracleTypeADT)accessor.internalOtype, (int)(short)externalType,
                         (externalType == 109 ? 11 : 4000));
            } else {
                oac.init((short)externalType, maxLen, dbCharSet, NCharSet, (short)csfrm);
            }
        } else {
            // For all other types the precision comes from +1. Only when it is zero is a length
            // derived below, based on statement type and character set form.
            int precision = tmpBindIndicators[cursor + 1] & 0xffff;
            if (precision == 0) {
                // Type 1 statements, and type 4 statements on server version 10200 or later, get a
                // fixed 32512.
                if (typeOfStatement == 1 ||
                    (oracleStatement.connection.versionNumber >= 10200 &&
                    typeOfStatement == 4)) {
                    precision = 32512;
                } else if (typeOfStatement == 4) {
                    // For type 4 on older servers the size is scaled for form 2 and then raised to
                    // at least 4001. With maxNCharSize 2, a size of 100 gives 200 and is raised to
                    // 4001, while 3000 gives 6000, which is kept.
                    int maxSize = tmpBindIndicators[cursor + 2] & 0xffff;
                    if (csfrm == 2) {
                        maxSize *= this.conversion.maxNCharSize;
                    }
                    precision = (maxSize <= 4001) ? 4001 : maxSize;
                } else {
                    // Type 996 doubles the size, and other types drop one from sizes above 1, so
                    // 11 becomes 10 and 1 stays 1. The result is then scaled by the character
                    // width.
                    precision = tmpBindIndicators[cursor + 2] & 0xffff;
                    if (externalType == 996) {
                        precision = precision * 2;
                    } else {
                        if (precision > 1) {
                            precision += -1;
                        }
                    }
                    if (csfrm == 2) {
                        precision *= this.conversion.maxNCharSize;
                    } else {
                        if (((oracle.jdbc.driver.T4CConnection)oracleStatement.connection).retainV9BehaviorForLong &&
                            precision <= 4000) {
                            // With retainV9BehaviorForLong set and sMaxCharSize 3, a precision of
                            // 2000 gives min(6000, 4000) = 4000.
                            precision = java.lang.Math.min(precision * conversion.sMaxCharSize,
                                                             4000);
                        } else {
                            precision *= conversion.sMaxCharSize;
                        }
                    }
                }
                // If every path still yields zero, the constant UOPF_EXE is used instead.
                if (precision == 0) {
                    precision = UOPF_EXE;
                }
            }
            // Types 9 and 996 are sent as type 1 only after the precision is computed, so the
            // doubling for 996 has already been applied.
            if (externalType == 9 || externalType == 996) {
                externalType = 1;
            }
            oac.init((short)externalType, precision, dbCharSet, NCharSet, (short)csfrm);
        }
        // oac is reused for every position, so a copy is stored; storing oac itself would make
        // every entry the same object.
        if (oacdef[i] == null || !oac.isOldSufficient(oacdef[i])) {
            oracle.jdbc.driver.T4CTTIoac.dwa();
            oracle.jdbc.driver.T4CTTIoac tmpOac = new oracle.jdbc.driver.T4CTTIoac(this.oac);
            oacdef[i] = tmpOac;
            needToResend = true;
        }
    }

    if (needToResend) {
        // Whenever the definition is resent, the statement's postponed-column count is reset to 0.
        oracleStatement.nbPostPonedColumns[0] = 0;
    }

    return needToResend;
}

/// <summary>
/// Turns the three phase flags into the options bitmask. It also reads typeOfStatement, the bind
/// count, autoCommitSet, sendBindsDefinition and sendDefines, so marshal calls it only after those
/// are set. The accepted combinations are describe only, describe with define, define with parse
/// (with or without describe), and parse only; any other combination, such as no flags or describe
/// with parse but no define, throws error 432.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.LineNumberTable(new byte[] { 158, 16, 137, 163, 105, 106, 105, 108, 140, 99, 229,
                                              69, 223, 6, 137, 229, 69, 169, 191, 6, 107, 170, 223,
                                              3, 229, 71, 109, 191, 8, 191, 6, 226, 71, 172, 105,
                                              233, 71, 202, 244, 69, 105, 226, 70, 113, 165, 154,
                                              198, 229, 70 })]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
internal long setOptions(bool describe, bool define, bool parse) {
    int descInd = (describe) ? 1 : 0;
    int defInd = (define) ? 1 : 0;
    int parseInd = (parse) ? 1 : 0;
    long lopt = 0x00000000;

    // Set option values
    if ((descInd == 1) && (defInd == 0) && (parseInd == 0)) {
        // describe only
        lopt |= 1;
    } else if ((descInd == 1) && (defInd == 1) && (parseInd == 0)) {
        // describe and define
        lopt = 32801;
    } else if ((defInd == 1) && (parseInd == 1)) {
        // define and parse
        if (descInd == 1) {
            lopt |= 1;
        }
        // Type 0 gets 32864. Types 1 and 4 get 1056 with binds or 32 without, plus UOPF_COM under
        // autocommit, plus 8 when bind types are being sent. Types 2 and 3 get 1056 when
        // return-parameter accessors exist, otherwise 32800, plus UOPF_COM.
        switch (typeOfStatement) {
        case 0:
            lopt |= 32864;
            break;
        case 1:
        case 4:
            if (numberOfBindPositions > 0) {
                lopt |= 1056 | ((oracleStatement.connection.autoCommitSet) ? UOPF_COM : 0);
                if (sendBindsDefinition) {
                    lopt |= 8;
                }
            } else {
                lopt |= 32 | ((oracleStatement.connection.autoCommitSet) ? UOPF_COM : 0);
            }
            break;
        case 2:
        case 3:
            if (oracleStatement.returnParamAccessors != null) {
                lopt |= 1056 | ((oracleStatement.connection.autoCommitSet) ? UOPF_COM : 0);
            } else {
                lopt |= 32800 | ((oracleStatement.connection.autoCommitSet) ? UOPF_COM : 0);
            }
            break;
        default:
            DatabaseError.throwSqlException(432);
            break;
        }
    } else if ((descInd == 0) && (defInd == 0) && (parseInd == 1)) {
        // parse only
        lopt = 32832;
    } else {
        DatabaseError.throwSqlException(432);
    }
    // Types 1 and 4 already received bit 8 inside the switch. Here other types get bit 8 unless
    // the call is parse only, and bit 16 when defines are sent to a server of version 9000 or
    // later. Because sendDefines is set only for describe with define, bit 16 can only join the
    // 32801 value.
    if (typeOfStatement != 1 && typeOfStatement != 4) {
        if ((descInd == 0) && (defInd == 0) && (parseInd == 1)) {
            // parse only
        } else if (numberOfBindPositions > 0 && sendBindsDefinition) {
            lopt |= 8;
        }
        if (meg.versionNumber >= 9000 && sendDefines) {
            lopt |= 16;
        }
    }
    lopt &= -1;
    return lopt;
}

/// <summary>
/// Picks one of three wire forms from the options bits. With fetch bit 64 alone and no pending full
/// send, only a fetch for the cursor is written. On server 10000 and later, with bit 32 alone and
/// statement type 0 or 3, a short execute plus the bind values is written. Otherwise the full form
/// is written: header, statement, al8i4, then bind types, defines and bind values as the bits
/// allow.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.LineNumberTable(new byte[] { 163, 20, 223, 36, 159, 0, 255, 95, 71, 130, 113, 130,
                                              155, 215, 140, 139, 16, 230, 69, 236, 69, 109, 204,
                                              230, 70, 177, 177, 140, 141, 18, 232, 70, 159, 7, 204,
                                              122, 109, 46, 232, 71, 159, 0, 231, 69 })]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
internal void marshalAll() {
    if (((options & 64) != 0) && (options & 32) == 0 &&
        (options & 1) == 0 && (options & 8) == 0 && !
        oracleStatement.needToSendOalToFetch) {
        // al8i4[1] carries the row count that marshal computed.
        ofetch.marshal(cursor, (int)al8i4[1]);
    } else if (meg.versionNumber >= 10000 &&
               (options & 32) != 0 && (options & 1) == 0 &&
               (options & 64) == 0 && (options & 8) == 0 &&
               typeOfStatement != 2 && typeOfStatement != 1 &&
               typeOfStatement != 4) {
        int nbit = 0;
        // nbit is 1 only when option bit 256 is set in the options field.
        if ((options & 256) != 0) {
            nbit = 1;
        }
        this.oexec.marshal(cursor, (int)al8i4[1], nbit);
        if (numberOfBindPositions > 0 && bindIndicators != null) {
            // Each sent descriptor's oacmxl is copied before the bind values are written and
            // passed to rxd.marshal for every row.
            int[] oldVectorLength = new int[numberOfBindPositions];
            for (int index = 0; index < numberOfBindPositions; index++) {
                oldVectorLength[index] = oacdefBindsSent[index].oacmxl;
            }
            marshalBinds(oldVectorLength);
        }
    } else {
        // The full form carries the statement, so the flag is cleared and later fetches can use
        // the short form again.
        if (oracleStatement.needToSendOalToFetch) {
            oracleStatement.needToSendOalToFetch = false;
        }

        this.marshalPisdef();

        // sqlStmt is the shared empty array when describe is off, and marshalPisdef already
        // announced a zero length for it.
        meg.marshalCHR(this.sqlStmt);

        meg.marshalUB4Array(this.al8i4);

        int[] oldVectorLength = new int[numberOfBindPositions];

        for (int index = 0; index < numberOfBindPositions; index++) {
            oldVectorLength[index] = oacdefBindsSent[index].oacmxl;
        }

        // Bind types are written only under the same condition that made marshalPisdef announce
        // them, so the announced count matches what follows.
        if (((options & 8) != 0) && (numberOfBindPositions > 0) && bindIndicators !=
            null && sendBindsDefinition) {
            marshalBindsTypes(this.oacdefBindsSent);
        }

        // The loop runs defCols times, the count marshalPisdef announced under the same version
        // and sendDefines check.
        if (meg.versionNumber >= 9000 && sendDefines) {
            for (int index = 0; index < this.defCols; index++) {
                this.oacdefDefines[index].marshal();
            }
        }

        if (((options & 32) != 0) && (numberOfBindPositions > 0) && bindIndicators !=
            null) {
            this.marshalBinds(oldVectorLength);
        }
    }
}

/// <summary>
/// Reads reply messages one tag byte at a time until tag 4 ends the call. Tags 21, 11, 6, 7, 8, 16
/// and 19 carry column info, out-bind vectors, row headers, row data, cursor info, describe data
/// and a request to write back, respectively. A row-data message can stop the call early with
/// receiveState 3 when rxd reports that more rows remain. An unknown tag, or a second tag 8 in one
/// call, throws error 401.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 161, 81, 241, 71, 170, 135, 98, 98, 162, 199, 241, 72,
                                              237, 70, 255, 54, 74, 172, 140, 229, 72, 153, 103,
                                              167, 182, 233, 69, 255, 59, 74, 130, 229, 82, 107,
                                              145, 238, 69, 170, 130, 229, 78, 137, 170, 199, 188,
                                              99, 149, 112, 100, 98, 110, 132, 109, 107, 107, 163,
                                              233, 69, 232, 59, 232, 50, 235, 86, 174, 211, 153,
                                              253, 160, 150, 108, 63, 27, 108, 237, 159, 111, 249,
                                              70, 239, 160, 138, 108, 55, 108, 237, 159, 124, 135,
                                              230, 160, 129, 108, 248, 159, 138, 227, 69, 202, 109,
                                              137, 105, 49, 232, 69, 170, 140, 141, 133, 137, 141,
                                              140, 236, 58, 232, 74, 130, 230, 160, 79, 108, 248,
                                              159, 184, 146, 119, 113, 140, 145, 230, 127, 108,
                                              248, 3, 107, 230, 123, 108, 248, 16, 139, 209, 177,
                                              255, 5, 73, 255, 2, 75, 230, 82, 108, 255, 2, 36,
                                              226, 70, 135, 234, 83, 108, 48, 108, 238, 55, 240,
                                              72, 108, 50, 108, 108, 229, 56, 225, 70, 108, 108,
                                              165, 233, 70, 234, 69, 231, 69 })]
internal void receive() {
    // Entry is allowed from state 0, a fresh call, or 2, set by continueReadRow when it resumes.
    if ((receiveState != 0) &&
        (receiveState != 2)) {
        DatabaseError.throwSqlException(447);
    }
    receiveState = 1;

    bool receivedColumns = false;
    bool hasData = false;
    rowsProcessed = 0;
    rxd.setNumberOfColumns(definesLength);
    bool endOfCall = false;
    while (!endOfCall) {
        try {
            byte msg = (byte)meg.unmarshalSB1();
            switch (msg) {
            case 21:
                int numberOfColumns = meg.unmarshalUB2();
                rxd.unmarshalBVC(numberOfColumns);
                break;
            case 11:
                oracle.jdbc.driver.T4CTTIiov iov = new oracle.jdbc.driver.T4CTTIiov(meg, rxh, rxd);
                iov.init();
                iov.unmarshalV10();

                // When return-parameter accessors exist, the vector is not applied here; those
                // values are read by the returning branch of tag 7 instead.
                if (oracleStatement.returnParamAccessors == null && !iov.isIOVectorEmpty()) {
                    byte[] tmpIOV = iov.getIOVector();

                    this.outBindAccessors =
                        iov.processRXD(outBindAccessors, numberOfBindPositions, bindBytes, bindChars,
                                       bindIndicators, bindIndicatorSubRange, conversion, tmpBindsByteArray,
                                       tmpIOV, parameterStream, parameterDatum, parameterOtype, oracleStatement,
                                       null, null, null);
                }
                // hasData is set even for an empty vector, so the next tag 7 unmarshals into the
                // out-bind accessors rather than the defines.
                hasData = true;
                break;
            case 6:
                rxh.init();
                rxh.unmarshalV10(rxd);
                if (rxh.uacBufLength > 0) {
                    DatabaseError.throwSqlException(405);
                }
                break;
            case 7:
                // Row data is accepted only while reading messages (state 1), and state 2 marks
                // that a row read is under way.
                if (receiveState != 1) {
                    DatabaseError.throwSqlException(447);
                }
                receiveState = 2;

                // For every non-null return accessor a row count is read, followed by that many
                // rows. Storage is allocated once, sized by the first accessor's count.
                if (oracleStatement.returnParamAccessors != null && numberOfBindPositions > 0) {
                    bool dynBindSetupDone = false;
                    for (int index = 0;
                         index < oracleStatement.numberOfBindPositions;
                         index++) {
                        oracle.jdbc.driver.Accessor accessor = oracleStatement.returnParamAccessors[index];
                        if ((accessor == null)) {
                            continue;
                        }
                        int nrows = (int)meg.unmarshalUB4();
                        if (!dynBindSetupDone) {
                            oracleStatement.rowsDmlReturned = nrows;
                            oracleStatement.allocateDmlReturnStorage();
                            oracleStatement.setupReturnParamAccessors();
                            dynBindSetupDone = true;
                        }
                        for (int j = 0; j < nrows; j++) {
                            accessor.unmarshalOneRow();
                        }
                    }
                    oracleStatement.returnParamsFetched = true;
                } else if (hasData || (outBindAccessors != null && definesAccessors == null)) {
                    // A true result means more rows are pending: state 3 is kept and the method
                    // returns without reading the rest of the reply, which continueReadRow picks
                    // up later.
                    if (this.rxd.unmarshal(outBindAccessors, this.numberOfBindPositions)) {
                        receiveState = 3;
                        return;
                    }
                } else if (rxd.unmarshal(definesAccessors, definesLength)) {
                    receiveState = 3;
                    return;
                }
                // Back to state 1 so that further messages, including another tag 7, are accepted.
                receiveState = 1;
                break;
            case 8:
                if (receivedColumns) {
                    DatabaseError.throwSqlException(401);
                }

                int numberOfInts = meg.unmarshalUB2();

                int[] al8o4 = new int[numberOfInts];

                for (int index = 0; index < numberOfInts; index++) {
                    al8o4[index] = (int)meg.unmarshalUB4();
                }

                // The cursor id is the third element of the array and is what getCursorId later
                // returns.
                this.cursor = al8o4[2];

                // These values are read only to keep the stream position correct and are then
                // discarded.
                meg.unmarshalUB2();
                int numDAlc = meg.unmarshalUB2();
                if (numDAlc > 0) {
                    for (int j = 0; j < numDAlc; j++) {
                        meg.unmarshalUB4();
                        meg.unmarshalDALC();
                        meg.unmarshalUB2();
                    }
                }
                receivedColumns = true;
                break;
            case 16:
                // Describe data replaces the define accessors and column count, and rxd is resized
                // so that following rows parse with the new width.
                dcb.init(oracleStatement, 0);
                definesAccessors = dcb.receive(definesAccessors);
                numberOfDefinePositions = dcb.numuds;
                definesLength = numberOfDefinePositions;
                rxd.setNumberOfColumns(numberOfDefinePositions);
                break;
            case 19:
                // This tag makes the method write a message through fob in the middle of reading.
                this.fob.marshal();
                break;
            case 4:
                oer.init();
                cursor = oer.unmarshal();
                rowsProcessed = oer.getCurRowNumber();

                // The error is processed unless the statement is type 0 and the return code is
                // 1403, so that code ends a query without raising.
                if (typeOfStatement != 0 ||
                    (typeOfStatement == 0 && oer.retCode != 1403)) {
                    try {
                        oer.processError(oracleStatement);
                    } catch (java.sql.SQLException) {
                        // State is reset before rethrowing so that the next marshal is not refused
                        // with error 447.
                        receiveState = 0;
                        throw;
                    }
                }
                endOfCall = true;
                break;
            default:
                DatabaseError.throwSqlException(401);
                break;
            }
        } catch (oracle.net.ns.BreakNetException) {
        } finally {
            // Runs after every message, including the early return, clearing sentCancel and
            // setting pipeState to -1. After a caught BreakNetException the loop goes on reading.
            meg.sentCancel = false;
            meg.pipeState = -1;
        }
    }

    // A normal end requires state 1; state 0 then lets the next marshal proceed.
    if (receiveState != 1) {
        DatabaseError.throwSqlException(447);
    }
    receiveState = 0;
}

/// <summary>
/// Writes bind values for every batch row. The row count is combined from the shorts at
/// bindIndicatorSubRange + 3 (high 16 bits) and + 4 (low 16 bits), the same value marshal computes,
/// so 0 and 3 give 3 rows. Each row's stream, datum and type arrays come from index firstRowInBatch
/// + index, and a null outer array gives null for every row. oldVectorLength is passed unchanged to
/// every row.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.LineNumberTable(new byte[] { 165, 93, 255, 16, 72, 137, 110, 98, 104, 105, 104, 104,
                                              106, 99, 104, 170, 255, 81, 50, 233, 89 })]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
internal void marshalBinds(int[] oldVectorLength) {
    int offsetElement = ((short)bindIndicators[bindIndicatorSubRange + 3] &
                         0xFFFF) << 16 | (bindIndicators[bindIndicatorSubRange + 4] & 0xFFFF);
    for (int index = 0; index < offsetElement; index++) {
        int currentRowInParameters = oracleStatement.firstRowInBatch + index;

        java.io.InputStream[] rowInputStreams = null;
        if (parameterStream != null) {
            rowInputStreams = parameterStream[currentRowInParameters];
        }

        byte[][] rowDatum = null;
        if (parameterDatum != null) {
            rowDatum = parameterDatum[currentRowInParameters];
        }

        oracle.jdbc.oracore.OracleTypeADT[] rowOtypes = null;
        if (parameterOtype != null) {
            rowOtypes = parameterOtype[currentRowInParameters];
        }

        rxd.marshal(bindBytes, bindChars, bindIndicators, bindIndicatorSubRange, tmpBindsByteArray, conversion,
                      rowInputStreams, rowDatum, rowOtypes, ibtBindBytes, ibtBindChars, ibtBindIndicators, null, index,
                      oldVectorLength, plsql, oracleStatement.returnParamMeta, oracleStatement.nbPostPonedColumns,
                      oracleStatement.indexOfPostPonedColumn);
    }
}

/// <summary>
/// Writes the function header and the request fields in a fixed order. These are options and
/// cursor; a pointer flag and length for the statement, then for al8i4; two null pointers and two
/// zeros; the maximum length; the bind pointer and count; five null pointers; and, on server 9000
/// or later, the define pointer and count. The counts announced here must match what marshalAll
/// writes next.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 163, 115, 230, 73, 241, 69, 241, 70, 105, 141, 171,
                                              242, 70, 105, 141, 171, 242, 71, 171, 171, 173, 173,
                                              148, 147, 241, 69, 254, 69, 171, 243, 70, 171, 204,
                                              171, 171, 171, 171, 235, 72, 146, 209, 171, 243, 70,
                                              171, 236, 70 })]
internal void marshalPisdef() {
    this.marshalFunHeader();
    meg.marshalUB4(options);
    meg.marshalSWORD(this.cursor);
    // An empty statement, as used when describe is off, is sent as a null pointer with length 0.
    if (this.sqlStmt.Length == 0) {
        meg.marshalNULLPTR();
    } else {
        meg.marshalPTR();
    }
    meg.marshalSWORD(this.sqlStmt.Length);
    if (this.al8i4.Length == 0) {
        meg.marshalNULLPTR();
    } else {
        meg.marshalPTR();
    }
    meg.marshalSWORD(al8i4.Length);
    meg.marshalNULLPTR();
    meg.marshalNULLPTR();
    meg.marshalUB4(0);
    meg.marshalUB4(0);
    // 32760 is the same limit initBindsDefinition uses for PL/SQL binds of types 8 and 24.
    if (typeOfStatement != 1 && typeOfStatement != 4) {
        meg.marshalUB4(0x7fffffff);
    } else {
        meg.marshalUB4(32760);
    }
    // A bind count is announced only when bind types will actually follow.
    if (((options & 8) != 0) && numberOfBindPositions > 0 && sendBindsDefinition) {
        meg.marshalPTR();
        meg.marshalSWORD(numberOfBindPositions);
    } else {
        meg.marshalNULLPTR();
        meg.marshalSWORD(0);
    }
    meg.marshalNULLPTR();
    meg.marshalNULLPTR();
    meg.marshalNULLPTR();
    meg.marshalNULLPTR();
    meg.marshalNULLPTR();
    // The define fields are written only on server 9000 or later, the same check marshalAll uses
    // before writing the defines.
    if (meg.versionNumber >= 9000) {
        if (defCols > 0 && sendDefines) {
            meg.marshalPTR();
            meg.marshalSWORD(defCols);
        } else {
            meg.marshalNULLPTR();
            meg.marshalSWORD(0);
        }
    }
}

/// <summary>
/// Writes each bind descriptor in order, and nothing for a null array. Every element must be
/// non-null, which initBindsDefinition ensures for its numberOfBindPositions entries.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 165, 66, 99, 129, 135, 8, 230, 71 })]
internal void marshalBindsTypes(oracle.jdbc.driver.T4CTTIoac[] oacdefBinds) {
    if (oacdefBinds == null) {
        return;
    }
    for (int index = 0; index < oacdefBinds.Length; index++) {
        oacdefBinds[index].marshal();
    }
}

/// <summary>
/// Sets up the helpers used for every call, all sharing one marshaling engine, and starts with
/// receiveState 0 so that the first marshal is accepted. The error object is shared with the
/// caller.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 160, 139, 236, 159, 149, 231, 86, 108, 173, 231, 103,
                                              231, 87, 103, 231, 84, 135, 113, 118, 103, 118, 113,
                                              113, 113, 113 })]
internal T4C8Oall(oracle.jdbc.driver.T4CMAREngine mrengine, oracle.jdbc.driver.T4CConnection connection,
                  oracle.jdbc.driver.T4CTTIoer oer) : base((byte)3, 0, (short)94) {
    this.receiveState = 0;
    this.sqlStmt = new byte[0];
    // al8i4 has 13 slots; marshal writes indices 0, 1 and 7, and the others stay 0.
    this.al8i4 = new long[13];
    this.plsql = false;
    this.sendBindsDefinition = false;
    this.sendDefines = false;
    this.defCols = 0;
    // Must run before the helpers are built, because each of them receives meg.
    setMarshalingEngine(mrengine);
    this.rxh = new oracle.jdbc.driver.T4C8TTIrxh(meg);
    oracle.jdbc.driver.T4CTTIrxd.ecn();
    this.rxd = new oracle.jdbc.driver.T4CTTIrxd(meg);
    this.oer = oer;
    oracle.jdbc.driver.T4CTTIoac.dwa();
    this.oac = new oracle.jdbc.driver.T4CTTIoac(meg);
    this.dcb = new oracle.jdbc.driver.T4CTTIdcb(meg);
    this.ofetch = new oracle.jdbc.driver.T4CTTIofetch(meg);
    this.oexec = new oracle.jdbc.driver.T4CTTIoexec(meg);
    this.fob = new oracle.jdbc.driver.T4CTTIfob(meg);
}

/// <summary>
/// Entry point for one request: it stores the inputs, checks them, builds the define and bind
/// descriptors, sets options and al8i4, then writes everything. It returns oacdefBindsSent so that
/// the caller can pass it back as previousoac, which lets initBindsDefinition skip resending
/// unchanged bind types. It throws 431 for null statement bytes, 433 for a batch of more than one
/// row in a statement that is not type 2, and 447 if the previous reply was not fully read.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 159, 71, 177, 103, 104, 114,
                                              104, 104, 104, 104, 104, 104, 104,
                                              104, 104, 104, 104, 104, 104, 104,
                                              104, 104, 104, 104, 104, 104, 104,
                                              168, 109, 173, 99, 104, 223, 17, 196, 138, 239, 69,
                                              202, 103, 104, 158, 167, 232, 69, 103, 170, 107, 107,
                                              171, 103, 145, 103, 198, 145, 104, 113, 242, 74, 239,
                                              69, 109, 140, 170, 114, 111, 132, 117, 145, 140, 234,
                                              70, 159, 0, 135, 145, 170, 105, 140, 138, 108, 102,
                                              236, 75 })]
internal oracle.jdbc.driver.T4CTTIoac[] marshal(bool describe, bool define, bool parse, bool auto, byte so, int cursor,
                                                byte[] sqlBytes, int rowsToFetch, oracle.jdbc.driver.Accessor[] outAccessors,
                                                int numberOfBindPositions, oracle.jdbc.driver.Accessor[] defineAccessors,
                                                int definesLength, byte[] bindBytes, char[] bindChars, short[] bindIndicators,
                                                int bindIndicatorSubRange, oracle.jdbc.driver.DBConversion conversion,
                                                byte[] tmpBindsByteArray, java.io.InputStream[][] parameterStream,
                                                byte[][][] parameterDatum, oracle.jdbc.oracore.OracleTypeADT[][] parameterOtype,
                                                oracle.jdbc.driver.OracleStatement os, byte[] ibtBindBytes, char[] ibtBindChars,
                                                short[] ibtBindIndicators, oracle.jdbc.driver.T4CTTIoac[] previousoac, int[] ocidty,
                                                int[] defSize, int[] defineCSFROM) {
    int typeOfStatement = so;
    int descInd = (describe) ? 1 : 0;
    int defInd = (define) ? 1 : 0;
    int parseInd = (parse) ? 1 : 0;
    int autoCommit = (auto) ? 1 : 0;
    this.typeOfStatement = (byte)typeOfStatement;
    this.cursor = cursor;
    // When describe is off the statement text is not sent, and marshalPisdef writes a null pointer
    // for it.
    this.sqlStmt = descInd == 0 ? oracle.jdbc.driver.T4C8Oall.EMPTY_BYTES : sqlBytes;
    this.rowsToFetch = rowsToFetch;
    this.outBindAccessors = outAccessors;
    this.numberOfBindPositions = numberOfBindPositions;
    this.definesAccessors = defineAccessors;
    this.definesLength = definesLength;
    this.bindBytes = bindBytes;
    this.bindChars = bindChars;
    this.bindIndicators = bindIndicators;
    this.bindIndicatorSubRange = bindIndicatorSubRange;
    this.conversion = conversion;
    this.tmpBindsByteArray = tmpBindsByteArray;
    this.parameterStream = parameterStream;
    this.parameterDatum = parameterDatum;
    this.parameterOtype = parameterOtype;
    this.oracleStatement = os;
    this.ibtBindBytes = ibtBindBytes;
    this.ibtBindChars = ibtBindChars;
    this.ibtBindIndicators = ibtBindIndicators;
    this.oacdefBindsSent = previousoac;
    this.definedColumnType = ocidty;
    this.definedColumnSize = defSize;
    this.definedColumnFormOfUse = defineCSFROM;
    // The character set ids must be read before either definition method runs, because both pass
    // them to the descriptors.
    dbCharSet = conversion.getServerCharSetId();
    NCharSet = conversion.getNCharSetId();
    int currentRowInBatch = 0;

    if (bindIndicators != null) {
        // The batch row count uses the same two-short layout as marshalBinds, so 0 and 5 give 5.
        currentRowInBatch = ((bindIndicators[bindIndicatorSubRange + 3] & 0xFFFF) << 16) |
                            (bindIndicators[bindIndicatorSubRange + 4] & 0xFFFF);
    }
    if (sqlBytes == null) {
        DatabaseError.throwSqlException(431);
    }
    if (typeOfStatement != 2 && currentRowInBatch > 1) {
        DatabaseError.throwSqlException(433);
    }

    this.rowsProcessed = 0;
    this.options = 0;
    plsql = typeOfStatement == 1 ||
                     typeOfStatement == 4;

    this.sendBindsDefinition = false;

    // An unfinished previous receive is reset to state 0 before throwing, so the next call can
    // start.
    if (receiveState != 0) {
        receiveState = 0;
        DatabaseError.throwSqlException(447);
    }

    this.rxh.init();
    this.rxd.init();

    this.oer.init();

    this.sendDefines = false;

    // Defines are sent only for describe with define and without parse, and only when column types
    // were supplied; this is the only place sendDefines becomes true.
    if (descInd == 1 && defInd == 1 && parseInd == 0 && ocidty != null) {
        this.sendDefines = true;
        initDefinesDefinition();
    }

    if (numberOfBindPositions > 0 && bindIndicators != null) {
        // Without a previous array every slot starts null, so initBindsDefinition fills each one
        // and returns true.
        if (this.oacdefBindsSent == null) {
            this.oacdefBindsSent = new oracle.jdbc.driver.T4CTTIoac[numberOfBindPositions];
        }
        this.sendBindsDefinition = initBindsDefinition(this.oacdefBindsSent);
    }

    // Must follow the bind step, because setOptions reads sendBindsDefinition.
    this.options = setOptions(descInd == 1, defInd == 1, parseInd == 1);

    if ((options & 1) > 0) {
        al8i4[0] = 1;
    } else {
        al8i4[0] = 0;
    }
    // al8i4[1] is the row count: 1 for PL/SQL and type 3; under autocommit, rowsToFetch only with
    // parse and useFetchSizeWithLongColumn, otherwise 0; for type 2, the batch row count, or the
    // statement's batch when that count is 0; rowsToFetch for parse without autocommit; 0
    // otherwise.
    if (plsql || typeOfStatement == 3) {
        al8i4[1] = 1;
    } else if (autoCommit == 1) {
        if (parseInd == 1 && oracleStatement.connection.useFetchSizeWithLongColumn) {
            al8i4[1] = rowsToFetch;
        } else {
            al8i4[1] = 0;
        }
    } else if (typeOfStatement == 2) {
        al8i4[1] = (currentRowInBatch != 0) ? currentRowInBatch : oracleStatement.batch;
    } else if (parseInd == 1 && autoCommit == 0) {
        al8i4[1] = rowsToFetch;
    } else {
        al8i4[1] = 0;
    }
    al8i4[7] = (typeOfStatement == 0) ? 1 : 0;
    // pipeState is 1 while the request is written and 2 afterwards; receive sets it to -1 after
    // each message.
    meg.pipeState = 1;

    marshalAll();
    meg.pipeState = 2;

    return oacdefBindsSent;
}

/// <summary>
/// Returns the cursor given to marshal, or the id last read from a tag 8 or tag 4 message in
/// receive.
/// </summary>
internal int getCursorId() {
    return this.cursor;
}

/// <summary>
/// Resumes a fetch that receive left in state 3. State 2 is set first because receive accepts only
/// 0 or 2 on entry. If rxd again reports pending rows the state returns to 3; otherwise receive
/// reads the rest of the reply.
/// </summary>
[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
[IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
[IKVM.Attributes.LineNumberTable(new byte[] { 162, 196, 135, 250, 70, 199, 193, 198 })]
internal void continueReadRow(int rows) {
    receiveState = 2;
    if (rxd.unmarshal(definesAccessors, rows, definesLength)) {
        receiveState = 3;
    } else {
        receive();
    }
}

/// <summary>
/// Returns -2 while rows are pending (state 3). Statement types 1 to 4 return the count from the
/// last tag 4 message; type 0 returns the first define accessor's lastRowProcessed, or 0 with no
/// defines; other types return 0.
/// </summary>
[IKVM.Attributes.LineNumberTable(new byte[] { 162, 229, 130, 105, 165, 255, 3, 74, 135, 162, 255, 3, 74 })]
internal int getNumRows() {
    int numRows = 0;
    if (receiveState == 3) {
        numRows = -2;
    } else {
        switch (typeOfStatement) {
        case 1: case 2: case 3: case 4:
            numRows = rowsProcessed;
            break;
        case 0:
            numRows = definesAccessors == null || definesLength <= 0 ? 0 : definesAccessors[0].lastRowProcessed;
            break;
        }
    }
    return numRows;
}

[IKVM.Attributes.LineNumberTable(new byte[] { 72, 235, 165, 237 })]
static T4C8Oall() {
    // A single shared empty array, used by marshal as the statement when describe is off.
    EMPTY_BYTES = new byte[0];
    _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
}
} // end class
} // end package
