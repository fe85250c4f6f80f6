/*
 * Drives a callable statement through a native client layer: each execute, describe or fetch packs
 * the statement's bind and define buffers into one call on T2CStatement, then reads results back
 * from the connection's shared metadata arrays and from the t2cOutput slots. Column metadata
 * travels through queryMetaData1, 13 shorts per column, and queryMetaData2, which holds name
 * bytes. processDescribeData turns those records into Accessor objects, and setupForDefine writes
 * accessor settings back into the same layout before a define. When a native call reports
 * T2C_EXTEND_BUFFER, the metadata arrays are enlarged and the call is repeated. Pending end-to-end
 * values are pushed before execution, and the public overrides at the end throw
 * AbstractMethodError.
 */
namespace oracle.jdbc.driver {
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using IKVM.Attributes;
    using IKVM.Runtime;
    using j = java;
    using o = oracle;
    
    
    [Modifiers(IKVM.Attributes.Modifiers.Super)]
    internal sealed partial class T2CCallableStatement : OracleCallableStatement {
        
        /// <summary>
        /// Decodes one slice of a byte array by copying length bytes from offset into a new array
        /// and handing that array to the connection's conversion object, so the converter always
        /// sees a buffer that starts at index zero. For example, offset 10 and length 4 copy source
        /// bytes 10 through 13. processDescribeData uses it for column and type names, and a length
        /// of zero yields an empty array.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    43, 135, 138})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal string bytes2String(byte[] bytes, int offset, int length) {
            byte[] d = new byte[length];
            global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_1(bytes, offset, d, 0, length);
            // The length passed here equals the copy's size, so the whole copied slice is
            // converted.
            return this.connection.conversion.CharBytesToString(d, length);
        }
        
