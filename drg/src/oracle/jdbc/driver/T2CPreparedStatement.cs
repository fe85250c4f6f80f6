namespace oracle.jdbc.driver {
	using global::System;
	using global::System.Runtime.CompilerServices;
	using global::IKVM.Attributes;
	using global::IKVM.Runtime;
	using global::java.io;
	using global::java.lang;
	using global::java.sql;
	using global::oracle.jdbc.oracore;
	
	[global::IKVM.Attributes.ModifiersAttribute(global::IKVM.Attributes.Modifiers.Final)]
	internal sealed partial class T2CPreparedStatement : global::oracle.jdbc.driver.OraclePreparedStatement {

		public static void ecf()
		{
		}
		
		/// <summary>
		/// Builds the statement on a T2CConnection; the base constructor receives both the
		/// effective and the user-requested result set type and concurrency, and this class also
		/// keeps the user-requested pair in its own fields.
		/// </summary>
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 19, 241, 34, 103, 103, 231, 83, 237, 76, 104, 168, 103 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal T2CPreparedStatement(global::oracle.jdbc.driver.T2CConnection
			conn, string sql, int rsType, int rsConcur, int userRsType, int userRsConcur) : base(conn, sql, rsType, rsConcur, userRsType, userRsConcur)
		{
			global::oracle.jdbc.driver.T2CPreparedStatement local = this;
			this.connection = null;
			// These -1 values are replaced just below by userRsType and userRsConcur, so the
			// user-requested pair always ends up as passed in.
			this.userResultSetType = -1;
			this.userResultSetConcur = -1;
			// Ten status slots shared with the native calls; the methods here clear slots 0 and 2
			// before a call and read slots 1 to 4 after it.
			this.t2cOutput = new long[10];
			this.userResultSetType = userRsType;
			this.userResultSetConcur = userRsConcur;
			// Its queryMetaData buffers, conversion object and end-to-end values are used by every
			// native path in this class.
			local.connection = conn;
		}
		
		/// <summary>
		/// Decodes a run of bytes inside a larger buffer with the connection's character
		/// conversion; CharBytesToString takes an array and a length with no offset, so the slice
		/// is first copied into its own array, e.g. offset 10 and length 4 copy bytes 10 to 13 into
		/// a new 4-byte array.
		/// </summary>
		[LineNumberTable(new byte[] { 42, 135, 138 })]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal string bytes2String(byte[] bytes, int byteOffset, int byteLength)
		{
			byte[] dstBytes = new byte[byteLength];
			global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_1(bytes, byteOffset, dstBytes, 0, byteLength);
			return this.connection.conversion.CharBytesToString(dstBytes, byteLength);
		}
		
		/// <summary>
		/// Turns describe output left by a native call into one Accessor per column. metadata1
		/// holds 13 shorts per column: 0 type code, 1 max length, 2 nullable, 3 precision, 4 scale,
		/// 5 form of use, 6 name length, 7 to 10 type descriptor state, 11 char length, 12 type
		/// name length. metadata2 holds each column name followed by any type name. Both are read
		/// from the connection's current offsets, and both describe paths call this method last.
		/// </summary>
		[LineNumberTable(new byte[] {
			62, 103, 231, 75, 119, 241, 80, 108, 108, 108, 140, 176, 110, 110, 111, 116, 
			110, 110, 99, 99, 99, 110, 110, 108, 111, 99, 131, 133, 136, 108, 101, 116, 
			255, 70, 72, 139, 223, 2, 131, 135, 223, 160, 167, 216, 104, 243, 69, 216, 
			104, 243, 69, 216, 165, 216, 165, 216, 165, 216, 165, 252, 71, 135, 165, 252, 
			71, 135, 165, 216, 229, 69, 216, 165, 216, 165, 216, 165, 216, 165, 216, 165, 
			216, 165, 216, 165, 216, 165, 216, 165, 216, 165, 252, 69, 162, 252, 69, 226, 
			70, 255, 12, 72, 141, 132, 167, 233, 159, 24, 240, 160, 234
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void processDescribeData()
		{
			// Setting described here is what lets doDescribe return early on later calls.
			this.described = true;
			this.describedWithNames = true;
			// A new array is allocated only when the old one is missing or too short; when it is
			// replaced, all earlier accessors are dropped and every column gets a fresh one.
			if (this.accessors == null || this.numberOfDefinePositions > this.accessors.Length)
			{
				this.accessors = new oracle.jdbc.driver.Accessor[this.numberOfDefinePositions];
			}
			// p walks metadata1 in 13-short steps and temp walks metadata2 by the string lengths,
			// so both must advance in the same column order the native side wrote them.
			int p = this.connection.queryMetaData1Offset;
			int temp = this.connection.queryMetaData2Offset;
			short[] metadata1 = this.connection.queryMetaData1;
			byte[] metadata2 = this.connection.queryMetaData2;
			for (int i = 0; i < this.numberOfDefinePositions; i++)
			{
				int typeCode = metadata1[p + 0];
				int maxLength = metadata1[p + 1];
				int charLength = metadata1[p + 11];
				bool nullable = metadata1[p + 2] != (short)0;
				int precision = metadata1[p + 3];
				int scale = metadata1[p + 4];
				// flags, contFlag and totalElements are always 0 for described columns.
				int flags = 0;
				int contFlag = 0;
				int totalElements = 0;
				int formOfUse = metadata1[p + 5];
				int columnNameLength = metadata1[p + 6];
				string columnName = this.bytes2String(metadata2, temp, columnNameLength);
				int typeNameLength = metadata1[p + 12];
				string typeName = null;
				oracle.jdbc.oracore.OracleTypeADT oracleTypeADT = null;
				// The type name, when present, follows the column name directly in metadata2, so
				// temp must move past the name before the type name is read.
				temp += columnNameLength;
				if (typeNameLength > 0)
				{
					typeName = this.bytes2String(metadata2, temp, typeNameLength);
					temp += typeNameLength;
					OracleTypeADT.dwg();
					oracleTypeADT = new oracle.jdbc.oracore.OracleTypeADT(typeName, this.connection);
					oracle.jdbc.oracore.OracleTypeADT describedType = oracleTypeADT;
					// Slots 7 to 10 hold the type descriptor state as four 16-bit words, slot 7
					// the highest; masking each with 65535 stops a negative short from
					// sign-extending over the higher words, e.g. a slot holding -1 contributes
					// 0xFFFF, not all ones.
					long highWord = ((long)metadata1[p + 7] & 65535L) << 48;
					long upperWords = highWord | ((long)metadata1[p + 8] & 65535L) << 32;
					long lowerWords = upperWords | ((long)metadata1[p + 9] & 65535L) << 16;
					describedType.tdoCState = lowerWords | (long)metadata1[p + 10] & 65535L;
				}
				// An accessor left from an earlier describe is reused only when it accepts the new
				// description; otherwise a new one is built below.
				oracle.jdbc.driver.Accessor accessor = this.accessors[i];
				if (accessor != null && !accessor.useForDescribeIfPossible(typeCode, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse, typeName))
				{
					accessor = null;
				}
				if (accessor == null)
				{
					// Each type code selects the accessor class named in its case; codes 102 and
					// 116 share T2CResultSetAccessor, and any code not listed raises an
					// SQLException whose message names the code.
					switch (typeCode)
					{
					case 1:
						accessor = new oracle.jdbc.driver.VarcharAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						// A positive char length from slot 11 becomes the display size; zero or a
						// negative value leaves the display size unset here.
						if (charLength > 0)
						{
							((oracle.jdbc.driver.VarcharAccessor)accessor).setDisplaySize(charLength);
						}
						break;
					case 2:
						accessor = new oracle.jdbc.driver.NumberAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 8:
						// Long and long raw accessors take the 1-based column number (i + 1) and
						// force rowPrefetch to 1, the value later native execute and fetch calls
						// receive.
						accessor = new oracle.jdbc.driver.LongAccessor(this, i + 1, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						this.rowPrefetch = 1;
						break;
					case 12:
						accessor = new oracle.jdbc.driver.DateAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 23:
						accessor = new oracle.jdbc.driver.RawAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 24:
						accessor = new oracle.jdbc.driver.LongRawAccessor(this, i + 1, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						this.rowPrefetch = 1;
						break;
					case 96:
						accessor = new oracle.jdbc.driver.CharAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						if (charLength > 0)
						{
							((oracle.jdbc.driver.CharAccessor)accessor).setDisplaySize(charLength);
						}
						break;
					case 100:
						accessor = new oracle.jdbc.driver.BinaryFloatAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 101:
						accessor = new oracle.jdbc.driver.BinaryDoubleAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 104:
						accessor = new oracle.jdbc.driver.RowidAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 102:
					case 116:
						accessor = new oracle.jdbc.driver.T2CResultSetAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 109:
						// Named and reference types also receive the type name and the
						// OracleTypeADT built above, which is null when slot 12 was zero.
						accessor = new oracle.jdbc.driver.NamedTypeAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse, typeName, oracleTypeADT);
						break;
					case 111:
						accessor = new oracle.jdbc.driver.RefTypeAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse, typeName, oracleTypeADT);
						break;
					case 112:
						accessor = new oracle.jdbc.driver.ClobAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 113:
						accessor = new oracle.jdbc.driver.BlobAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 114:
						accessor = new oracle.jdbc.driver.BfileAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 180:
						accessor = new oracle.jdbc.driver.TimestampAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 181:
						accessor = new oracle.jdbc.driver.TimestamptzAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 231:
						accessor = new oracle.jdbc.driver.TimestampltzAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 182:
						accessor = new oracle.jdbc.driver.IntervalymAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					case 183:
						accessor = new oracle.jdbc.driver.IntervaldsAccessor(this, maxLength, nullable, flags, precision, scale, contFlag, totalElements, (short)formOfUse);
						break;
					default:
						SQLException.__n3f1040d18b54b1c2cd1e4b5e();
						string message = new StringBuffer().append("Unknown or unimplemented accessor type: ").append(typeCode).toString();
						global::java.lang.Throwable.__n350b49d78442d68bfb57f494();
						throw new SQLException(message);
					}
					// Only newly built accessors are stored; a reused one already sits in this
					// slot.
					this.accessors[i] = accessor;
				}
				else if (oracleTypeADT != null)
				{
					// A reused accessor whose column carries a type name re-runs initMetadata; the
					// OracleTypeADT built above is not handed to it.
					accessor.initMetadata();
				}
				// The column name is set on every column, whether its accessor was reused or new.
				accessor.columnName = columnName;
				p += 13;
			}
		}
		
		/// <summary>
		/// Sends the connection's four end-to-end values to the native statement state together
		/// with the ECID sequence number. Only slots flagged as changed are converted to bytes in
		/// the client character set, and their flags are cleared; unchanged slots and null values
		/// both go out as empty arrays of length 0. Nothing is sent when endToEndValues is null.
		/// Callers clear endToEndAnyChanged themselves after calling this.
		/// </summary>
		[LineNumberTable(new byte[] {
			162, 6, 103, 103, 103, 103, 136, 139, 140, 140, 100, 174, 171, 140, 140, 100, 
			174, 171, 140, 140, 100, 174, 171, 140, 140, 100, 175, 171, 255, 1, 73
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void pushEndToEndValues()
		{
			T2CConnection t2CConnection = this.connection;
			// Empty arrays rather than null give the native call a non-null buffer with length 0.
			byte[] firstBytes = new byte[0];
			byte[] secondBytes = new byte[0];
			byte[] thirdBytes = new byte[0];
			byte[] fourthBytes = new byte[0];
			if (t2CConnection.endToEndValues != null)
			{
				if (t2CConnection.endToEndHasChanged[0])
				{
					string text = t2CConnection.endToEndValues[0];
					if (text != null)
					{
						firstBytes = DBConversion.stringToDriverCharBytes(text, t2CConnection.m_clientCharacterSet);
					}
					// The flag is cleared even when the value is null, so the slot is not sent
					// again until it changes.
					t2CConnection.endToEndHasChanged[0] = false;
				}
				if (t2CConnection.endToEndHasChanged[1])
				{
					string text = t2CConnection.endToEndValues[1];
					if (text != null)
					{
						secondBytes = DBConversion.stringToDriverCharBytes(text, t2CConnection.m_clientCharacterSet);
					}
					t2CConnection.endToEndHasChanged[1] = false;
				}
				if (t2CConnection.endToEndHasChanged[2])
				{
					string text = t2CConnection.endToEndValues[2];
					if (text != null)
					{
						thirdBytes = DBConversion.stringToDriverCharBytes(text, t2CConnection.m_clientCharacterSet);
					}
					t2CConnection.endToEndHasChanged[2] = false;
				}
				if (t2CConnection.endToEndHasChanged[3])
				{
					string text = t2CConnection.endToEndValues[3];
					if (text != null)
					{
						fourthBytes = DBConversion.stringToDriverCharBytes(text, t2CConnection.m_clientCharacterSet);
					}
					t2CConnection.endToEndHasChanged[3] = false;
				}
				// Lengths come from the arrays, so a value converted to n bytes is sent with
				// length n.
				T2CStatement.t2cEndToEndUpdate(this.c_state, firstBytes, firstBytes.Length, secondBytes, secondBytes.Length, thirdBytes, thirdBytes.Length, fourthBytes, fourthBytes.Length, t2CConnection.endToEndECIDSequenceNumber);
			}
		}
		
		/// <summary>
		/// Runs an already described query in one native call that defines the output buffers,
		/// executes and fetches, storing the fetched row count in validRows. Define metadata is
		/// written and passed only when the define buffer needs preparing or the SQL needs parsing;
		/// otherwise null goes in place of queryMetaData1. A return of -1 goes to checkError, and a
		/// nonzero warning slot chains a warning onto sqlWarning.
		/// </summary>
		[LineNumberTable(new byte[] {
			162, 239, 130, 144, 134, 172, 106, 138, 152, 255, 160, 112, 100, 105, 146, 108, 
			248, 69, 149, 135
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void doDefineExecuteFetch()
		{
			short[] queryMetaData = null;
			if (this.needToPrepareDefineBuffer || this.needToParse)
			{
				this.setupForDefine();
				queryMetaData = this.connection.queryMetaData1;
			}
			// Clearing slots 0 and 2 keeps a warning flag from a previous call from being reported
			// again.
			this.t2cOutput[0] = 0L;
			this.t2cOutput[2] = 0L;
			byte[] sqlBytes = this.sqlObject.getSqlBytes(this.processEscapes, this.convertNcharLiterals);
			this.validRows = oracle.jdbc.driver.T2CStatement.t2cDefineExecuteFetch(this, this.c_state, this.numberOfDefinePositions, this.numberOfBindPositions, this.numberOfBindRowsAllocated, this.firstRowInBatch, false, this.needToParse, sqlBytes, sqlBytes.Length, (byte)this.sqlKind, this.rowPrefetch, this.batch, this.bindIndicators, this.bindIndicatorOffset, this.bindBytes, this.bindChars, this.bindByteOffset, this.bindCharOffset, queryMetaData, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.preparedAllBinds, this.preparedCharBinds, this.accessors, this.parameterDatum, this.t2cOutput, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset);
			if (this.validRows == -1)
			{
				this.connection.checkError(this.validRows);
			}
			if (this.t2cOutput[2] != 0L)
			{
				this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
			}
			// The native side returns the updated ECID sequence number in slot 4 for the next
			// end-to-end push.
			this.connection.endToEndECIDSequenceNumber = (short)this.t2cOutput[4];
			// After a successful call the SQL stays parsed, so later executions pass needToParse
			// false.
			this.needToParse = false;
		}
		
		/// <summary>
		/// Parses, executes and, when not yet described, describes the statement in one native
		/// call, then builds accessors through processDescribeData. For a query (sqlKind 0) the
		/// result is the column count; when it exceeds queryMetaData1Size the metadata buffers are
		/// reallocated and the call repeated with retried set. For any other kind the result is the
		/// row count and no columns are defined.
		/// </summary>
		[LineNumberTable(new byte[] {
			161, 127, 106, 138, 109, 226, 69, 162, 141, 134, 204, 120, 255, 160, 195, 113, 
			143, 133, 144, 137, 239, 69, 140, 136, 140, 248, 69, 181, 103, 130, 137, 136, 
			147, 98, 162, 251, 71, 103, 168, 134, 198
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void executeForDescribe()
		{
			this.t2cOutput[0] = 0L;
			this.t2cOutput[2] = 0L;
			// needDescribe and retried are ints standing for bools and are passed to the native
			// call as != 0.
			int needDescribe = (!this.described) ? 1 : 0;
			int retried = 0;
			int retry;
			do
			{
				retry = 0;
				// Pending end-to-end values are pushed before each attempt, retries included.
				if (this.connection.endToEndAnyChanged)
				{
					this.pushEndToEndValues();
					this.connection.endToEndAnyChanged = false;
				}
				byte[] sqlBytes = this.sqlObject.getSqlBytes(this.processEscapes, this.convertNcharLiterals);
				int result = oracle.jdbc.driver.T2CStatement.t2cParseExecuteDescribe(this, this.c_state, this.numberOfBindPositions, this.numberOfBindRowsAllocated, this.firstRowInBatch, false, this.needToParse, needDescribe != 0, retried != 0, sqlBytes, sqlBytes.Length, (byte)this.sqlKind, this.rowPrefetch, this.batch, this.bindIndicators, this.bindIndicatorOffset, this.bindBytes, this.bindChars, this.bindByteOffset, this.bindCharOffset, this.ibtBindIndicators, this.ibtBindIndicatorOffset, this.ibtBindIndicatorSize, this.ibtBindBytes, this.ibtBindChars, this.ibtBindByteOffset, this.ibtBindCharOffset, this.returnParamMeta, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.connection.queryMetaData1Size, this.connection.queryMetaData2Size, this.preparedAllBinds, this.preparedCharBinds, this.accessors, this.parameterDatum, this.t2cOutput, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, this.connection.plsqlCompilerWarnings);
				// Slot 1 carries the row count on this path; for non-queries it is overwritten by
				// result below.
				this.validRows = (int)this.t2cOutput[1];
				if (result == -1)
				{
					this.connection.checkError(result);
				}
				else if (result == T2C_EXTEND_BUFFER)
				{
					// T2C_EXTEND_BUFFER means the metadata buffers were too small; replacing it
					// with twice the current size makes the size check below trigger a retry, e.g.
					// queryMetaData1Size 100 gives 200, then reallocateQueryMetaData(200, 1600).
					result = this.connection.queryMetaData1Size * 2;
				}
				// A PL/SQL compiler warning takes precedence; the general warning slot is checked
				// only when slot 3 is zero.
				if (this.t2cOutput[3] != 0L)
				{
					this.foundPlsqlCompilerWarning();
				}
				else if (this.t2cOutput[2] != 0L)
				{
					this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
				}
				this.connection.endToEndECIDSequenceNumber = (short)this.t2cOutput[4];
				this.needToParse = false;
				// Any further pass tells the native side that this is a retry.
				retried = 1;
				if ((sbyte)this.sqlKind == 0)
				{
					this.numberOfDefinePositions = result;
					if (this.numberOfDefinePositions > this.connection.queryMetaData1Size)
					{
						retry = 1;
						retried = 1;
						// metadata2 is sized at 8 bytes per column.
						this.connection.reallocateQueryMetaData(this.numberOfDefinePositions, this.numberOfDefinePositions * 8);
					}
				}
				else
				{
					this.numberOfDefinePositions = 0;
					this.validRows = result;
				}
			}
			while (retry != 0);
			// processDescribeData reads the metadata from the last attempt; for non-queries
			// numberOfDefinePositions is 0, so it builds no accessors.
			this.processDescribeData();
		}
		
		/// <summary>
		/// Redefines the output buffers and fetches the next rows for a described query. It
		/// requires needToPrepareDefineBuffer to be true and otherwise throws java.lang.Error
		/// carrying the SQL text. Result and warning handling match doDefineExecuteFetch, but slot
		/// 0 is not cleared and no ECID value is read.
		/// </summary>
		[LineNumberTable(new byte[] {
			162, 206, 104, 191, 28, 134, 106, 255, 84, 73, 105, 178, 140, 184
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void doDefineFetch()
		{
			if (!this.needToPrepareDefineBuffer)
			{
				string message = new StringBuffer().append("doDefineFetch called when needToPrepareDefineBuffer=false ").append(this.sqlObject.getSql(this.processEscapes, this.convertNcharLiterals)).toString();
				global::java.lang.Throwable.__n350b49d78442d68bfb57f494();
				throw new global::java.lang.Error(message);
			}
			// Writes each accessor's define type and sizes into the metadata records the native
			// fetch reads.
			this.setupForDefine();
			this.t2cOutput[2] = 0L;
			this.validRows = oracle.jdbc.driver.T2CStatement.t2cDefineFetch(this.c_state, this.rowPrefetch, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.accessors, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, this.t2cOutput);
			if (this.validRows == -1)
			{
				this.connection.checkError(this.validRows);
			}
			if (this.t2cOutput[2] != 0L)
			{
				this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
			}
		}
		
		/// <summary>
		/// Writes each accessor's define settings into the connection's metadata1 records, 13
		/// shorts per column, at the slots processDescribeData reads them from: define type into 0,
		/// byte length into 1, form of use into 5, char length into 11, and for typed columns the
		/// descriptor state into 7 to 10. A null accessor raises error 21.
		/// </summary>
		[LineNumberTable(new byte[] {
			162, 157, 147, 140, 255, 8, 69, 108, 172, 174, 138, 100, 135, 148, 149, 148, 
			179, 140, 179, 157, 157, 155, 248, 37, 238, 95
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void setupForDefine()
		{
			if (this.numberOfDefinePositions > this.connection.queryMetaData1Size)
			{
				// Growth is in steps of 100 columns, e.g. 250 columns with a size of 100 give
				// factor 3, so metadata1 grows to 300 and metadata2 to its current size times 24.
				int factor = this.numberOfDefinePositions / 100 + 1;
				this.connection.reallocateQueryMetaData(this.connection.queryMetaData1Size * factor, this.connection.queryMetaData2Size * factor * 8);
			}
			short[] queryMetaData = this.connection.queryMetaData1;
			int offset = this.connection.queryMetaData1Offset;
			for (int i = 0; i < this.numberOfDefinePositions; i++)
			{
				oracle.jdbc.driver.Accessor accessor = this.accessors[i];
				if (accessor == null)
				{
					DatabaseError.throwSqlException(21);
				}
				queryMetaData[offset + 0] = (short)accessor.defineType;
				queryMetaData[offset + 11] = (short)accessor.charLength;
				queryMetaData[offset + 1] = (short)accessor.byteLength;
				queryMetaData[offset + 5] = accessor.formOfUse;
				if (accessor.internalOtype != null)
				{
					long tdoCState = ((oracle.jdbc.oracore.OracleTypeADT)accessor.internalOtype).getTdoCState();
					// The masks select the top, second, third and bottom 16 bits; the arithmetic
					// shift of the top word still leaves its 16 bits intact after the short cast.
					queryMetaData[offset + 7] = (short)((tdoCState & -281474976710656L) >> 48);
					queryMetaData[offset + 8] = (short)((tdoCState & 281470681743360L) >> 32);
					queryMetaData[offset + 9] = (short)((tdoCState & 4294901760L) >> 16);
					queryMetaData[offset + 10] = (short)(tdoCState & 65535L);
				}
				offset += 13;
			}
		}
		
		/// <summary>
		/// Five shorts per bind position, one direction word and four type descriptor words, e.g. 3
		/// binds reserve 15.
		/// </summary>
		internal override void initializeIndicatorSubRange()
		{
			this.bindIndicatorSubRange = this.numberOfBindPositions * 5;
		}
		
		/// <summary>
		/// Describes an open statement without executing it. The closed check comes first, so a
		/// closed statement raises error 9 even if described; an already described one then returns
		/// at once, and one that is not open raises error 144. The native describe returns the
		/// column count, -1 on error, or T2C_EXTEND_BUFFER when the metadata buffers are too small,
		/// in which case both are doubled and the describe repeated.
		/// </summary>
		[LineNumberTable(new byte[] {
			161, 32, 104, 135, 137, 161, 136, 234, 71, 226, 69, 255, 52, 77, 137, 210, 
			141, 194, 223, 6, 134, 230, 69
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void doDescribe(bool insideDescribe)
		{
			bool flag = true;
			if (this.closed)
			{
				DatabaseError.throwSqlException(9);
			}
			if (this.described == flag)
			{
				return;
			}
			if (!this.isOpen)
			{
				DatabaseError.throwSqlException(144);
			}
			int retry;
			do
			{
				retry = 0;
				this.numberOfDefinePositions = oracle.jdbc.driver.T2CStatement.t2cDescribe(this.c_state, this.connection.queryMetaData1, this.connection.queryMetaData2, this.connection.queryMetaData1Offset, this.connection.queryMetaData2Offset, this.connection.queryMetaData1Size, this.connection.queryMetaData2Size);
				if (this.numberOfDefinePositions == -1)
				{
					this.connection.checkError(this.numberOfDefinePositions);
				}
				if (this.numberOfDefinePositions == T2C_EXTEND_BUFFER)
				{
					retry = 1;
					this.connection.reallocateQueryMetaData(this.connection.queryMetaData1Size * 2, this.connection.queryMetaData2Size * 2);
				}
			}
			while (retry != 0);
			// Builds accessors from the final describe output and marks the statement described.
			this.processDescribeData();
		}
		
		/// <summary>
		/// Runs the statement and fetches its first rows, pushing pending end-to-end values first.
		/// Outside a describe, known columns use doDefineExecuteFetch and unknown ones
		/// executeForDescribe; inside a describe only the define-fetch runs, and only when columns
		/// exist. needToPrepareDefineBuffer is cleared afterwards in every case.
		/// </summary>
		[LineNumberTable(new byte[] {
			158, 213, 131, 141, 134, 204, 227, 72, 137, 200, 168, 105, 198, 199
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void executeForRows(bool insideDescribe)
		{
			int inside = (!insideDescribe) ? 0 : 1;
			if (this.connection.endToEndAnyChanged)
			{
				this.pushEndToEndValues();
				// Clearing the flag here keeps executeForDescribe from pushing the same values
				// again.
				this.connection.endToEndAnyChanged = false;
			}
			if (inside == 0)
			{
				if (this.numberOfDefinePositions > 0)
				{
					this.doDefineExecuteFetch();
				}
				else
				{
					this.executeForDescribe();
				}
			}
			else if (this.numberOfDefinePositions > 0)
			{
				// doDefineFetch throws java.lang.Error unless needToPrepareDefineBuffer is still
				// true at this point.
				this.doDefineFetch();
			}
			this.needToPrepareDefineBuffer = false;
		}
		
		/// <summary>
		/// Fetches further rows into the define buffers and does nothing for statements without
		/// columns. When the define buffer needs preparing the whole define-fetch runs; otherwise a
		/// plain native fetch reuses the existing buffers.
		/// </summary>
		[LineNumberTable(new byte[] {
			163, 89, 140, 104, 171, 106, 255, 46, 70, 105, 146, 140, 248, 72
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void fetch()
		{
			if (this.numberOfDefinePositions > 0)
			{
				if (this.needToPrepareDefineBuffer)
				{
					this.doDefineFetch();
				}
				else
				{
					this.t2cOutput[2] = 0L;
					// needToPrepareDefineBuffer is always false in this branch.
					this.validRows = oracle.jdbc.driver.T2CStatement.t2cFetch(this.c_state, this.needToPrepareDefineBuffer, this.rowPrefetch, this.accessors, this.defineBytes, this.accessorByteOffset, this.defineChars, this.accessorCharOffset, this.defineIndicators, this.accessorShortOffset, this.t2cOutput);
					if (this.validRows == -1)
					{
						this.connection.checkError(this.validRows);
					}
					if (this.t2cOutput[2] != 0L)
					{
						this.sqlWarning = this.connection.checkError(1, this.sqlWarning);
					}
				}
			}
		}
		
		/// <summary>
		/// Drops the define buffers and resets their offsets, then closes the native statement; a
		/// nonzero status goes to checkError. t2cOutput is set to null last, so the execute and
		/// fetch paths that write to it cannot be used on this object afterwards.
		/// </summary>
		[LineNumberTable(new byte[] {
			163, 145, 136, 103, 167, 136, 103, 167, 136, 103, 199, 140, 99, 141, 199
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void doClose()
		{
			if (this.defineBytes != null)
			{
				this.defineBytes = null;
				this.accessorByteOffset = 0;
			}
			if (this.defineChars != null)
			{
				this.defineChars = null;
				this.accessorCharOffset = 0;
			}
			if (this.defineIndicators != null)
			{
				this.defineIndicators = null;
				this.accessorShortOffset = 0;
			}
			int status = oracle.jdbc.driver.T2CStatement.t2cCloseStatement(this.c_state);
			if (status != 0)
			{
				this.connection.checkError(status);
			}
			this.t2cOutput = null;
		}
		
		/// <summary>
		/// Closes each stream along the chain from nextStream when a stream list exists; an
		/// IOException from a close is passed to DatabaseError.throwSqlException.
		/// </summary>
		[LineNumberTable(new byte[] {
			163, 191, 136, 200, 253, 69, 226, 61, 129, 166, 243, 73
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void closeQuery()
		{
			if (this.streamList != null)
			{
				while (this.nextStream != null)
				{
					try
					{
						this.nextStream.close();
					}
					catch (IOException ex)
					{
						IOException ex2 = ByteCodeHelper.MapException<IOException>(ex, ByteCodeHelper.MapFlags.NoRemapping);
						DatabaseError.throwSqlException(ex2);
					}
					// Advancing after the close takes the stream just closed out of the chain.
					this.nextStream = this.nextStream.nextStream;
				}
			}
		}
		
		/// <summary>
		/// Builds bind accessors for the two kinds this class handles itself and leaves every other
		/// type to the base class. Code 109 requires a type name, raising error 12 for out binds
		/// and error 60 otherwise, and gets a T2CNamedTypeAccessor whose metadata is initialised
		/// before return. Codes 116 and 102 reject an out bind that carries a type name with error
		/// 12 and get a T2CResultSetAccessor.
		/// </summary>
		[LineNumberTable(new byte[] {
			158, 121, 70, 133, 100, 99, 191, 4, 172, 175, 134, 130, 170, 103, 191, 2, 
			172, 162
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override oracle.jdbc.driver.Accessor allocateAccessor(int type, int sqlType, int index, int maxLength, short formOfUse, string typeName, bool isOutBind)
		{
			// isOutBind is carried as an int and turned back into a bool for each constructor and
			// the base call.
			int outBind = (!isOutBind) ? 0 : 1;
			int form = (int)formOfUse;
			if (type == 109)
			{
				if (typeName == null)
				{
					if (outBind != 0)
					{
						DatabaseError.throwSqlException(12, new StringBuffer().append("sqlType=").append(sqlType).toString());
					}
					else
					{
						DatabaseError.throwSqlException(60, "Unable to resolve type \"null\"");
					}
				}
				// The accessor receives index - 1, e.g. parameter 1 becomes position 0.
				oracle.jdbc.driver.T2CNamedTypeAccessor t2CNamedTypeAccessor = new oracle.jdbc.driver.T2CNamedTypeAccessor(this, typeName, (short)form, sqlType, (outBind != 0) ? true : false, index - 1);
				t2CNamedTypeAccessor.initMetadata();
				return t2CNamedTypeAccessor;
			}
			if (type == 116 || type == 102)
			{
				if (outBind != 0 && typeName != null)
				{
					DatabaseError.throwSqlException(12, new StringBuffer().append("sqlType=").append(sqlType).toString());
				}
				oracle.jdbc.driver.T2CResultSetAccessor t2CResultSetAccessor = new oracle.jdbc.driver.T2CResultSetAccessor(this, maxLength, (short)form, sqlType, (outBind != 0) ? true : false);
				return t2CResultSetAccessor;
			}
			return base.allocateAccessor(type, sqlType, index, maxLength, (short)form, typeName, (outBind != 0) ? true : false);
		}
		
		/// <summary>
		/// Closes, in chain order, the streams for columns before firstColumnIndex, then asks the
		/// first remaining stream to read its data. It stops at the first stream whose column index
		/// reaches the limit, e.g. streams for columns 2, 5 and 7 with limit 6 close 2 and 5 and
		/// call needBytes on 7. IOExceptions go to DatabaseError.throwSqlException.
		/// </summary>
		[LineNumberTable(new byte[] {
			164, 6, 246, 71, 253, 69, 226, 61, 129, 166, 179, 168, 254, 69, 226, 61, 
			129, 134
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void closeUsedStreams(int firstColumnIndex)
		{
			while (this.nextStream != null && this.nextStream.columnIndex < firstColumnIndex)
			{
				try
				{
					this.nextStream.close();
				}
				catch (IOException ex)
				{
					IOException ex2 = ByteCodeHelper.MapException<IOException>(ex, ByteCodeHelper.MapFlags.NoRemapping);
					DatabaseError.throwSqlException(ex2);
				}
				this.nextStream = this.nextStream.nextStream;
			}
			if (this.nextStream != null)
			{
				try
				{
					this.nextStream.needBytes();
				}
				catch (IOException ex)
				{
					IOException ex3 = ByteCodeHelper.MapException<IOException>(ex, ByteCodeHelper.MapFlags.NoRemapping);
					DatabaseError.throwSqlException(ex3);
				}
			}
		}
		
		/// <summary>
		/// Reads the row count from a DML returning clause; when nonzero, storage is allocated and
		/// the values fetched into the return parameter buffers. returnParamsFetched is set even
		/// when no rows came back.
		/// </summary>
		[LineNumberTable(new byte[] {
			164, 37, 145, 136, 134, 255, 5, 73, 103
		})]
		[ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal override void fetchDmlReturnParams()
		{
			this.rowsDmlReturned = oracle.jdbc.driver.T2CStatement.t2cGetRowsDmlReturned(this.c_state);
			if (this.rowsDmlReturned != 0)
			{
				this.allocateDmlReturnStorage();
				oracle.jdbc.driver.T2CStatement.t2cFetchDmlReturnParams(this.c_state, this.returnParamAccessors, this.returnParamBytes, this.returnParamChars, this.returnParamIndicators);
			}
			this.returnParamsFetched = true;
		}
		
		/// <summary>
		/// Writes a five-short preamble for each bind position into bindIndicators just before the
		/// current indicator subrange: one direction word, then four words of type descriptor state
		/// for typed binds. The start is the current bindIndicatorSubRange minus this class's own
		/// subrange, e.g. a subrange of 40 with 3 binds gives 40 - 15 = 25, so slots 25 to 39 are
		/// written.
		/// </summary>
		[LineNumberTable(new byte[] {
			164, 75, 135, 134, 135, 135, 105, 217, 176, 171, 138, 117, 200, 140, 104, 165, 
			139, 100, 101, 138, 131, 100, 176, 163, 106, 167, 142, 135, 137, 152, 152, 152, 
			181, 228, 11, 235, 119
		})]
		internal override void prepareBindPreambles(int batchSize, int firstRowInBatch)
		{
			int previousSubRange = this.bindIndicatorSubRange;
			// initializeIndicatorSubRange overwrites the field, so the previous value is saved and
			// put back; only the computed size is kept.
			this.initializeIndicatorSubRange();
			int ownSubRange = this.bindIndicatorSubRange;
			this.bindIndicatorSubRange = previousSubRange;
			int indicatorIndex = this.bindIndicatorSubRange - ownSubRange;
			oracle.jdbc.oracore.OracleTypeADT[] rowTypes = null;
			if (this.parameterOtype != null)
			{
				// Type descriptors come from the row at the statement's firstRowInBatch field.
				rowTypes = this.parameterOtype[this.firstRowInBatch];
			}
			for (int i = 0; i < this.numberOfBindPositions; i++)
			{
				Binder binder = this.lastBinders[i];
				oracle.jdbc.oracore.OracleTypeADT oracleTypeADT;
				short bindDirection;
				if (binder == this.theReturnParamBinder)
				{
					// Return parameter binds take their type from the return parameter accessor
					// and always get direction 0.
					oracleTypeADT = (oracle.jdbc.oracore.OracleTypeADT)this.returnParamAccessors[i].internalOtype;
					bindDirection = 0;
				}
				else
				{
					oracleTypeADT = ((rowTypes != null) ? rowTypes[i] : null);
					// Direction is 0 when there are no out accessors or none at this position, 1
					// for theOutBinder, and 2 when an out accessor exists but another binder is
					// set; an out bind without a row type falls back to its accessor's type.
					if (this.outBindAccessors == null)
					{
						bindDirection = 0;
					}
					else
					{
						oracle.jdbc.driver.Accessor accessor = this.outBindAccessors[i];
						if (accessor == null)
						{
							bindDirection = 0;
						}
						else if (binder == this.theOutBinder)
						{
							bindDirection = 1;
							if (oracleTypeADT == null)
							{
								oracleTypeADT = (oracle.jdbc.oracore.OracleTypeADT)accessor.internalOtype;
							}
						}
						else
						{
							bindDirection = 2;
						}
					}
					if (binder == this.theSetCHARBinder)
					{
						// The CHAR binder adds bit 4, e.g. direction 2 becomes 6.
						bindDirection |= 4;
					}
				}
				this.bindIndicators[indicatorIndex++] = (short)bindDirection;
				// Untyped binds leave the four descriptor slots as they were; the index still
				// moves past them.
				if (oracleTypeADT != null)
				{
					long tdoCState = oracleTypeADT.getTdoCState();
					// Shifting before masking yields each 16-bit word, highest first, in the order
					// processDescribeData reads slots 7 to 10.
					this.bindIndicators[indicatorIndex + 0] = (short)(tdoCState >> 48 & 65535L);
					this.bindIndicators[indicatorIndex + 1] = (short)(tdoCState >> 32 & 65535L);
					this.bindIndicators[indicatorIndex + 2] = (short)(tdoCState >> 16 & 65535L);
					this.bindIndicators[indicatorIndex + 3] = (short)(tdoCState & 65535L);
				}
				indicatorIndex += 4;
			}
		}
		
		/// <summary>
		/// T2C_EXTEND_BUFFER is set to -3, the value doDescribe and executeForDescribe compare
		/// native results against to detect too-small metadata buffers.
		/// </summary>
		static T2CPreparedStatement()
		{
			OraclePreparedStatement.dwe();
			T2C_EXTEND_BUFFER = -3;
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
		
		/// <summary>
		/// This setter and each override below throws AbstractMethodError naming the base method
		/// signature, so calling it on this statement fails at run time; HideFromJava keeps these
		/// members out of the Java-visible surface.
		/// </summary>
		[HideFromJava]
		public override void setRowId(int parameterIndex, RowId value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setRowId(ILjava.sql.RowId;)V");
		}
		
		[HideFromJava]
		public override void setNString(int parameterIndex, string value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNString(ILjava.lang.String;)V");
		}
		
		[HideFromJava]
		public override void setNCharacterStream(int parameterIndex, global::java.io.Reader value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;J)V");
		}
		
		[HideFromJava]
		public override void setNClob(int parameterIndex, NClob value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.sql.NClob;)V");
		}
		
		/// <summary>
		/// The length-taking stream and LOB setters likewise fail with AbstractMethodError whatever
		/// the parameter index or value.
		/// </summary>
		[HideFromJava]
		public override void setClob(int parameterIndex, global::java.io.Reader value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;J)V");
		}
		
		[HideFromJava]
		public override void setBlob(int parameterIndex, global::java.io.InputStream value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;J)V");
		}
		
		[HideFromJava]
		public override void setNClob(int parameterIndex, global::java.io.Reader value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;J)V");
		}
		
		[HideFromJava]
		public override void setSQLXML(int parameterIndex, SQLXML value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setSQLXML(ILjava.sql.SQLXML;)V");
		}
		
		[HideFromJava]
		public override void setAsciiStream(int parameterIndex, global::java.io.InputStream value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;J)V");
		}
		
		[HideFromJava]
		public override void setBinaryStream(int parameterIndex, global::java.io.InputStream value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;J)V");
		}
		
		[HideFromJava]
		public override void setCharacterStream(int parameterIndex, global::java.io.Reader value, long length)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;J)V");
		}
		
		/// <summary>
		/// Stream setters without a length fail the same way.
		/// </summary>
		[HideFromJava]
		public override void setAsciiStream(int parameterIndex, global::java.io.InputStream value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;)V");
		}
		
		[HideFromJava]
		public override void setBinaryStream(int parameterIndex, global::java.io.InputStream value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;)V");
		}
		
		[HideFromJava]
		public override void setCharacterStream(int parameterIndex, global::java.io.Reader value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;)V");
		}
		
		[HideFromJava]
		public override void setNCharacterStream(int parameterIndex, global::java.io.Reader value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;)V");
		}
		
		[HideFromJava]
		public override void setClob(int parameterIndex, global::java.io.Reader value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;)V");
		}
		
		[HideFromJava]
		public override void setBlob(int parameterIndex, global::java.io.InputStream value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;)V");
		}
		
		[HideFromJava]
		public override void setNClob(int parameterIndex, global::java.io.Reader value)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;)V");
		}
		
		/// <summary>
		/// The wrapper, closed-state and poolable members below name OracleStatement methods in
		/// their errors but fail the same way; isClosed in particular cannot report state through
		/// this class.
		/// </summary>
		[HideFromJava]
		public override object unwrap(global::java.lang.Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}
		
		[HideFromJava]
		public override bool isWrapperFor(global::java.lang.Class iface)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.isWrapperFor(Ljava.lang.Class;)Z");
		}
		
		[HideFromJava]
		public override bool isClosed()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.isClosed()Z");
		}
		
		[HideFromJava]
		public override void setPoolable(bool poolable)
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.setPoolable(Z)V");
		}
		
		[HideFromJava]
		public override bool isPoolable()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.isPoolable()Z");
		}
		
		/// <summary>
		/// closeOnCompletion and isCloseOnCompletion fail the same way, so neither can be used on
		/// this statement.
		/// </summary>
		[HideFromJava]
		public override void closeOnCompletion()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.closeOnCompletion()V");
		}
		
		[HideFromJava]
		public override bool isCloseOnCompletion()
		{
			throw new AbstractMethodError("oracle.jdbc.driver.OracleStatement.isCloseOnCompletion()Z");
		}
	}
}
