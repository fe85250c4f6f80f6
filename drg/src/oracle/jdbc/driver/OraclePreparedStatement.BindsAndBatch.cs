/*
 * Builds a prepared statement's bind state and runs Oracle-style batching on it. The constructor
 * copies shared binder instances into fields, parses the SQL text, then calls initializeBinds,
 * which sizes the per-row binder arrays and per-position tables and calls allocBinds to lay out
 * the shared short indicator buffer. pushBatch appends a snapshot of the current batch's lengths
 * and flags to a linked queue and can reset them for the next batch. sendBatch executes the
 * pending rows with batch temporarily set to their count, and resets currentRank to zero on every
 * exit path.
 */
using System;

namespace oracle.jdbc.driver
{
	public abstract partial class OraclePreparedStatement : oracle.jdbc.driver.OracleStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, oracle.jdbc.driver.ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
	{
		/// <summary>
		/// Step order matters: sqlObject.initialize must run before initializeBinds, which reads
		/// the parameter count from sqlObject, and the size limits below are copied from the
		/// connection only after the binds exist.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 164, 48, 240, 155, 190, 203, 203, 203, 
			203, 203, 203, 199, 199, 235, 70, 203, 235, 75, 235, 72, 107, 235, 72, 107, 235, 
			70, 235, 72, 107, 203, 203, 203, 235, 72, 107, 235, 72, 107, 235, 75, 235, 72, 107, 
			235, 72, 107, 235, 72, 107, 235, 72, 107, 235, 72, 107, 235, 72, 107, 235, 72, 107, 
			235, 70, 235, 72, 107, 235, 72, 107, 235, 72, 107, 235, 72, 107, 203, 203, 235, 72, 
			107, 235, 72, 107, 235, 72, 107, 203, 203, 235, 77, 237, 160, 112, 231, 161, 73, 103, 
			103, 231, 160, 118, 231, 160, 100, 231, 70, 231, 72, 231, 72, 231, 71, 231, 71, 231, 
			72, 231, 72, 231, 70, 231, 70, 231, 115, 231, 176, 88, 231, 179, 225, 231, 207, 
			219, 240, 100, 134, 218, 250, 69, 103, 103, 135, 108, 140, 242, 70, 103, 103, 135, 134, 
			108, 108, 108, 108, 108, 140, 118, 118, 123, 123, 122, 123, 118, 214 })]
		internal OraclePreparedStatement(oracle.jdbc.driver.PhysicalConnection physicalConnection, string sqlText, int batchValue, int rowPrefetch, int userResultSetType, int userResultSetConcurrency)
			: base(physicalConnection, batchValue, rowPrefetch, userResultSetType, userResultSetConcurrency)
		{
			theVarnumNullBinder = theStaticVarnumNullBinder;
			theBooleanBinder = theStaticBooleanBinder;
			theByteBinder = theStaticByteBinder;
			theShortBinder = theStaticShortBinder;
			theIntBinder = theStaticIntBinder;
			theLongBinder = theStaticLongBinder;
			theFloatBinder = null;
			theDoubleBinder = null;
			theBigDecimalBinder = theStaticBigDecimalBinder;
			theVarcharNullBinder = theStaticVarcharNullBinder;
			theStringBinder = theStaticStringBinder;
			theSetCHARNullBinder = theStaticSetCHARNullBinder;
			theFixedCHARBinder = theStaticFixedCHARBinder;
			theFixedCHARNullBinder = theStaticFixedCHARNullBinder;
			theDateBinder = theStaticDateBinder;
			theDateNullBinder = theStaticDateNullBinder;
			theTimeBinder = theStaticTimeBinder;
			theTimestampBinder = theStaticTimestampBinder;
			theTimestampNullBinder = theStaticTimestampNullBinder;
			theOracleNumberBinder = theStaticOracleNumberBinder;
			theOracleDateBinder = theStaticOracleDateBinder;
			theOracleTimestampBinder = theStaticOracleTimestampBinder;
			theTSTZBinder = theStaticTSTZBinder;
			theTSTZNullBinder = theStaticTSTZNullBinder;
			theTSLTZBinder = theStaticTSLTZBinder;
			theTSLTZNullBinder = theStaticTSLTZNullBinder;
			theRowidNullBinder = theStaticRowidNullBinder;
			theIntervalDSBinder = theStaticIntervalDSBinder;
			theIntervalDSNullBinder = theStaticIntervalDSNullBinder;
			theIntervalYMBinder = theStaticIntervalYMBinder;
			theIntervalYMNullBinder = theStaticIntervalYMNullBinder;
			theBfileBinder = theStaticBfileBinder;
			theBfileNullBinder = theStaticBfileNullBinder;
			theBlobBinder = theStaticBlobBinder;
			theBlobNullBinder = theStaticBlobNullBinder;
			theClobBinder = theStaticClobBinder;
			theClobNullBinder = theStaticClobNullBinder;
			theRawBinder = theStaticRawBinder;
			theRawNullBinder = theStaticRawNullBinder;
			thePlsqlRawBinder = theStaticPlsqlRawBinder;
			theBinaryFloatBinder = theStaticBinaryFloatBinder;
			theBinaryFloatNullBinder = theStaticBinaryFloatNullBinder;
			theBINARY_FLOATBinder = theStaticBINARY_FLOATBinder;
			theBINARY_FLOATNullBinder = theStaticBINARY_FLOATNullBinder;
			theBinaryDoubleBinder = theStaticBinaryDoubleBinder;
			theBinaryDoubleNullBinder = theStaticBinaryDoubleNullBinder;
			theBINARY_DOUBLEBinder = theStaticBINARY_DOUBLEBinder;
			theBINARY_DOUBLENullBinder = theStaticBINARY_DOUBLENullBinder;
			theLongStreamBinder = theStaticLongStreamBinder;
			theLongRawStreamBinder = theStaticLongRawStreamBinder;
			theNamedTypeBinder = theStaticNamedTypeBinder;
			theNamedTypeNullBinder = theStaticNamedTypeNullBinder;
			theRefTypeBinder = theStaticRefTypeBinder;
			theRefTypeNullBinder = theStaticRefTypeNullBinder;
			thePlsqlIbtBinder = theStaticPlsqlIbtBinder;
			thePlsqlNullBinder = theStaticPlsqlIbtNullBinder;
			theOutBinder = theStaticOutBinder;
			theReturnParamBinder = theStaticReturnParamBinder;
			digits = new char[20];
			currentRowNeedToPrepareBinds = true;
			cachedBindByteSize = 0;
			cachedBindCharSize = 0;
			cachedBindIndicatorSize = 0;
			lastBoundNeeded = false;
			maxCharSize = 0;
			maxNCharSize = 0;
			charMaxCharsSql = 0;
			charMaxNCharsSql = 0;
			maxVcsCharsPlsql = 0;
			maxVcsNCharsPlsql = 0;
			maxStreamCharsSql = 0;
			maxStreamNCharsSql = 0;
			isServerCharSetFixedWidth = false;
			isServerNCharSetFixedWidth = false;
			checkBindTypes = true;
			SetBigStringTryClob = 0;
			m_batchStyle = 0;
			// A batch value above 1 selects Oracle-style batching; m_batchStyle was just set to 0,
			// so setOracleBatchStyle cannot throw here.
			if (batchValue > 1)
			{
				setOracleBatchStyle();
			}
			// The connection decides whether the little-endian variants of the CHAR and ROWID
			// binders are used.
			theSetCHARBinder = (!physicalConnection.useLittleEndianSetCHARBinder()) ? theStaticSetCHARBinder : theStaticLittleEndianSetCHARBinder;
			theRowidBinder = (!physicalConnection.useLittleEndianSetCHARBinder()) ? theStaticRowidBinder : theStaticLittleEndianRowidBinder;
			statementType = 1;
			currentRow = -1;
			needToParse = true;
			processEscapes = physicalConnection.processEscapes;
			sqlObject.initialize(sqlText);
			sqlKind = (byte)((int)sqlObject.getSqlKind());
			clearParameters = true;
			scrollRsetTypeSolved = false;
			prematureBatchCount = 0;
			initializeBinds();
			minVcsBindSize = physicalConnection.minVcsBindSize;
			maxRawBytesSql = physicalConnection.maxRawBytesSql;
			maxRawBytesPlsql = physicalConnection.maxRawBytesPlsql;
			maxVcsCharsSql = physicalConnection.maxVcsCharsSql;
			maxVcsNCharsSql = physicalConnection.maxVcsNCharsSql;
			maxVcsBytesPlsql = physicalConnection.maxVcsBytesPlsql;
			maxCharSize = connection.conversion.sMaxCharSize;
			maxNCharSize = connection.conversion.maxNCharSize;
			// A maximum character size of -1 yields the negated byte limit instead of a character
			// count; otherwise bytes are divided by bytes per character, e.g. 4000 bytes at 4
			// bytes per character gives 1000 characters.
			maxVcsCharsPlsql = ((maxCharSize != -1) ? (maxVcsBytesPlsql / maxCharSize) : (-maxVcsBytesPlsql));
			maxVcsNCharsPlsql = ((maxNCharSize != -1) ? (maxVcsBytesPlsql / maxNCharSize) : (-maxVcsBytesPlsql));
			maxStreamCharsSql = ((maxCharSize != -1) ? (STREAM_MAX_BYTES_SQL / maxCharSize) : (-STREAM_MAX_BYTES_SQL));
			maxStreamNCharsSql = ((maxNCharSize != -1) ? (maxRawBytesSql / maxNCharSize) : (-maxRawBytesSql));
			isServerCharSetFixedWidth = connection.conversion.isServerCharSetFixedWidth;
			isServerNCharSetFixedWidth = connection.conversion.isServerNCharSetFixedWidth;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 208, 40, 80, 137, 174, 232, 71, 103 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal void setOracleBatchStyle()
		{
			// Style 2 is the one the error text calls JDBC-2.0 batching; mixing it with Oracle
			// style throws error 90, and otherwise the call just sets style 1 and may be repeated.
			if (m_batchStyle == 2)
			{
				global::oracle.jdbc.driver.DatabaseError.throwSqlException(90, "operation cannot be mixed with JDBC-2.0-style batching");
			}
			m_batchStyle = 1;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 164, 208, 145, 200, 135, 225, 70, 172, 159, 20, 142, 113, 145, 113, 145, 
			130, 109, 130, 139, 105, 233, 61, 230, 70, 113, 113, 113, 113, 113, 113, 145, 113, 
			177, 108 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal virtual void initializeBinds()
		{
			// With zero parameters no bind arrays are allocated and the current row is marked as
			// needing no bind preparation.
			numberOfBindPositions = sqlObject.getParameterCount();
			if (numberOfBindPositions == 0)
			{
				currentRowNeedToPrepareBinds = false;
			}
			else
			{
				// The binders table has one row per batch row and one column per position, so
				// batch must be at least 1 for binders[0] to exist; currentRowBinders aliases that
				// first row.
				numberOfBindRowsAllocated = batch;
				binders = new global::oracle.jdbc.driver.Binder[numberOfBindRowsAllocated][];
				for (int row = 0; row < numberOfBindRowsAllocated; row++)
				{
					binders[row] = new global::oracle.jdbc.driver.Binder[numberOfBindPositions];
				}
				currentRowBinders = binders[0];
				currentRowCharLens = new int[numberOfBindPositions];
				currentBatchCharLens = new int[numberOfBindPositions];
				currentRowFormOfUse = new short[numberOfBindPositions];
				currentBatchFormOfUse = new short[numberOfBindPositions];
				// Form of use is 2 when the connection defaults to NCHAR and 1 otherwise, applied
				// to every position for both the current row and the batch.
				int num = 1;
				if (connection.defaultNChar)
				{
					num = 2;
				}
				for (int i = 0; i < numberOfBindPositions; i++)
				{
					currentRowFormOfUse[i] = (short)num;
					currentBatchFormOfUse[i] = (short)num;
				}
				lastBinders = new global::oracle.jdbc.driver.Binder[numberOfBindPositions];
				lastBoundCharLens = new int[numberOfBindPositions];
				lastBoundByteOffsets = new int[numberOfBindPositions];
				lastBoundCharOffsets = new int[numberOfBindPositions];
				lastBoundByteLens = new int[numberOfBindPositions];
				lastBoundInds = new short[numberOfBindPositions];
				lastBoundLens = new short[numberOfBindPositions];
				lastBoundTypeBytes = new byte[numberOfBindPositions][];
				lastBoundTypeOtypes = new global::oracle.jdbc.oracore.OracleTypeADT[numberOfBindPositions];
				allocBinds(numberOfBindRowsAllocated);
			}
		}

		internal override void initializeIndicatorSubRange()
		{
			// allocBinds calls this first and then adds bindIndicatorOffset, so a zero here puts
			// the header at the start of the current indicator area.
			bindIndicatorSubRange = 0;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 164, 111, 202, 198, 243, 71, 169, 230, 70, 137, 104, 136, 103, 108, 135, 167, 
			246, 69, 243, 71, 214, 110, 142, 104, 104, 202, 208, 177, 180, 145, 212, 102, 102, 
			231, 46, 235, 84 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		internal virtual void allocBinds(int rowCount)
		{
			// A copy of the old header is made only when more rows are requested than were
			// allocated; initializeBinds passes exactly the allocated count, so that first call
			// never copies.
			int num = (rowCount > numberOfBindRowsAllocated) ? 1 : 0;
			initializeIndicatorSubRange();
			// Buffer layout: a header of bindIndicatorSubRange + 5 shorts plus one metadata block
			// per position, then rowCount × positions indicators, then the same number of value
			// lengths. With 3 positions and 10 rows that is the header plus 30 + 30 shorts.
			int num2 = bindIndicatorSubRange + 5 + numberOfBindPositions * BIND_METADATA_PER_POSITION_SIZE;
			int num3 = rowCount * numberOfBindPositions;
			int num4 = num2 + 2 * num3;
			// The buffer only grows; a smaller request reuses the existing array and offset.
			if (num4 > totalBindIndicatorLength)
			{
				short[] array = bindIndicators;
				int num5 = bindIndicatorOffset;
				bindIndicatorOffset = 0;
				bindIndicators = new short[num4];
				totalBindIndicatorLength = num4;
				if (array != null && num != 0)
				{
					global::System.Array.Copy(array, num5, bindIndicators, bindIndicatorOffset, num2);
				}
			}
			// From here bindIndicatorSubRange is an absolute index into bindIndicators, and its
			// slot 0 holds the position count.
			bindIndicatorSubRange += bindIndicatorOffset;
			bindIndicators[bindIndicatorSubRange + 0] = (short)numberOfBindPositions;
			int num6 = bindIndicatorOffset + num2;
			indicatorsOffset = num6;
			valueLengthsOffset = num6 + num3;
			int num7 = indicatorsOffset;
			int num8 = valueLengthsOffset;
			int num9 = bindIndicatorSubRange + 5;
			// Each position's metadata block stores, at its slots 5 to 8, the start of its
			// indicator run and of its length run, each split into high and low 16-bit halves; an
			// offset of 70000 is stored as 1 and 4464. Each position gets a contiguous run of
			// rowCount slots, so the offsets advance by rowCount per position.
			for (int i = 0; i < numberOfBindPositions; i++)
			{
				bindIndicators[num9 + 5] = (short)(num7 >> 16);
				bindIndicators[num9 + 6] = (short)(num7 & 0xFFFF);
				bindIndicators[num9 + 7] = (short)(num8 >> 16);
				bindIndicators[num9 + 8] = (short)(num8 & 0xFFFF);
				num7 += rowCount;
				num8 += rowCount;
				num9 += BIND_METADATA_PER_POSITION_SIZE;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 148, 255, 131, 135, 145, 185, 145, 185, 136, 145, 217, 108, 108, 108, 108, 
			147, 104, 137, 140, 135, 227, 70, 135, 108, 135, 135, 107, 41, 166, 140 })]
		internal virtual void pushBatch(bool keepCurrentBatch)
		{
			// The snapshot takes copies of the length arrays rather than references, so the resets
			// below leave the pushed batch intact; accessors are copied only when the statement
			// has them.
			int num = (keepCurrentBatch ? 1 : 0);
			PushedBatch pushedBatch = new PushedBatch(this);
			pushedBatch.currentBatchCharLens = new int[numberOfBindPositions];
			global::System.Array.Copy(currentBatchCharLens, 0, pushedBatch.currentBatchCharLens, 0, numberOfBindPositions);
			pushedBatch.lastBoundCharLens = new int[numberOfBindPositions];
			global::System.Array.Copy(lastBoundCharLens, 0, pushedBatch.lastBoundCharLens, 0, numberOfBindPositions);
			if (currentBatchBindAccessors != null)
			{
				pushedBatch.currentBatchBindAccessors = new global::oracle.jdbc.driver.Accessor[numberOfBindPositions];
				global::System.Array.Copy(currentBatchBindAccessors, 0, pushedBatch.currentBatchBindAccessors, 0, numberOfBindPositions);
			}
			pushedBatch.lastBoundNeeded = lastBoundNeeded;
			pushedBatch.need_to_parse = needToParse;
			pushedBatch.current_batch_need_to_prepare_binds = currentBatchNeedToPrepareBinds;
			pushedBatch.first_row_in_batch = firstRowInBatch;
			// Rows in this batch run from firstRowInBatch up to currentRank; with firstRowInBatch
			// 2 and currentRank 5, three rows are recorded.
			pushedBatch.number_of_rows_to_be_bound = currentRank - firstRowInBatch;
			// pushedBatches is the head and pushedBatchesTail the tail of a singly linked queue,
			// so batches stay in push order.
			if (pushedBatches == null)
			{
				pushedBatches = pushedBatch;
			}
			else
			{
				pushedBatchesTail.next = pushedBatch;
			}
			pushedBatchesTail = pushedBatch;
			// Without keeping the batch, the two length arrays are swapped: lastBoundCharLens now
			// holds this batch's lengths, the former last-bound array is zeroed for reuse as the
			// new batch's lengths, and the next batch starts at currentRank.
			if (num == 0)
			{
				int[] array = currentBatchCharLens;
				currentBatchCharLens = lastBoundCharLens;
				lastBoundCharLens = array;
				lastBoundNeeded = false;
				for (int i = 0; i < numberOfBindPositions; i++)
				{
					currentBatchCharLens[i] = 0;
				}
				firstRowInBatch = currentRank;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] { 173, 187, 136, 226, 69, 141, 232, 80, 198, 105, 255, 19, 114, 255, 51, 
			22, 199, 136, 110, 140, 141, 142, 198, 248, 69, 105, 63, 52, 107, 255, 35, 69, 
			173, 115, 167, 255, 34, 71, 255, 118, 70, 127, 37 })]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] { "java.sql.SQLException" })]
		public override int sendBatch()
		{
			// Under JDBC-2.0 batching this method does nothing and reports 0 rows.
			if (isJdbcBatchStyle())
			{
				return 0;
			}
			// The connection lock is taken before the statement lock, the same order on every
			// call, so two sendBatch calls cannot each hold one lock while waiting for the other.
			lock (connection)
			{
				lock (this)
				{
					try
					{
						ensureOpen();
						// With no pending rows nothing executes; the result is 0 when results
						// accumulate, otherwise the previous validRows.
						if (currentRank <= 0)
						{
							return (!connection.accumulateBatchResult) ? validRows : 0;
						}
						// batch is narrowed to the pending row count for the execution and
						// restored in the finally block, even if execution throws; with batch 10
						// and 4 pending rows it is 4 while executing, then 10 again.
						int num = batch;
						try
						{
							int num2 = currentRank;
							if (batch != currentRank)
							{
								batch = currentRank;
							}
							setupBindBuffers(0, currentRank);
							// currentRank is decremented before execution, so the original pending
							// count saved in num2 is what slideDownCurrentRow receives.
							currentRank--;
							doExecuteWithTimeout();
							slideDownCurrentRow(num2);
						}
						finally
						{
							if (batch != num)
							{
								batch = num;
							}
						}
						// When results accumulate, rows counted by earlier premature batch sends
						// are added in and that counter is cleared so they are not counted twice.
						if (connection.accumulateBatchResult)
						{
							validRows += prematureBatchCount;
							prematureBatchCount = 0;
						}
						return validRows;
					}
					finally
					{
						// Runs on every path, including the early returns and exceptions, so after
						// sendBatch no rows are pending.
						currentRank = 0;
					}
				}
			}
		}
	}
}