        /// <summary>
        /// Turns the describe output left in the connection's metadata arrays into one Accessor per
        /// select-list column. Each column occupies a 13-short record in queryMetaData1 starting at
        /// queryMetaData1Offset, and its name and optional type name sit back to back in
        /// queryMetaData2. Both offsets advance as columns are read, so the records must be
        /// consumed strictly in order. An existing accessor is kept when it accepts the new
        /// description; otherwise a fresh one is chosen by type code.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    63, 103, 231, 75, 119, 241, 80, 108, 108, 108, 140, 
                    176, 110, 110, 111, 116, 110, 110, 99, 99, 99, 110, 
                    110, 108, 111, 99, 131, 133, 136, 108, 101, 116, 255, 
                    70, 72, 139, 223, 2, 131, 135, 223, 160, 167, 216, 
                    104, 243, 69, 216, 104, 243, 69, 216, 165, 216, 165, 
                    216, 165, 216, 165, 252, 71, 135, 165, 252, 71, 135, 165, 
                    216, 229, 69, 216, 165, 216, 165, 216, 165, 216, 165, 
                    216, 165, 216, 165, 216, 165, 216, 165, 216, 165, 216, 
                    165, 216, 165, 252, 69, 162, 252, 69, 226, 70, 255, 12, 
                    72, 141, 132, 167, 233, 159, 24, 240, 160, 234})]
        internal void processDescribeData() {
            // Both flags are set before any record is read, so they stay true even if an unknown
            // type code throws part way through.
            this.described = true;
            this.describedWithNames = true;
            // The accessor array only grows here. When it is already large enough, accessors from
            // an earlier describe stay in their slots so the loop can try to reuse them.
            if ((this.accessors == null) || (this.numberOfDefinePositions > this.accessors.Length)) {
                this.accessors = new Accessor[this.numberOfDefinePositions];
            }
            // Local copies of the offsets are advanced per column; the connection's own offset
            // fields are not changed.
            int offset1 = this.connection.queryMetaData1Offset;
            int offset2 = this.connection.queryMetaData2Offset;
            short[] metaData1 = this.connection.queryMetaData1;
            byte[] metaData2 = this.connection.queryMetaData2;
            for (int index = 0; index < this.numberOfDefinePositions; index = index + 1) {
                // Record layout: slot 0 is the type code, 1 the maximum length, 2 the nullable
                // flag, 3 precision, 4 scale, 5 form of use, 6 name length, 7 to 10 the type
                // descriptor state, 11 display size and 12 type name length.
                int type = (int)metaData1[offset1 + 0];
                int maxLength = (int)metaData1[offset1 + 1];
                int displaySize = (int)metaData1[offset1 + 11];
                // Any nonzero value in slot 2 counts as nullable.
                int nullable = ((metaData1[offset1 + 2] == 0) ? 0 : 1);
                int precision = (int)metaData1[offset1 + 3];
                int scale = (int)metaData1[offset1 + 4];
                // flags, contflag and totalElems are always zero on this path, both for reuse
                // checks and for new accessors.
                int flags = 0;
                int contflag = 0;
                int totalElems = 0;
                int formOfUse = (int)metaData1[offset1 + 5];
                int nameLength = (int)metaData1[offset1 + 6];
                // The column name is read before the type name, which is why offset2 advances by
                // nameLength first. A record with name length 3 and type name length 5 consumes 8
                // bytes of queryMetaData2.
                string columnName = this.bytes2String(metaData2, offset2, nameLength);
                int typeNameLength = (int)metaData1[offset1 + 12];
                string typeName = null;
                oracle.jdbc.oracore.OracleTypeADT otype = null;
                offset2 = offset2 + nameLength;
                // Only columns that carry a type name get an OracleTypeADT. Its tdoCState is
                // rebuilt from four unsigned 16-bit pieces, with slot 7 the highest. For example,
                // slots 7 to 10 holding 0, 0, 1, 2 give (1 << 16) | 2 = 65538, and masking with
                // 65535 stops a negative short from sign-extending into the other pieces.
                if (typeNameLength > 0) {
                    typeName = this.bytes2String(metaData2, offset2, typeNameLength);
                    offset2 = offset2 + typeNameLength;
                    otype = new oracle.jdbc.oracore.OracleTypeADT(typeName, ((j.sql.Connection)(this.connection)));
                    long state1 = (metaData1[offset1 + 7] & 65535L) << 48;
                    long state2 = (metaData1[offset1 + 8] & 65535L) << 32;
                    long state3 = (metaData1[offset1 + 9] & 65535L) << 16;
                    long state4 = metaData1[offset1 + 10] & 65535L;
                    otype.tdoCState = state1 | state2 | state3 | state4;
                }
                Accessor accessor = ((Accessor)(this.accessors[index]));
                if (accessor != null) {
                    // A reused accessor must agree with the whole new description, including the
                    // type name. If it declines, it is dropped and a new one is built below.
                    if (!(accessor.useForDescribeIfPossible(type, maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)), typeName))) {
                        accessor = null;
                    }
                }
                if (accessor == null) {
                    // Each listed type code maps to exactly one accessor class. Any other code
                    // raises SQLException with the code in its message, so a new column type needs
                    // a case here before it can be described.
                    switch (type) {
                    case 1:
                        {
                            accessor = new VarcharAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            // setDisplaySize is called only when the describe reported a positive
                            // display size; the same rule applies to CharAccessor below.
                            if (displaySize > 0) {
                                ((VarcharAccessor)accessor).setDisplaySize(displaySize);
                            }
                            break;
                        }

                    case 96:
                        {
                            accessor = new CharAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            if (displaySize > 0) {
                                ((CharAccessor)accessor).setDisplaySize(displaySize);
                            }
                            break;
                        }

                    case 2:
                        {
                            accessor = new NumberAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 23:
                        {
                            accessor = new RawAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 100:
                        {
                            accessor = new BinaryFloatAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 101:
                        {
                            accessor = new BinaryDoubleAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 8:
                        {
                            // Codes 8 and 24 are the only ones whose accessors also receive the
                            // 1-based column position. Both force rowPrefetch to 1 for the whole
                            // statement, and later native fetches are passed that value.
                            accessor = new LongAccessor(((OracleStatement)(this)), (index + 1), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            this.rowPrefetch = 1;
                            break;
                        }

                    case 24:
                        {
                            accessor = new LongRawAccessor(((OracleStatement)(this)), (index + 1), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            this.rowPrefetch = 1;
                            break;
                        }

                    case 104:
                        {
                            accessor = new RowidAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    // Codes 102 and 116 share one accessor class, the same pair that
                    // allocateAccessor handles specially.
                    case 102:
                    case 116:
                        {
                            accessor = new T2CResultSetAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 12:
                        {
                            accessor = new DateAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 180:
                        {
                            accessor = new TimestampAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 181:
                        {
                            accessor = new TimestamptzAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 231:
                        {
                            accessor = new TimestampltzAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 182:
                        {
                            accessor = new IntervalymAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 183:
                        {
                            accessor = new IntervaldsAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 112:
                        {
                            accessor = new ClobAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 113:
                        {
                            accessor = new BlobAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 114:
                        {
                            accessor = new BfileAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)));
                            break;
                        }

                    case 109:
                        {
                            // Codes 109 and 111 are the only accessors given the type name and the
                            // OracleTypeADT built above. When the record had no type name, both
                            // arguments are null.
                            accessor = new NamedTypeAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)), typeName, ((oracle.jdbc.oracore.OracleType)(otype)));
                            break;
                        }

                    case 111:
                        {
                            accessor = new RefTypeAccessor(((OracleStatement)(this)), maxLength, (nullable != 0), flags, precision, scale, contflag, totalElems, ((short)(formOfUse)), typeName, ((oracle.jdbc.oracore.OracleType)(otype)));
                            break;
                        }

                    default:
                        {
                            string res = new j.lang.StringBuffer().append("Unknown or unimplemented accessor type: ").append(type).toString();
                            throw new global::java.sql.SQLException(res);
                        }

                    }
                    // Only newly created accessors are stored; a reused one already sits in this
                    // slot.
                    this.accessors[index] = accessor;
                }
                else {
                    // A reused accessor whose column carries a type name reloads its type metadata
                    // through initMetadata. One without a type name is left as it was.
                    if (otype != null) {
                        accessor.initMetadata();
                    }
                }
                // Whether reused or new, the accessor always takes the column name just decoded,
                // and offset1 then moves to the next 13-short record.
                accessor.columnName = columnName;
                offset1 = offset1 + 13;
            }
        }
        
        /// <summary>
        /// Sends the connection's four end-to-end values to the native statement in one
        /// t2cEndToEndUpdate call, together with the current ECID sequence number. Only slots
        /// flagged in endToEndHasChanged are encoded in the client character set, and those flags
        /// are then cleared. An unflagged slot, or a flagged slot holding null, is sent as an empty
        /// array with length 0. When endToEndValues is null nothing is sent and no flag is cleared;
        /// callers reset endToEndAnyChanged themselves afterwards.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    162, 7, 103, 103, 103, 103, 136, 139, 140, 140, 100, 
                    174, 171, 140, 140, 100, 174, 171, 140, 140, 100, 174, 
                    171, 140, 140, 100, 175, 171, 255, 1, 73})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal void pushEndToEndValues() {
            global::oracle.jdbc.driver.T2CConnection T2CConnection = this.connection;
            // Empty arrays rather than null keep every length argument valid for the native call,
            // even when no slot changed.
            byte[] bytes1 = new byte[0];
            byte[] bytes2 = new byte[0];
            byte[] bytes3 = new byte[0];
            byte[] bytes4 = new byte[0];
            if (T2CConnection.endToEndValues != null) {
                // A flag is cleared even when its value is null, so a value changed to null is
                // reported once and then treated as unchanged.
                if (T2CConnection.endToEndHasChanged[0]) {
                    string endToEndMetricGiven = T2CConnection.endToEndValues[0];
                    if (endToEndMetricGiven != null) {
                        bytes1 = global::oracle.jdbc.driver.DBConversion.stringToDriverCharBytes(endToEndMetricGiven, T2CConnection.m_clientCharacterSet);
                    }
                    T2CConnection.endToEndHasChanged[0] = false;
                }
                if (T2CConnection.endToEndHasChanged[1]) {
                    string endToEndModuleGiven = T2CConnection.endToEndValues[1];
                    if (endToEndModuleGiven != null) {
                        bytes2 = global::oracle.jdbc.driver.DBConversion.stringToDriverCharBytes(endToEndModuleGiven, T2CConnection.m_clientCharacterSet);
                    }
                    T2CConnection.endToEndHasChanged[1] = false;
                }
                if (T2CConnection.endToEndHasChanged[2]) {
                    string endToEndActionGiven = T2CConnection.endToEndValues[2];
                    if (endToEndActionGiven != null) {
                        bytes3 = global::oracle.jdbc.driver.DBConversion.stringToDriverCharBytes(endToEndActionGiven, T2CConnection.m_clientCharacterSet);
                    }
                    T2CConnection.endToEndHasChanged[2] = false;
                }
                if (T2CConnection.endToEndHasChanged[3]) {
                    string endToEndClientIdGiven = T2CConnection.endToEndValues[3];
                    if (endToEndClientIdGiven != null) {
                        bytes4 = global::oracle.jdbc.driver.DBConversion.stringToDriverCharBytes(endToEndClientIdGiven, T2CConnection.m_clientCharacterSet);
                    }
                    T2CConnection.endToEndHasChanged[3] = false;
                }
                global::oracle.jdbc.driver.T2CStatement.t2cEndToEndUpdate(this.c_state, bytes1, bytes1.Length, bytes2, bytes2.Length, bytes3, bytes3.Length, bytes4, bytes4.Length, T2CConnection.endToEndECIDSequenceNumber);
            }
        }
        
        /// <summary>
        /// Executes a statement whose define positions are already known and fetches the first rows
        /// in the same native call, storing the returned row count in validRows. queryMetaData1 is
        /// passed only when defines must be rebuilt or the SQL reparsed, after setupForDefine has
        /// written the current accessor settings into it. Otherwise null goes in its place, while
        /// queryMetaData2 and both offsets are always sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    162, 240, 130, 144, 134, 172, 106, 138, 152, 255, 160, 
                    123, 100, 105, 146, 108, 248, 69, 149, 135})]
        internal void doDefineExecuteFetch() {
            short[] metaData1 = null;
            if (((bool)(this.needToPrepareDefineBuffer)) || ((bool)(this.needToParse))) {
                this.setupForDefine();
                metaData1 = this.connection.queryMetaData1;
            }
            // Clearing slot 2 keeps a warning flag from an earlier call from being reported again.
            this.t2cOutput[0] = 0;
            this.t2cOutput[2] = 0;
            byte[] sqlBytes = this.sqlObject.getSqlBytes(((bool)(this.processEscapes)), ((bool)(this.convertNcharLiterals)));
            this.validRows = ((int)(global::oracle.jdbc.driver.T2CStatement.t2cDefineExecuteFetch(this, this.c_state, this.numberOfDefinePositions, this.numberOfBindPositions, this.numberOfBindRowsAllocated, this.firstRowInBatch, ((((this.currentRowBindAccessors == null) ? 0 : 1)) != 0), this.needToParse, sqlBytes, sqlBytes.Length, this.sqlKind, this.rowPrefetch, this.batch, this.bindIndicators, this.bindIndicatorOffset, this.bindBytes, this.bindChars, this.bindByteOffset, this.bindCharOffset, metaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.preparedAllBinds, this.preparedCharBinds, this.outBindAccessors, this.parameterDatum, ((long[])(this.t2cOutput)), this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset)));
            // A result of -1 marks a failed native call and is handed to checkError to report it.
            if (this.validRows == -1) {
                this.connection.checkError(this.validRows);
            }
            // A nonzero slot 2 signals a warning. checkError receives the current sqlWarning and
            // its result replaces that field.
            if (this.t2cOutput[2] != 0) {
                this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
            }
            // The native layer returns the next ECID sequence number in slot 4, and the cast keeps
            // only its low 16 bits.
            this.connection.endToEndECIDSequenceNumber = ((short)(this.t2cOutput[4]));
            // Once executed, the SQL counts as parsed, so the next execution passes needToParse as
            // false.
            this.needToParse = false;
        }
        
        /// <summary>
        /// Parses, executes and describes in one native call for statements whose columns are not
        /// yet known, repeating the call while the connection's metadata arrays are too small.
        /// isDescribeOnly is 1 only for a statement that was never described, and reExecute is 0 on
        /// the first pass and 1 on every retry. For a query (sqlKind 0) the native result is the
        /// column count. For any other kind it is a row count, stored in validRows, and there are
        /// no define positions. processDescribeData runs in both cases.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    161, 128, 106, 138, 109, 226, 69, 162, 141, 134, 204, 
                    120, 255, 160, 206, 113, 143, 133, 144, 137, 239, 69, 
                    140, 136, 140, 248, 69, 181, 103, 130, 137, 136, 147, 
                    98, 162, 251, 71, 103, 168, 134, 198})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal override void executeForDescribe() {
            this.t2cOutput[0] = 0;
            this.t2cOutput[2] = 0;
            int isDescribeOnly = (this.described ? 0 : 1);
            int reExecute = 0;
            int redefine;
            do {
                redefine = 0;
                // Pending end-to-end values are pushed on each pass, just before the native call.
                if (((bool)(this.connection.endToEndAnyChanged))) {
                    this.pushEndToEndValues();
                    this.connection.endToEndAnyChanged = false;
                }
                byte[] sqlBytes = this.sqlObject.getSqlBytes(((bool)(this.processEscapes)), ((bool)(this.convertNcharLiterals)));
                int num = global::oracle.jdbc.driver.T2CStatement.t2cParseExecuteDescribe(this, this.c_state, this.numberOfBindPositions, this.numberOfBindRowsAllocated, this.firstRowInBatch, ((((this.currentRowBindAccessors == null) ? 0 : 1)) != 0), this.needToParse, isDescribeOnly != 0, reExecute != 0, sqlBytes, sqlBytes.Length, this.sqlKind, this.rowPrefetch, this.batch, this.bindIndicators, this.bindIndicatorOffset, this.bindBytes, this.bindChars, this.bindByteOffset, this.bindCharOffset, this.ibtBindIndicators, this.ibtBindIndicatorOffset, this.ibtBindIndicatorSize, this.ibtBindBytes, this.ibtBindChars, this.ibtBindByteOffset, this.ibtBindCharOffset, this.returnParamMeta, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.connection.queryMetaData1Size, this.connection.queryMetaData2Size, this.preparedAllBinds, this.preparedCharBinds, this.outBindAccessors, this.parameterDatum, ((long[])(this.t2cOutput)), this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, this.connection.plsqlCompilerWarnings);
                // For queries, the row count comes from slot 1; a non-query overwrites validRows
                // further down.
                this.validRows = ((int)(this.t2cOutput[1]));
                if (num == -1) {
                    this.connection.checkError(num);
                } else {
                    // T2C_EXTEND_BUFFER is turned into a column count twice the current capacity,
                    // so the size check below causes a reallocation. With queryMetaData1Size 100,
                    // num becomes 200, the arrays are reallocated to 200 records and 1600 name
                    // bytes, and the loop runs again.
                    if (num == T2C_EXTEND_BUFFER) {
                        num = this.connection.queryMetaData1Size * 2;
                    }
                }
                // A compiler-warning flag in slot 3 takes precedence. The plain warning in slot 2
                // is only checked when slot 3 is zero.
                if (this.t2cOutput[3] != 0) {
                    this.foundPlsqlCompilerWarning();
                } else {
                    if (this.t2cOutput[2] != 0) {
                        this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
                    }
                }
                this.connection.endToEndECIDSequenceNumber = ((short)(this.t2cOutput[4]));
                this.needToParse = false;
                reExecute = 1;
                if (this.sqlKind == 0) {
                    this.numberOfDefinePositions = num;
                    // When a query has more columns than the records hold, the arrays are resized
                    // to exactly that many records plus eight name bytes per column, and the loop
                    // reruns with reExecute set.
                    if (this.numberOfDefinePositions > this.connection.queryMetaData1Size) {
                        redefine = 1;
                        reExecute = 1;
                        this.connection.reallocateQueryMetaData(this.numberOfDefinePositions, this.numberOfDefinePositions * 8);
                    }
                } else {
                    // Non-query statements have no output columns, and the native result is their
                    // row count.
                    this.numberOfDefinePositions = 0;
                    this.validRows = num;
                }
            }
            while (redefine != 0);
            // processDescribeData runs even with zero define positions, which still marks the
            // statement described.
            this.processDescribeData();
        }
        
        /// <summary>
        /// Fetches more rows while redefining the output columns, passing no SQL text to the native
        /// call. It refuses to run unless needToPrepareDefineBuffer is set and then throws
        /// java.lang.Error with the SQL text in its message, because the define data it sends comes
        /// from setupForDefine. Errors and warnings are reported as in doDefineExecuteFetch, but
        /// slot 4 is not read here.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    162, 207, 104, 191, 28, 134, 106, 255, 84, 73, 105, 
                    178, 140, 184})]
        internal void doDefineFetch() {
            if (!((bool)(this.needToPrepareDefineBuffer))) {
                string msg = new j.lang.StringBuffer().append("doDefineFetch called when needToPrepareDefineBuffer=false ").append(this.sqlObject.getSql(((bool)(this.processEscapes)), ((bool)(this.convertNcharLiterals)))).toString();
                throw new global::java.lang.Error(msg);
            }
            this.setupForDefine();
            this.t2cOutput[2] = 0;
            this.validRows = ((int)(global::oracle.jdbc.driver.T2CStatement.t2cDefineFetch(this.c_state, this.rowPrefetch, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.accessors, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, ((long[])(this.t2cOutput)))));
            if (this.validRows == -1) {
                this.connection.checkError(this.validRows);
            }
            if (this.t2cOutput[2] != 0) {
                this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
            }
        }
        
        /// <summary>
        /// Writes each accessor's define settings back into the 13-short records of queryMetaData1
        /// so the native layer can redefine the output columns. It fills slot 0 with the define
        /// type, 1 with the byte length, 5 with the form of use, 11 with the char length and, for
        /// typed columns, 7 to 10 with the type descriptor state. Slots 2, 3, 4, 6 and 12 keep what
        /// the describe wrote. Every define position must have an accessor; a null one raises error
        /// 21.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    162, 158, 147, 140, 255, 8, 69, 108, 172, 174, 138, 
                    100, 135, 148, 149, 148, 179, 140, 179, 157, 157, 155, 
                    248, 37, 238, 95})]
        internal void setupForDefine() {
            // Growth is a multiple of the current size, where the factor is one more than the
            // hundreds in the column count. With 250 columns and a current size of 100, the factor
            // is 3, giving 300 records, and the name space becomes its old size times 3 times 8.
            if (this.numberOfDefinePositions > this.connection.queryMetaData1Size) {
                int factor = this.numberOfDefinePositions / 100 + 1;
                this.connection.reallocateQueryMetaData(this.connection.queryMetaData1Size * factor, this.connection.queryMetaData2Size * factor * 8);
            }
            short[] dp = this.connection.queryMetaData1;
            int offset = this.connection.queryMetaData1Offset;
            for (int i = 0; i < this.numberOfDefinePositions; i = i + 1) {
                Accessor accessor = ((Accessor)(this.accessors[i]));
                if (accessor == null) {
                    DatabaseError.throwSqlException(21);
                }
                dp[offset + 0] = ((short)(accessor.defineType));
                dp[offset + 11] = ((short)(accessor.charLength));
                dp[offset + 1] = ((short)(accessor.byteLength));
                dp[offset + 5] = accessor.formOfUse;
                if (accessor.internalOtype != null) {
                    // The 64-bit state is split high piece first, in the same slot order
                    // processDescribeData uses to assemble it, so a describe-then-define round
                    // trip keeps the value.
                    long TDOCState = ((oracle.jdbc.oracore.OracleTypeADT)accessor.internalOtype).getTdoCState();
                    dp[offset + 7] = ((short)((TDOCState & -281474976710656L) >> 48));
                    dp[offset + 8] = ((short)((TDOCState & 281470681743360L) >> 32));
                    dp[offset + 9] = ((short)((TDOCState & 4294901760L) >> 16));
                    dp[offset + 10] = ((short)((TDOCState & 65535L)));
                }
                offset = offset + 13;
            }
        }
        
        /// <summary>
        /// Reserves five indicator shorts per bind position for the preamble that
        /// prepareBindPreambles writes: one flag short and four type-state shorts. Three bind
        /// positions give 15.
        /// </summary>
        internal override void initializeIndicatorSubRange() {
            this.bindIndicatorSubRange = this.numberOfBindPositions * 5;
        }
        
        /// <summary>
        /// Creates the accessor for a bind or out parameter. It handles the type codes that need
        /// native-specific accessors and leaves every other internal type to the base class. Type
        /// 109 requires a type name: without one, error 12 is raised with the external type when
        /// describing, and error 60 otherwise. Types 116 and 102 get a T2CResultSetAccessor, and
        /// for a describe request a supplied type name is rejected with error 12.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    158, 121, 102, 133, 100, 99, 191, 4, 172, 175, 134, 
                    130, 170, 103, 191, 2, 172, 162})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal override Accessor allocateAccessor(int intType, int externalType, int columnIndex, int maxLength, short formOfUse, string typeName, bool forDescribe) {
            int describe = ((((forDescribe) ? 1 : 0)));
            short fo = formOfUse;
            if (intType == 109) {
                if (typeName == null) {
                    if (describe != 0) {
                        DatabaseError.throwSqlException(12, (object)new j.lang.StringBuffer().append("sqlType=").append(externalType).toString());
                    } else {
                        DatabaseError.throwSqlException(60, (object)"Unable to resolve type \"null\"");
                    }
                }
                // The named-type accessor receives the zero-based column index and loads its type
                // metadata at once, so a bad type name fails here rather than at execute time.
                T2CNamedTypeAccessor accessor = new T2CNamedTypeAccessor(((OracleStatement)(this)), typeName, ((short)(fo)), externalType, describe != 0, ((columnIndex - 1)));
                accessor.initMetadata();
                return ((Accessor)accessor);
            }
            if (intType == 116 || intType == 102) {
                if (describe != 0 && typeName != null) {
                    DatabaseError.throwSqlException(12, (object)new j.lang.StringBuffer().append("sqlType=").append(externalType).toString());
                }
                T2CResultSetAccessor accessor = new T2CResultSetAccessor(((OracleStatement)(this)), maxLength, ((short)(fo)), externalType, describe != 0);
                return ((Accessor)accessor);
            }
            // formOfUse and the describe flag pass through unchanged to the base allocation.
            return ((Accessor)(base.allocateAccessor(intType, externalType, columnIndex, maxLength, ((short)(fo)), typeName, describe != 0)));
        }
        
        /// <summary>
        /// Builds the statement on a native connection and records the caller's result set type and
        /// concurrency. The -1 assignments are replaced at once by the arguments. t2cOutput gets
        /// ten slots; the native calls in this class read slots 1 to 4 and clear slots 0 and 2.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    20, 241, 34, 103, 103, 231, 83, 237, 76, 104, 168, 103})]
        internal T2CCallableStatement(T2CConnection conn, string sql, int batchSize, int prefetch, int resultSetType, int resultSetConcurrency) : 
                base(conn, sql, batchSize, prefetch, resultSetType, resultSetConcurrency) {
            this.connection = null;
            this.userResultSetType = -1;
            this.userResultSetConcur = -1;
            this.t2cOutput = new long[10];
            this.userResultSetType = resultSetType;
            this.userResultSetConcur = resultSetConcurrency;
            this.connection = conn;
        }
        
        /// <summary>
        /// Describes the statement's columns through a describe-only native call, unless they are
        /// already described. A closed statement raises error 9 before the described check, and one
        /// that is not open raises error 144. On T2C_EXTEND_BUFFER both metadata arrays double and
        /// the describe is retried, so 100 records and 800 bytes become 200 and 1600.
        /// processDescribeData then builds the accessors.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    161, 33, 104, 135, 137, 161, 136, 234, 71, 226, 69, 
                    255, 52, 77, 137, 210, 141, 194, 223, 6, 134, 230, 69})]
        internal override void doDescribe(bool expectResultSet) {
            if (this.closed) {
                DatabaseError.throwSqlException(9);
            }
            if (this.described == true) {
                return;
            }
            if (!this.isOpen) {
                DatabaseError.throwSqlException(144);
            }
            int redefine;
            do {
                redefine = 0;
                this.numberOfDefinePositions = global::oracle.jdbc.driver.T2CStatement.t2cDescribe(this.c_state, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.connection.queryMetaData1Size, this.connection.queryMetaData2Size);
                // -1 goes to checkError; any count other than T2C_EXTEND_BUFFER ends the loop with
                // numberOfDefinePositions holding the column count.
                if (this.numberOfDefinePositions == -1) {
                    this.connection.checkError(this.numberOfDefinePositions);
                }
                if (this.numberOfDefinePositions == T2C_EXTEND_BUFFER) {
                    redefine = 1;
                    this.connection.reallocateQueryMetaData(this.connection.queryMetaData1Size * 2, this.connection.queryMetaData2Size * 2);
                }
            }
            while (redefine != 0);
            this.processDescribeData();
        }
        
        /// <summary>
        /// Chooses the native path for an execute or a getMoreResults call. A plain execute uses
        /// doDefineExecuteFetch when define positions are already known and executeForDescribe
        /// otherwise. getMoreResults only fetches, and only when there are define positions.
        /// Pending end-to-end values are pushed first, and needToPrepareDefineBuffer is cleared at
        /// the end on every path that returns normally.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    158, 213, 163, 141, 134, 204, 227, 72, 137, 200, 168, 
                    105, 198, 199})]
        internal override void executeForRows(bool getMoreResults) {
            int fetchOnly = ((((((bool)(getMoreResults))) ? 1 : 0)));
            if (((bool)(this.connection.endToEndAnyChanged))) {
                this.pushEndToEndValues();
                this.connection.endToEndAnyChanged = false;
            }
            // executeForDescribe may push end-to-end values again, but the flag cleared above
            // leaves nothing new to send.
            if (fetchOnly == 0) {
                if (this.numberOfDefinePositions > 0) {
                    this.doDefineExecuteFetch();
                } else {
                    this.executeForDescribe();
                }
            } else {
                if (this.numberOfDefinePositions > 0) {
                    this.doDefineFetch();
                }
            }
            this.needToPrepareDefineBuffer = false;
        }
        
        /// <summary>
        /// Fetches the next batch of rows into the define buffers, and does nothing when there are
        /// no define positions. When the defines changed, doDefineFetch redefines and fetches in
        /// one step. Otherwise t2cFetch reads into the existing buffers, and the
        /// needToPrepareDefineBuffer value passed to it is always false on that branch.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    163, 90, 140, 104, 171, 106, 255, 46, 70, 105, 146, 
                    140, 248, 72})]
        internal override void fetch() {
            if (this.numberOfDefinePositions > 0) {
                if (((bool)(this.needToPrepareDefineBuffer))) {
                    this.doDefineFetch();
                } else {
                    this.t2cOutput[2] = 0;
                    // The row count and the slot-2 warning flag are handled exactly as in the
                    // other fetch paths.
                    this.validRows = ((int)(global::oracle.jdbc.driver.T2CStatement.t2cFetch(this.c_state, this.needToPrepareDefineBuffer, this.rowPrefetch, this.accessors, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, ((long[])(this.t2cOutput)))));
                    if (this.validRows == -1) {
                        this.connection.checkError(this.validRows);
                    }
                    if (this.t2cOutput[2] != 0) {
                        this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
                    }
                }
            }
        }
        
        /// <summary>
        /// Drops the define buffers with their offsets, closes the native statement and then drops
        /// t2cOutput. After this, the execute and fetch methods that write to t2cOutput would fail,
        /// so the statement must not be used again. A nonzero close result goes to checkError, and
        /// t2cOutput is cleared only if checkError returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    163, 146, 136, 103, 167, 136, 103, 167, 136, 103, 199, 
                    140, 99, 141, 199})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal override void doClose() {
            if (this.defineBytes != null) {
                this.defineBytes = null;
                this.accessorByteOffset = 0;
            }
            if (this.defineChars != null) {
                this.defineChars = null;
                this.accessorCharOffset = 0;
            }
            if (this.defineIndicators != null) {
                this.defineIndicators = null;
                this.accessorShortOffset = 0;
            }
            int rc = global::oracle.jdbc.driver.T2CStatement.t2cCloseStatement(this.c_state);
            if (rc != 0) {
                this.connection.checkError(rc);
            }
            this.t2cOutput = null;
        }
        
        /// <summary>
        /// Closes each pending stream in the chain that starts at nextStream, advancing nextStream
        /// after each close, so a completed loop leaves it null. It does nothing when streamList is
        /// null. An IOException from a close is passed to DatabaseError.throwSqlException.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    163, 192, 136, 200, 253, 69, 226, 61, 129, 166, 243, 
                    73})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal override void closeQuery() {
            if (this.streamList != null) {
                while (this.nextStream != null) {
                    try {
                        this.nextStream.close();
                    } catch (global::java.io.IOException ex) {
                        DatabaseError.throwSqlException(ex);
                    }
                    this.nextStream = this.nextStream.nextStream;
                }
            }
        }
        
        /// <summary>
        /// Closes the pending streams of columns before columnIndex and prepares the next remaining
        /// one. Streams are taken from the chain in order and closed while their columnIndex is
        /// below the requested column. The loop stops at the first one that is not, so the chain
        /// must be in column order. For example, with streams for columns 2, 4 and 7 and
        /// columnIndex 5, the streams for 2 and 4 are closed and needBytes is called on the one for
        /// 7.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    164, 7, 246, 71, 253, 69, 226, 61, 129, 166, 179, 168, 
                    254, 69, 226, 61, 129, 134})]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        internal override void closeUsedStreams(int columnIndex) {
            while ((this.nextStream != null) && (this.nextStream.columnIndex < columnIndex)) {
                try {
                    this.nextStream.close();
                } catch (global::java.io.IOException ex) {
                    DatabaseError.throwSqlException(ex);
                }
                this.nextStream = this.nextStream.nextStream;
            }
            // The stream left at the head may belong to the requested column itself, and needBytes
            // is called on it in either case.
            if (this.nextStream != null) {
                try {
                    this.nextStream.needBytes();
                } catch (global::java.io.IOException ex) {
                    DatabaseError.throwSqlException(ex);
                }
            }
        }
        
        /// <summary>
        /// Reads DML return values. It asks the native statement for the returned row count,
        /// allocates return storage only when that count is nonzero, and fills the storage through
        /// the return parameter accessors. returnParamsFetched is set even when no rows came back.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    164, 38, 145, 136, 134, 255, 5, 73, 103})]
        internal override void fetchDmlReturnParams() {
            this.rowsDmlReturned = global::oracle.jdbc.driver.T2CStatement.t2cGetRowsDmlReturned(this.c_state);
            if (this.rowsDmlReturned != 0) {
                this.allocateDmlReturnStorage();
                global::oracle.jdbc.driver.T2CStatement.t2cFetchDmlReturnParams(this.c_state, this.returnParamAccessors, this.returnParamBytes, this.returnParamChars, this.returnParamIndicators);
            }
            this.returnParamsFetched = true;
        }
        
        /// <summary>
        /// Writes a five-short preamble per bind position at the end of the indicator sub-range:
        /// one flag short describing the bind, then four shorts of type descriptor state. The
        /// preamble size comes from calling initializeIndicatorSubRange and restoring the saved
        /// value afterwards, so bindIndicatorSubRange itself is unchanged. With a sub-range of 40
        /// and 3 binds, the size is 15 and the preambles fill shorts 25 to 39 of bindIndicators.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [LineNumberTable(new byte[] {
                    164, 76, 135, 134, 135, 135, 105, 217, 176, 171, 138, 
                    117, 200, 140, 104, 165, 139, 100, 101, 138, 131, 100, 
                    176, 163, 106, 167, 142, 135, 137, 152, 152, 152, 181, 
                    228, 11, 235, 119})]
        internal override void prepareBindPreambles(int batchPosition, int indicatorSubRange) {
            int saveIndicatorSubRange = this.bindIndicatorSubRange;
            this.initializeIndicatorSubRange();
            int bindIndicatorSize = this.bindIndicatorSubRange;
            this.bindIndicatorSubRange = saveIndicatorSubRange;
            int offset = this.bindIndicatorSubRange - bindIndicatorSize;
            // Type objects for ordinary binds come from the row that starts the current batch;
            // without parameterOtype, there are none.
            oracle.jdbc.oracore.OracleTypeADT[] p_otype = this.parameterOtype != null ? this.parameterOtype[this.firstRowInBatch] : null;
            for (int i = 0; i < this.numberOfBindPositions; i = i + 1) {
                Binder whichBinder = ((Binder)(this.lastBinders[i]));
                oracle.jdbc.oracore.OracleTypeADT Otype;
                int accessor_type;
                // The flag is 0 for the return parameter binder and for binds without an out
                // accessor, 1 when the binder is theOutBinder, and 2 when an out accessor exists
                // with any other binder. 4 is then ORed in for theSetCHARBinder, so such a bind
                // with an out accessor gives 2 | 4 = 6. The return parameter case skips the
                // setCHAR check.
                if (((object)whichBinder) == (object)this.theReturnParamBinder) {
                    Otype = (oracle.jdbc.oracore.OracleTypeADT)(this.returnParamAccessors[i].internalOtype);
                    accessor_type = 0;
                } else {
                    Otype = p_otype != null ? p_otype[i] : null;
                    if (this.outBindAccessors == null) {
                        accessor_type = 0;
                    } else {
                        Accessor accessor = ((Accessor)(this.outBindAccessors[i]));
                        if (accessor == null) {
                            accessor_type = 0;
                        } else {
                            if (((object)whichBinder) == (object)this.theOutBinder) {
                                accessor_type = 1;
                                // A type object set for the bind row wins; the out accessor's own
                                // type is used only when none was set.
                                if (Otype == null) {
                                    Otype = (oracle.jdbc.oracore.OracleTypeADT)(accessor.internalOtype);
                                }
                            } else {
                                accessor_type = 2;
                            }
                        }
                    }
                    if (((object)whichBinder) == (object)this.theSetCHARBinder) {
                        accessor_type = ((short)((accessor_type | 4)));
                    }
                }
                this.bindIndicators[offset++] = ((short)(accessor_type));
                // Without a type object the four state shorts are left untouched, but offset still
                // advances by 4, so each preamble keeps its fixed five-short width.
                if (Otype != null) {
                    long TDOCState = Otype.getTdoCState();
                    this.bindIndicators[offset + 0] = ((short)((TDOCState >> 48) & 65535L));
                    this.bindIndicators[offset + 1] = ((short)((TDOCState >> 32) & 65535L));
                    this.bindIndicators[offset + 2] = ((short)((TDOCState >> 16) & 65535L));
                    this.bindIndicators[offset + 3] = ((short)(TDOCState & 65535L));
                }
                offset = offset + 4;
            }
        }
        
        /// <summary>
        /// Registers an output parameter by allocating a describe-mode accessor for it in
        /// currentRowBindAccessors. paramIndex is 1-based and must lie between 1 and
        /// numberOfBindPositions; otherwise error 3 is raised. An external type that maps to
        /// internal type 995 raises error 4. The pending batch is reset and the current row is
        /// marked as needing its binds prepared before the accessor is stored.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Throws(new string[] {
                    "java.sql.SQLException"})]
        [LineNumberTable(new byte[] {
                    164, 166, 132, 109, 134, 136, 104, 134, 134, 135, 104, 
                    177, 255, 11, 71, 162, 195, 190})]
        internal override void registerOutParameterInternal(int paramIndex, int externalType, int scale, int maxLen, string typeName) {
            int index = paramIndex - 1;
            if (index < 0 || paramIndex > this.numberOfBindPositions) {
                DatabaseError.throwSqlException(3);
            }
            int internalType = this.getInternalType(externalType);
            if (internalType == 995) {
                DatabaseError.throwSqlException(4);
            }
            this.resetBatch();
            this.currentRowNeedToPrepareBinds = true;
            // The accessor array is created on first registration, sized to every bind position,
            // and reused by later registrations.
            if (this.currentRowBindAccessors == null) {
                this.currentRowBindAccessors = new Accessor[this.numberOfBindPositions];
            }
            // The caller's maximum length is kept only for the java.sql.Types codes of
            // LONGVARBINARY, VARBINARY, LONGVARCHAR, CHAR and VARCHAR. Every other type is
            // allocated with maxLen 0.
            switch (externalType) {
            case -4: 
            case -3: 
            case -1: 
            case 1: 
            case 12: 
                break;

            default: 
                {
                    maxLen = 0;
                    break;
                }

            }
            // The 1-based paramIndex is passed on as the column index, and allocateAccessor
            // subtracts one for named types.
            this.currentRowBindAccessors[index] = ((Accessor)(this.allocateAccessor(internalType, externalType, paramIndex, maxLen, ((short)(this.currentRowFormOfUse[index])), typeName, true)));
        }
        
        /// <summary>
        /// T2C_EXTEND_BUFFER is the result a native describe returns when the connection's metadata
        /// arrays are too small; doDescribe and executeForDescribe grow the arrays and retry on it.
        /// </summary>
        static T2CCallableStatement() {
            T2C_EXTEND_BUFFER = -3;
            _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        }
        
        /// <summary>
        /// The methods from here on each throw AbstractMethodError, naming the base-class method
        /// and its signature. Calling one of them therefore fails at run time instead of reaching a
        /// database call.
        /// </summary>
        [HideFromJava]
        public override global::java.sql.RowId getRowId(int parameterIndex) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getRowId(I)Ljava.sql.RowId;");
        }
        
        [HideFromJava]
        public override global::java.sql.RowId getRowId(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getRowId(Ljava.lang.String;)Ljava.sql.RowId;");
        }
        
        /// <summary>
        /// Setters that take a parameter name fail the same way, including the RowId, national
        /// string, LOB and stream variants with or without a length.
        /// </summary>
        [HideFromJava]
        public override void setRowId(string parameterName, global::java.sql.RowId value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setRowId(Ljava.lang.String;Ljava.sql.RowId;)V");
        }

        [HideFromJava]
        public override void setNString(string parameterName, string value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNString(Ljava.lang.String;Ljava.lang.String;)V");
        }

        [HideFromJava]
        public override void setNCharacterStream(string parameterName, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setNClob(string parameterName, global::java.sql.NClob value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNClob(Ljava.lang.String;Ljava.sql.NClob;)V");
        }

        [HideFromJava]
        public override void setClob(string parameterName, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setBlob(string parameterName, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setBlob(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setNClob(string parameterName, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNClob(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        /// <summary>
        /// Getters for national LOBs, SQLXML, national strings and character streams, by index or
        /// by name, are not supported here either.
        /// </summary>
        [HideFromJava]
        public override global::java.sql.NClob getNClob(int parameterIndex) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNClob(I)Ljava.sql.NClob;");
        }

        [HideFromJava]
        public override global::java.sql.NClob getNClob(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNClob(Ljava.lang.String;)Ljava.sql.NClob;");
        }

        [HideFromJava]
        public override void setSQLXML(string parameterName, global::java.sql.SQLXML value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setSQLXML(Ljava.lang.String;Ljava.sql.SQLXML;)V");
        }

        [HideFromJava]
        public override global::java.sql.SQLXML getSQLXML(int parameterIndex) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getSQLXML(I)Ljava.sql.SQLXML;");
        }

        [HideFromJava]
        public override global::java.sql.SQLXML getSQLXML(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getSQLXML(Ljava.lang.String;)Ljava.sql.SQLXML;");
        }

        [HideFromJava]
        public override string getNString(int parameterIndex) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNString(I)Ljava.lang.String;");
        }
        
        [HideFromJava]
        public override string getNString(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNString(Ljava.lang.String;)Ljava.lang.String;");
        }
        
        [HideFromJava]
        public override global::java.io.Reader getNCharacterStream(int parameterIndex) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNCharacterStream(I)Ljava.io.Reader;");
        }
        
        [HideFromJava]
        public override global::java.io.Reader getNCharacterStream(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getNCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
        }

        [HideFromJava]
        public override global::java.io.Reader getCharacterStream(string parameterName) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getCharacterStream(Ljava.lang.String;)Ljava.io.Reader;");
        }

        [HideFromJava]
        public override void setBlob(string parameterName, global::java.sql.Blob value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setBlob(Ljava.lang.String;Ljava.sql.Blob;)V");
        }

        [HideFromJava]
        public override void setClob(string parameterName, global::java.sql.Clob value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setClob(Ljava.lang.String;Ljava.sql.Clob;)V");
        }

        [HideFromJava]
        public override void setAsciiStream(string parameterName, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setBinaryStream(string parameterName, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setCharacterStream(string parameterName, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setAsciiStream(string parameterName, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setAsciiStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setBinaryStream(string parameterName, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setBinaryStream(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setCharacterStream(string parameterName, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setNCharacterStream(string parameterName, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNCharacterStream(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setClob(string parameterName, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setBlob(string parameterName, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setBlob(Ljava.lang.String;Ljava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setNClob(string parameterName, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.setNClob(Ljava.lang.String;Ljava.io.Reader;)V");
        }

        /// <summary>
        /// Typed getObject by index or by name also throws, so the result type cannot be chosen
        /// through these overloads.
        /// </summary>
        [HideFromJava]
        public override object getObject(int parameterIndex, global::java.lang.Class type) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getObject(ILjava.lang.Class;)Ljava.lang.Object;");
        }

        [HideFromJava]
        public override object getObject(string parameterName, global::java.lang.Class type) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleCallableStatement.getObject(Ljava.lang.String;Ljava.lang.Class;)Ljava.lang.Object;");
        }

        /// <summary>
        /// Index-based setters for RowId, national character, LOB, SQLXML and stream values, with
        /// or without a length, throw as well.
        /// </summary>
        [HideFromJava]
        public override void setRowId(int parameterIndex, global::java.sql.RowId value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setRowId(ILjava.sql.RowId;)V");
        }

        [HideFromJava]
        public override void setNString(int parameterIndex, string value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNString(ILjava.lang.String;)V");
        }

        [HideFromJava]
        public override void setNCharacterStream(int parameterIndex, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setNClob(int parameterIndex, global::java.sql.NClob value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.sql.NClob;)V");
        }

        [HideFromJava]
        public override void setClob(int parameterIndex, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setBlob(int parameterIndex, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setNClob(int parameterIndex, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setSQLXML(int parameterIndex, global::java.sql.SQLXML value) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setSQLXML(ILjava.sql.SQLXML;)V");
        }

        [HideFromJava]
        public override void setAsciiStream(int parameterIndex, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setBinaryStream(int parameterIndex, global::java.io.InputStream stream, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;J)V");
        }

        [HideFromJava]
        public override void setCharacterStream(int parameterIndex, global::java.io.Reader reader, long length) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;J)V");
        }

        [HideFromJava]
        public override void setAsciiStream(int parameterIndex, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setBinaryStream(int parameterIndex, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setCharacterStream(int parameterIndex, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setNCharacterStream(int parameterIndex, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setClob(int parameterIndex, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;)V");
        }

        [HideFromJava]
        public override void setBlob(int parameterIndex, global::java.io.InputStream stream) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;)V");
        }

        [HideFromJava]
        public override void setNClob(int parameterIndex, global::java.io.Reader reader) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;)V");
        }

        /// <summary>
        /// Wrapper, pooling, isClosed and close-on-completion methods throw too. In particular,
        /// isClosed cannot be used to test this statement; its own code tracks closing in the
        /// closed field that doDescribe checks.
        /// </summary>
        [HideFromJava]
        public override object unwrap(global::java.lang.Class iface) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
        }

        [HideFromJava]
        public override bool isWrapperFor(global::java.lang.Class iface) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isWrapperFor(Ljava.lang.Class;)Z");
        }

        [HideFromJava]
        public override bool isClosed() {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isClosed()Z");
        }

        [HideFromJava]
        public override void setPoolable(bool poolable) {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.setPoolable(Z)V");
        }

        [HideFromJava]
        public override bool isPoolable() {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isPoolable()Z");
        }

        /// <summary>
        /// closeOnCompletion and isCloseOnCompletion both throw, so close-on-completion can be
        /// neither set nor queried through them.
        /// </summary>
        [HideFromJava]
        public override void closeOnCompletion() {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.closeOnCompletion()V");
        }

        [HideFromJava]
        public override bool isCloseOnCompletion() {
            throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isCloseOnCompletion()Z");
        }
    }
}
