/*
 * Runs a prepared SQL statement over the connection's wire protocol, covering parse, execute,
 * fetch, describe, column defines and cursor close. Execution enters through executeMaybeDescribe,
 * which either rebuilds define buffers through the base describe path or calls executeForRows.
 * executeForRows and fetch both go through doOall8. doOall8 sizes a scratch buffer for bind
 * conversion, sends any queued messages, then marshals and receives through the connection's all8
 * object. That same all8 object holds this statement's bind buffers between doLocalInitialization
 * and releaseBuffers. doClose queues the cursor id on the connection and sends the queue once it
 * is full. An IOException is first given to the connection's handleIOException and then reported
 * as an SQLException.
 */
using System;

namespace oracle.jdbc.driver
{
	using System.Runtime.CompilerServices;

	using IKVM.Attributes;

	using IKVM.Runtime;

	using global::java.io;

	using global::java.sql;

	using global::java.util;

	[Modifiers(Modifiers.Super)]
	internal sealed class T4CPreparedStatement : OraclePreparedStatement
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[SpecialName]
		public static void edf()
		{
		}

		/// <summary>
		/// The batch size and row prefetch come from the connection's defaults. The cast to
		/// T4CConnection means any other PhysicalConnection subtype makes construction throw
		/// InvalidCastException.
		/// </summary>
		[LineNumberTable(new byte[] {159, 171, 153, 108, 105, 127, 10, 140, 107, 107})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal T4CPreparedStatement(PhysicalConnection physicalConnection, string sql, int resultSetType, int resultSetConcurrency) : base(physicalConnection, sql, physicalConnection.defaultBatch, physicalConnection.defaultRowPrefetch, resultSetType, resultSetConcurrency)
		{
			nbPostPonedColumns = new int[1];
			indexOfPostPonedColumn = new int[1][]
				{
					new int[3]
				};
			t4Connection = (T4CConnection)physicalConnection;
			theRowidBinder = theStaticT4CRowidBinder;
			theRowidNullBinder = theStaticT4CRowidNullBinder;
		}

		/// <summary>
		/// Buffers only ever grow. The buffer is reallocated when it is null or shorter than
		/// sizeTmpByteArray, and old contents are not copied. For example, with sizeTmpByteArray
		/// 100, a 64-byte buffer is replaced by a 100-byte one, while a 200-byte buffer is kept.
		/// </summary>
		[LineNumberTable(new byte[] {160, 142, 232, 69, 147, 239, 69, 241, 72})]
		internal override void allocateTmpByteArray()
		{
			if (tmpByteArray == null)
			{
				tmpByteArray = new byte[sizeTmpByteArray];
			}
			else if (sizeTmpByteArray > tmpByteArray.Length)
			{
				tmpByteArray = new byte[sizeTmpByteArray];
			}
		}

		/// <summary>
		/// The four flags choose which steps one round trip performs. Every caller in this class
		/// sets doDescribe to false. cursorId is updated from the reply even when receive fails, so
		/// a cursor the server opened is still tracked.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 126, 108, 127, 8, 135, 144, byte.MaxValue, 18, 70,
			170, 99, 140, 136, 106, 195, 134, 136, 141, 139,
			239, 60, 232, 73, 136, 142, 139, 239, 60, 232, 74, 136,
			141, 139, 239, 60, 232, 78, 139, 191, 16, 131,
			104, 154, 144, 208, 211, 100, 130, 212, 133, 254, 69, 252,
			40, 235, 94, 136, 143, 139, 103, 239, 76, 231,
			73, 134, 141, 171, byte.MaxValue, 160, 86, 78, 135, byte.MaxValue,
			2, 80, 226, 50, 130, 141, 176, 245, 69, 232, 70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException), typeof(IOException))]
		internal void doOall8(bool doParse, bool doExecute, bool doFetch, bool doDescribe)
		{
			// The define data returned by the previous marshal is handed back only on an
			// execute-only call, with no parse or describe, for sqlKind 1, 2 or 4. In every other
			// case it is cleared, so marshal gets null.
			if (doParse || doDescribe || !doExecute || ((sbyte)sqlKind != 2 && (sbyte)sqlKind != 1 && (sbyte)sqlKind != 4))
			{
				oacdefSent = null;
			}
			t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CPreparedStatement.doOall8");
			// Only sqlKind values 0 to 4 are accepted. Any other value is reported as error 439
			// before any buffer is touched.
			if ((sbyte)sqlKind != 1 && (sbyte)sqlKind != 4 && (sbyte)sqlKind != 3 && (sbyte)sqlKind != 0 && (sbyte)sqlKind != 2)
			{
				DatabaseError.throwSqlException(439);
			}
			if (doFetch)
			{
				// saveDefineBuffersIfRequired uses this recorded prefetch to find the last row's
				// indicators in the define buffers.
				rowPrefetchInLastFetch = rowPrefetch;
			}
			int numberOfDefines = numberOfDefinePositions;
			// For sqlKind 2, no define positions are sent, even if some are recorded.
			if ((sbyte)sqlKind == 2)
			{
				numberOfDefines = 0;
			}
			if (doFetch)
			{
				// Row counters restart at zero for the new fetch batch. The loop runs over
				// numberOfDefinePositions, so accessors must have at least that many slots.
				if (accessors != null)
				{
					for (int i = 0; i < numberOfDefinePositions; ++i)
					{
						if (accessors[i] != null)
						{
							accessors[i].lastRowProcessed = 0;
						}
					}
				}
				if (outBindAccessors != null)
				{
					for (int i = 0; i < outBindAccessors.Length; ++i)
					{
						if (outBindAccessors[i] != null)
						{
							outBindAccessors[i].lastRowProcessed = 0;
						}
					}
				}
			}
			// Return-parameter counters are reset on every call, not only when fetching.
			if (returnParamAccessors != null)
			{
				for (int i = 0; i < numberOfBindPositions; ++i)
				{
					if (returnParamAccessors[i] != null)
					{
						returnParamAccessors[i].lastRowProcessed = 0;
					}
				}
			}
			if (bindIndicators != null)
			{
				int maxBindBytes = 0;
				if (ibtBindChars != null)
				{
					// The starting size covers the ibtBindChars data at the worst-case bytes per
					// character.
					maxBindBytes = ibtBindChars.Length * connection.conversion.cMaxCharSize;
				}
				for (int position = 0; position < numberOfBindPositions; ++position)
				{
					// Each bind position takes 10 shorts, starting 5 entries past
					// bindIndicatorSubRange. Slot +2 holds the maximum length and slot +9 holds
					// the form of use. For example, with subRange 0 and position 3, the offset is
					// 35, so the length is read at 37 and the form at 44.
					int offset = bindIndicatorSubRange + 5 + 10 * position;
					// Masking with 0xFFFF reads the short as unsigned, so -1 becomes 65535 rather
					// than a negative size.
					int maxLength = bindIndicators[offset + 2] & '\uffff';
					if (maxLength != 0)
					{
						int formOfUse = bindIndicators[offset + 9] & '\uffff';
						// Form 2 is sized with the national character width, and any other form
						// with the default width. For example, maxLength 100 at 3 bytes per
						// character needs 300 bytes.
						if (formOfUse == 2)
						{
							maxBindBytes = java.lang.Math.max(maxLength * connection.conversion.maxNCharSize, maxBindBytes);
						}
						else
						{
							maxBindBytes = java.lang.Math.max(maxLength * connection.conversion.cMaxCharSize, maxBindBytes);
						}
					}
				}
				// Like tmpByteArray, this buffer only grows, so a larger buffer from an earlier
				// call is reused.
				if (tmpBindsByteArray == null)
				{
					tmpBindsByteArray = new byte[maxBindBytes];
				}
				else if (tmpBindsByteArray.Length < maxBindBytes)
				{
					tmpBindsByteArray = null;
					tmpBindsByteArray = new byte[maxBindBytes];
				}
			}
			else
			{
				// With no bind indicators, no scratch space is kept.
				tmpBindsByteArray = null;
			}
			allocateTmpByteArray();
			T4C8Oall all8 = t4Connection.all8;
			// Queued messages, such as cursor closes added by doClose, are sent before this
			// statement's message.
			t4Connection.sendPiggyBackedMessages();
			// marshal returns the define data it sent. It is kept so that a later execute-only
			// call can pass it back.
			oacdefSent = all8.marshal(doParse, doExecute, doFetch, doDescribe, (byte)(sbyte)sqlKind, cursorId, sqlObject.getSqlBytes(processEscapes, convertNcharLiterals), rowPrefetch, outBindAccessors, numberOfBindPositions, accessors, numberOfDefines, bindBytes, bindChars, bindIndicators, bindIndicatorSubRange, connection.conversion, tmpBindsByteArray, parameterStream, parameterDatum, parameterOtype, this, ibtBindBytes, ibtBindChars, ibtBindIndicators, oacdefSent, definedColumnType, definedColumnSize, definedColumnFormOfUse);
			try
			{
				all8.receive();
				cursorId = all8.getCursorId();
			}
			catch (SQLException e)
			{
				cursorId = all8.getCursorId();
				// Only the error whose vendor code matches 110 is downgraded to a warning appended
				// to sqlWarning. Any other SQLException propagates unchanged.
				if (e.getErrorCode() == DatabaseError.getVendorCode(110))
				{
					sqlWarning = DatabaseError.addSqlWarning(sqlWarning, 110);
				}
				else
				{
					throw e;
				}
			}
		}

		/// <summary>
		/// Parsing happens only when needToParse is set. Execution is skipped when the describe
		/// step already executed the statement. A fetch always happens.
		/// </summary>
		[LineNumberTable(new byte[]
				{
						158, 156, 131, 149, 223, 24, 118, 63, 11, byte.MaxValue,
						29, 81, 226, 50, 226, 69, 136, 226, 69, 114,
						231, 69
				})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void executeForRows(bool executedDuringDescribe)
		{
			try
			{
				try
				{
					// needToParse is cleared only when the round trip succeeds, so a failed call
					// parses again next time.
					doOall8(needToParse, !executedDuringDescribe, true, false);
					needToParse = false;
				}
				finally
				{
					// validRows is read in the finally block, so it reflects the reply's row count
					// even when doOall8 throws.
					validRows = t4Connection.all8.getNumRows();
				}
			}
			catch (SQLException e)
			{
				// An SQLException is rethrown as is, and only an IOException is routed through the
				// connection's handler.
				throw e;
			}
			catch (IOException e)
			{
				((T4CConnection)connection).handleIOException(e);
				DatabaseError.throwSqlException(e);
			}
		}

		/// <summary>
		/// Besides the statement's own scratch arrays, this drops the connection all8 object's
		/// references to the bind buffers. doLocalInitialization assigns them again.
		/// </summary>
		[LineNumberTable(new byte[] {160, 131, 102, 103, 135, 113, 113, 113})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void releaseBuffers()
		{
			base.releaseBuffers();
			tmpByteArray = null;
			tmpBindsByteArray = null;
			t4Connection.all8.bindChars = null;
			t4Connection.all8.bindBytes = null;
			t4Connection.all8.tmpBindsByteArray = null;
		}
	
		/// <summary>
		/// Slot 0 of accessors must already exist. It receives a rowid accessor with maxLength 128,
		/// form 1 and external type -8.
		/// </summary>
		[LineNumberTable(new byte[] {160, 167, 223, 8})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void allocateRowidAccessor()
		{
			T4CRowidAccessor.ecq();
			accessors[0] = new T4CRowidAccessor(this, 128, (short)1, -8, false, t4Connection.mare);
		}

		/// <summary>
		/// Any redefinition forces the next doOall8 to include a parse.
		/// </summary>
		[ThrowsAttribute(typeof(SQLException))]
		internal override void reparseOnRedefineIfNeeded()
		{
			needToParse = true;
		}

		/// <summary>
		/// Records a user-chosen type, size and form for a column in three parallel arrays that
		/// doOall8 sends with every round trip. A matching character accessor is updated in place
		/// when it can be.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 66, 102, 237, 69, 225, 70, 100, 134, 195,
			105, 245, 70, 100, 167, 117, 231, 71, 132, 146,
			104, 178, 139, 181, 199, 137, 146, 104, 178, 139,
			181, 199, 137, 146, 104, 178, 139, 181, 199, 137,
			159, 6, 238, 69, 223, 11, 240, 70, 103, 135,
			112, 205
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		protected internal override void defineColumnTypeInternal(int columnIndex, int type, int maxSize, short formOfUse, bool sizeNotGiven, string typeName)
		{
			int form = formOfUse;
			// When the connection disables define-column-type, the call is ignored before any
			// validation runs.
			if (connection.disableDefineColumnType)
			{
				return;
			}
			if (columnIndex < 1)
			{
				DatabaseError.throwSqlException(3);
			}
			// A missing size only warns, with warning 108, for types 1 and 12. A size that is
			// given must not be negative, or error 53 is raised.
			if (sizeNotGiven)
			{
				if (type == 1 || type == 12)
				{
					sqlWarning = DatabaseError.addSqlWarning(sqlWarning, 108);
				}
			}
			else if (maxSize < 0)
			{
				DatabaseError.throwSqlException(53);
			}
			// Defines cannot change while a result set from this statement is still open. That
			// case is error 28.
			if (currentResultSet != null && !currentResultSet.closed)
			{
				DatabaseError.throwSqlException(28);
			}
			int index = columnIndex - 1;
			// Each array grows to four times the needed length and keeps its old entries, while
			// unset entries stay 0. For example, defining column 3 first gives length 12, and
			// defining column 13 later grows it to 56.
			if ((definedColumnType == null) || (definedColumnType.Length <= index))
			{
				if (definedColumnType == null)
				{
					definedColumnType = new int[(index + 1) * 4];
				}
				else
				{
					int[] grown = new int[(index + 1) * 4];
					System.Array.Copy((Array)definedColumnType, 0, (Array)grown, 0, definedColumnType.Length);
					definedColumnType = grown;
				}
			}
			definedColumnType[index] = type;
			if ((definedColumnSize == null) || (definedColumnSize.Length <= index))
			{
				if (definedColumnSize == null)
				{
					definedColumnSize = new int[(index + 1) * 4];
				}
				else
				{
					int[] grown = new int[(index + 1) * 4];
					System.Array.Copy((Array)definedColumnSize, 0, (Array)grown, 0, definedColumnSize.Length);
					definedColumnSize = grown;
				}
			}
			definedColumnSize[index] = maxSize;
			if ((definedColumnFormOfUse == null) || (definedColumnFormOfUse.Length <= index))
			{
				if (definedColumnFormOfUse == null)
				{
					definedColumnFormOfUse = new int[(index + 1) * 4];
				}
				else
				{
					int[] grown = new int[(index + 1) * 4];
					System.Array.Copy((Array)definedColumnFormOfUse, 0, (Array)grown, 0, definedColumnFormOfUse.Length);
					definedColumnFormOfUse = grown;
				}
			}
			definedColumnFormOfUse[index] = form;
			// Only an existing character accessor (internalType 96 or 1) is rebuilt, and only when
			// the new type is 1 or 12 and maxSize fits within its oacmxl. columnsDefinedByUser
			// later makes executeMaybeDescribe check whether accessors are still usable.
			if (accessors != null && index < accessors.Length && accessors[index] != null)
			{
				accessors[index].definedColumnSize = maxSize;
				if (accessors[index].internalType == 96 || accessors[index].internalType == 1)
				{
					if (type == 1 || type == 12)
					{
						if (maxSize <= accessors[index].oacmxl)
						{
							needToPrepareDefineBuffer = true;
							columnsDefinedByUser = true;
							accessors[index].initForDataAccess(type, maxSize, (string)null);
							accessors[index].calculateSizeTmpByteArray();
						}
					}
				}
			}
		}

		/// <summary>
		/// The three define arrays are cleared after the base call, so the next doOall8 sends no
		/// user defines.
		/// </summary>
		[LineNumberTable(new byte[] {161, 54, 134, 103, 103, 103})]
		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		public override void clearDefines()
		{
			base.clearDefines();
			definedColumnType = null;
			definedColumnSize = null;
			definedColumnFormOfUse = null;
		}

		/// <summary>
		/// When copyIndicators is set, the oldIndicators argument is replaced by a new array. Only
		/// each column's last-row indicator and length entries are copied into it.
		/// </summary>
		[ThrowsAttribute(typeof(SQLException))]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 25, 99, 230, 73, 110, 110, 142, 140, 110, 110, 109,
			237, 59, 230, 76, 236, 71, byte.MaxValue, 14, 57, 230, 78
		})]
		internal override void saveDefineBuffersIfRequired(char[] oldCharBuffer, byte[] oldByteBuffer, short[] oldIndicators, bool copyIndicators)
		{
			if (copyIndicators)
			{
				oldIndicators = new short[defineIndicators.Length];
				int lengthIndex = accessors[0].lengthIndexLastRow;
				int indicatorIndex = accessors[0].indicatorIndexLastRow;
				for (int column = 1; column <= accessors.Length; ++column)
				{
					// Positions step by the previous prefetch per column. For example, with
					// lengthIndexLastRow 10, rowPrefetchInLastFetch 5 and column 2, the position
					// is 10 + 10 - 1 = 19.
					int lengthPosition = lengthIndex + rowPrefetchInLastFetch * column - 1;
					int indicatorPosition = indicatorIndex + rowPrefetchInLastFetch * column - 1;
					oldIndicators[indicatorPosition] = defineIndicators[indicatorPosition];
					oldIndicators[lengthPosition] = defineIndicators[lengthPosition];
				}
			}
			for (int i = 0; i < accessors.Length; ++i)
			{
				// Every accessor must be non-null here. A rowPrefetchInLastFetch of -1 means no
				// fetch was recorded, so the current rowPrefetch is used as the old row count.
				accessors[i].saveDataFromOldDefineBuffers(oldByteBuffer, oldCharBuffer, oldIndicators, (rowPrefetchInLastFetch == -1) ? rowPrefetch : rowPrefetchInLastFetch, rowPrefetch);
			}
		}

		/// <summary>
		/// Maps an internal type code to the matching accessor. Code 1 always gets a varchar
		/// accessor. Codes not listed return null, and code 995 raises error 89.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			159, 10, 102, 130, 223, 160, 179, 183, 165, 131,
			183, 229, 69, 183, 165, 188, 165, 188, 165, 131,
			183, 229, 69, 103, 191, 2, 99, 187, 183, 165,
			183, 165, 183, 165, 188, 165, 183, 165, 188, 165,
			183, 165, 183, 165, 183, 165, 183, 139, 165, 183,
			139, 165, 109, 191, 2, 188, 165, 188, 162, 188,
			162, 183, 162, 183, 226, 76, 231, 69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override Accessor allocateAccessor(int internalType, int externalType, int index, int maxLength, short formOfUse, string typeName, bool isOutBind)
		{
			Accessor accessor = null;
			int type = internalType;
			if (internalType != 1)
			{
				if (type == 2)
				{
					T4CNumberAccessor.ecr();
					accessor = new T4CNumberAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 6)
				{
					T4CVarnumAccessor.ecs();
					accessor = new T4CVarnumAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 8)
				{
					// For type 8, an in-bind gets a long accessor that keeps the column index,
					// while an out-bind is handled as varchar.
					if (!isOutBind)
					{
						accessor = new T4CLongAccessor(this, index, maxLength, formOfUse, externalType, t4Connection.mare);
					}
					else
					{
						accessor = new T4CVarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
					}
				}
				else if (type == 12)
				{
					T4CDateAccessor.ect();
					accessor = new T4CDateAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 24 && !isOutBind)
				{
					accessor = new T4CLongRawAccessor(this, index, maxLength, formOfUse, externalType, t4Connection.mare);
				}
				else if (type == 23 || type == 24)
				{
					// An out-bind that also has a type name is rejected with error 12, and the
					// message carries the external SQL type.
					if (isOutBind && typeName != null)
					{
						DatabaseError.throwSqlException(12, new java.lang.StringBuffer().append("sqlType=").append(externalType).toString());
					}
					if (!isOutBind)
					{
						accessor = new T4CRawAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
					}
					else
					{
						accessor = new T4COutRawAccessor(this, maxLength, formOfUse, externalType, t4Connection.mare);
					}
				}
				else if (type == 96)
				{
					accessor = new T4CCharAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 100)
				{
					accessor = new T4CBinaryFloatAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 101)
				{
					accessor = new T4CBinaryDoubleAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 104)
				{
					T4CRowidAccessor.ecq();
					accessor = new T4CRowidAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 102)
				{
					accessor = new T4CResultSetAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 113)
				{
					accessor = new T4CBlobAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 112)
				{
					accessor = new T4CClobAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 114)
				{
					accessor = new T4CBfileAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 109)
				{
					// Named and ref types are built from typeName instead of maxLength, and their
					// metadata is loaded right away.
					accessor = new T4CNamedTypeAccessor(this, typeName, formOfUse, externalType, isOutBind, t4Connection.mare);
					((T4CNamedTypeAccessor)accessor).initMetadata();
				}
				else if (type == 111)
				{
					accessor = new T4CRefTypeAccessor(this, typeName, formOfUse, externalType, isOutBind, t4Connection.mare);
					((T4CRefTypeAccessor)accessor).initMetadata();
				}
				else if (type == 180)
				{
					// With v8Compatible, type 180 is read as a date rather than a timestamp.
					if (connection.v8Compatible)
					{
						T4CDateAccessor.ect();
						accessor = new T4CDateAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
					}
					else
					{
						T4CTimestampAccessor.ecu();
						accessor = new T4CTimestampAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
					}
				}
				else if (type == 181)
				{
					T4CTimestamptzAccessor.ecv();
					accessor = new T4CTimestamptzAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 231)
				{
					T4CTimestampltzAccessor.ecw();
					accessor = new T4CTimestampltzAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 182)
				{
					accessor = new T4CIntervalymAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 183)
				{
					accessor = new T4CIntervaldsAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
				}
				else if (type == 995)
				{
					DatabaseError.throwSqlException(89);
				}
			}
			else
			{
				accessor = new T4CVarcharAccessor(this, maxLength, formOfUse, externalType, isOutBind, t4Connection.mare);
			}
			return accessor;
		}

		/// <summary>
		/// The statement must be open, otherwise error 144 is raised. includeNames is not read, and
		/// describedWithNames is set to true on every success.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 108, 136, 234, 69, 107, 107, 114, 144, 124,
			150, 107, 45, 246, 74, 226, 57, 225, 69, 113,
			166, 103, 231, 73
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void doDescribe(bool includeNames)
		{
			if (!isOpen)
			{
				DatabaseError.throwSqlException(144);
			}
			try
			{
				t4Connection.needLine();
				t4Connection.sendPiggyBackedMessages();
				t4Connection.describe.init(this, 0);
				t4Connection.describe.marshal();
				// receive is given the current accessors and its result replaces them. numuds then
				// sets how many define positions initMetadata walks.
				accessors = t4Connection.describe.receive(accessors);
				numberOfDefinePositions = t4Connection.describe.numuds;
				for (int i = 0; i < numberOfDefinePositions; ++i)
				{
					accessors[i].initMetadata();
				}
			}
			catch (IOException e)
			{
				((T4CConnection)connection).handleIOException(e);
				DatabaseError.throwSqlException(e);
			}
			// Both flags are set only when the describe round trip completes without an exception.
			describedWithNames = true;
			described = true;
		}

		/// <summary>
		/// Unless useFetchSizeWithLongColumn is set, the base class does all the work. Otherwise
		/// the method decides whether define buffers must be rebuilt, which goes through
		/// executeForDescribe, or whether the existing ones can be reused.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			162, 226, 141, 235, 72, 136, 118, 135, 167, 200,
			200, 105, 104, 178, 226, 69, 135, 136, 134, 228,
			71, 136, 139, 137, 99, 231, 59, 230, 72, 245,
			75, 78, 103, 230, 56, 130, 103, 200, 232, 70
		})]
		[ThrowsAttribute(typeof(SQLException))]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void executeMaybeDescribe()
		{
			if (!t4Connection.useFetchSizeWithLongColumn)
			{
				base.executeMaybeDescribe();
			}
			else
			{
				if (rowPrefetchChanged)
				{
					// A prefetch change forces a rebuild only when no streams are open and the new
					// prefetch differs from the size the define buffers were built for.
					if (streamList == null && rowPrefetch != definesBatchSize)
					{
						needToPrepareDefineBuffer = true;
					}
					rowPrefetchChanged = false;
				}
				if (!needToPrepareDefineBuffer && accessors == null)
				{
					needToPrepareDefineBuffer = true;
				}
				else if (!needToPrepareDefineBuffer && columnsDefinedByUser)
				{
					// Buffers built from user defines are kept only while checkAccessorsUsable
					// says they still fit.
					needToPrepareDefineBuffer = !checkAccessorsUsable();
				}
				try
				{
					isExecuting = true;
					if (needToPrepareDefineBuffer)
					{
						executeForDescribe();
					}
					else
					{
						// Accessors past the described define positions lose their row-space
						// indicator before a reuse run.
						int count = accessors.Length;
						for (int i = numberOfDefinePositions; i < count; ++i)
						{
							Accessor accessor = accessors[i];
							if (accessor != null)
							{
								accessor.rowSpaceIndicator = null;
							}
						}
						executeForRows(false);
					}
				}
				catch (SQLException e)
				{
					// After any failed execution, the next run parses the statement again.
					needToParse = true;
					throw e;
				}
				finally
				{
					isExecuting = false;
				}
			}
		}

		/// <summary>
		/// Open streams must be closed before fetching. The loop closes them by walking from
		/// nextStream down its chain.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 138, 200, 200, 253, 70, 226, 60, 129, 113,
			166, 243, 70, 138, 255, 9, 73, 226, 57, 225,
			69, 113, 230, 69
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void fetch()
		{
			if (streamList != null)
			{
				while (nextStream != null)
				{
					try
					{
						nextStream.close();
					}
					catch (IOException e)
					{
						((T4CConnection)connection).handleIOException(e);
						DatabaseError.throwSqlException(e);
					}
					nextStream = nextStream.nextStream;
				}
			}
			try
			{
				// A fetch-only round trip. Unlike executeForRows, validRows changes only when it
				// succeeds.
				doOall8(false, false, true, false);
				validRows = t4Connection.all8.getNumRows();
			}
			catch (IOException e)
			{
				((T4CConnection)connection).handleIOException(e);
				DatabaseError.throwSqlException(e);
			}
		}

		/// <summary>
		/// Reading continues only when the connection does not use fetch size with long columns.
		/// </summary>
		[LineNumberTable(new byte[]
		{
			163, 191, 141, 140, byte.MaxValue, 6, 87, 226, 44, 225,
			69, 113, 230, 78, 226, 52, 130, 176, 245, 69,
			232, 70
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void continueReadRow(int startRow)
		{
			try
			{
				try
				{
					if (!connection.useFetchSizeWithLongColumn)
					{
						T4C8Oall all8 = t4Connection.all8;
						all8.continueReadRow(startRow);
					}
				}
				catch (IOException e)
				{
					((T4CConnection)connection).handleIOException(e);
					// The converted IOException is caught by the outer handler. So a converted
					// error with vendor code 110 also becomes a warning.
					DatabaseError.throwSqlException(e);
				}
			}
			catch (SQLException e)
			{
				if (e.getErrorCode() == DatabaseError.getVendorCode(110))
				{
					sqlWarning = DatabaseError.addSqlWarning(sqlWarning, 110);
				}
				else
				{
					throw e;
				}
			}
		}
	
		[LineNumberTable(new byte[]
		{
			163, 243, 208, 136, 191, 11, 185, 253, 75, 226,
			57, 225, 69, 113, 166, 103, 103, 103, 103, 103, 199
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void doClose()
		{
			// Buffers and defines are cleared even when queuing the cursor close fails with an
			// IOException.
			t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CPreparedStatement.do_close");
			try
			{
				// A cursorId of 0 means there is no server cursor, so nothing is queued.
				if (cursorId != 0)
				{
					int[] cursors = t4Connection.cursorToClose;
					T4CConnection owner = t4Connection;
					// The offset is post-incremented in the connection's shared array. For
					// example, with an array of length 4 and offset 3, the id is stored at 3, the
					// offset becomes 4, and the queue is sent at once.
					int offset = owner.cursorToCloseOffset;
					owner.cursorToCloseOffset = offset + 1;
					cursors[offset] = cursorId;
					if (t4Connection.cursorToCloseOffset >= t4Connection.cursorToClose.Length)
					{
						t4Connection.sendPiggyBackedMessages();
					}
				}
			}
			catch (IOException e)
			{
				((T4CConnection)connection).handleIOException(e);
				DatabaseError.throwSqlException(e);
			}
			tmpByteArray = null;
			tmpBindsByteArray = null;
			definedColumnType = null;
			definedColumnSize = null;
			definedColumnFormOfUse = null;
			oacdefSent = null;
		}

		/// <summary>
		/// Only streams opened for the current query are closed. The cursor stays open and no
		/// message is sent.
		/// </summary>
		[LineNumberTable(new byte[]{164, 39, 176, 200, 200, 253, 70, 226, 60, 129, 113, 166, 243, 102})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(typeof(SQLException))]
		internal override void closeQuery()
		{
			t4Connection.assertLoggedOn("oracle.jdbc.driver.T4CPreparedStatement.closeQuery");
			if (streamList != null)
			{
				while (nextStream != null)
				{
					try
					{
						nextStream.close();
					}
					catch (IOException e)
					{
						((T4CConnection)connection).handleIOException(e);
						DatabaseError.throwSqlException(e);
					}
					nextStream = nextStream.nextStream;
				}
			}
		}

		/// <summary>
		/// The connection's all8 object then refers to this statement's bind buffers, which
		/// doOall8's marshal works with.
		/// </summary>
		[LineNumberTable(new byte[] {164, 102, 134, 118, 118})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void doLocalInitialization()
		{
			base.doLocalInitialization();
			t4Connection.all8.bindChars = bindChars;
			t4Connection.all8.bindBytes = bindBytes;
		}

		/// <summary>
		/// The base class's static setup runs before this class's own static fields are assigned.
		/// </summary>
		[LineNumberTable(new byte[] {159, 132, 165, 235, 164, 181})]
		static T4CPreparedStatement()
		{
			OraclePreparedStatement.dwe();
			EMPTY_BYTE = new byte[0];
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		public override void setRowId(int n, RowId rowId)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setRowId(ILjava.sql.RowId;)V");
		}

		[HideFromJava]
		public override void setNString(int n, string value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNString(ILjava.lang.String;)V");
		}

		[HideFromJava]
		public override void setNCharacterStream(int n, Reader value, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void setNClob(int n, NClob value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.sql.NClob;)V");
		}

		[HideFromJava]
		public override void setClob(int n, Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void setBlob(int n, InputStream inputStream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void setNClob(int n, Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void setSQLXML(int n, SQLXML xmlObject)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setSQLXML(ILjava.sql.SQLXML;)V");
		}

		[HideFromJava]
		public override void setAsciiStream(int n, InputStream inputStream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void setBinaryStream(int n, InputStream inputStream, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;J)V");
		}

		[HideFromJava]
		public override void setCharacterStream(int n, Reader reader, long length)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;J)V");
		}

		[HideFromJava]
		public override void setAsciiStream(int n, InputStream inputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setAsciiStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void setBinaryStream(int n, InputStream inputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBinaryStream(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void setCharacterStream(int n, Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void setNCharacterStream(int n, Reader value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNCharacterStream(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void setClob(int n, Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override void setBlob(int n, InputStream inputStream)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setBlob(ILjava.io.InputStream;)V");
		}

		[HideFromJava]
		public override void setNClob(int n, Reader reader)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OraclePreparedStatement.setNClob(ILjava.io.Reader;)V");
		}

		[HideFromJava]
		public override object unwrap(java.lang.Class @class)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}

		[HideFromJava]
		public override bool isWrapperFor(java.lang.Class @class)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isWrapperFor(Ljava.lang.Class;)Z");
		}

		[HideFromJava]
		public override bool isClosed()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isClosed()Z");
		}

		[HideFromJava]
		public override void setPoolable(bool value)
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.setPoolable(Z)V");
		}

		[HideFromJava]
		public override bool isPoolable()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isPoolable()Z");
		}

		[HideFromJava]
		public override void closeOnCompletion()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.closeOnCompletion()V");
		}

		[HideFromJava]
		public override bool isCloseOnCompletion()
		{
			throw new java.lang.AbstractMethodError("oracle.jdbc.driver.OracleStatement.isCloseOnCompletion()Z");
		}

		/// <summary>
		/// A shared zero-length array, assigned once in the static constructor.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static byte[] EMPTY_BYTE;

		[Modifiers(Modifiers.Static | Modifiers.Final | Modifiers.Private)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";
	}
}
