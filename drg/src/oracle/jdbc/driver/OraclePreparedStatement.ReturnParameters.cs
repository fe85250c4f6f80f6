/*
 * Part of the prepared-statement class: it copies bind values from this statement's packed bind
 * buffers into another statement's per-row binder arrays, binds a URL by parameter name, and
 * exposes parameter metadata. It also registers DML returning parameters and offers a result set
 * over them. The three registerReturnParameter overloads share one path: check the position, map
 * the JDBC type to an internal type, call registerReturnParameterInternal, then install
 * theReturnParamBinder at that position. The static initializer takes the shared binder instances
 * from OraclePreparedStatementReadOnly, and PushedBatch holds saved batch state that can be
 * chained through its next field.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.lang;
using Array = System.Array;
using Math = System.Math;
using StringBuffer = java.lang.StringBuffer;

namespace oracle.jdbc.driver
{
   	public abstract partial class OraclePreparedStatement : oracle.jdbc.driver.OracleStatement, java.sql.Statement, java.sql.PreparedStatement, java.sql.Wrapper, java.lang.AutoCloseable, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, oracle.jdbc.driver.ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement, System.IDisposable
	{
		[LineNumberTable(new byte[] { 208, 42, 34, 140, 135, 105, 137, 103, 103, 104, 136, 144, 140, 140, 172, 134, 140, 147, 104, 143, 143, 253, 69, 109, 101, 137, 141, 141, 155, 133, 191, 6, 133, 159, 4, 173, 159, 7, 108, 108, 107, 107, 229, 11, 235, 121 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override int copyBinds(java.sql.Statement s, int lastBoundByteBufferIndex)
		{
			if (numberOfBindPositions > 0)
			{
				OraclePreparedStatement targetStatement = (OraclePreparedStatement)s;
				_ = binders[0];
				// Metadata for each position is a block of BIND_METADATA_PER_POSITION_SIZE ints,
				// starting 5 past bindIndicatorSubRange. Offsets 0, 1 and 2 of the block hold the
				// type, byte length and char length.
				int metadataIndex = bindIndicatorSubRange + 5;
				int byteOffset = bindByteSubRange;
				int charOffset = bindCharSubRange;
				int nullIndicatorIndex = indicatorsOffset;
				int valueLengthIndex = valueLengthsOffset;
				for (int i = 0; i < numberOfBindPositions; i++)
				{
					int type = bindIndicators[metadataIndex + 0];
					int byteLength = bindIndicators[metadataIndex + 1];
					int charLength = bindIndicators[metadataIndex + 2];
					int targetIndex = i + lastBoundByteBufferIndex;
					// An indicator of -1 marks a null value. The target then gets a null binder
					// for the type, whatever the byte or char data holds.
					if (bindIndicators[nullIndicatorIndex] == -1)
					{
						targetStatement.currentRowBinders[targetIndex] = copiedNullBinder((short)type, byteLength);
						if (charLength > 0)
						{
							// A null char-based value still records a char length of 1 in the
							// target rather than 0.
							targetStatement.currentRowCharLens[targetIndex] = 1;
						}
					}
					else if (type == 109 || type == 111)
					{
						targetStatement.currentRowBinders[targetIndex] = ((type == 109) ? theNamedTypeBinder : theRefTypeBinder);
						byte[] sourceDatum = parameterDatum[0][i];
						int datumLength = sourceDatum.Length;
						byte[] copiedDatum = new byte[datumLength];
						targetStatement.parameterDatum[0][targetIndex] = copiedDatum;
						Array.Copy(sourceDatum, 0, copiedDatum, 0, datumLength);
						targetStatement.parameterOtype[0][targetIndex] = parameterOtype[0][i];
					}
					else if (byteLength > 0)
					{
						targetStatement.currentRowBinders[targetIndex] = copiedByteBinder((short)type, bindBytes, byteOffset, byteLength, bindIndicators[valueLengthIndex]);
					}
					else if (charLength > 0)
					{
						targetStatement.currentRowBinders[targetIndex] = copiedCharBinder((short)type, bindChars, charOffset, charLength, bindIndicators[valueLengthIndex]);
						targetStatement.currentRowCharLens[targetIndex] = charLength;
					}
					else
					{
						string text = new StringBuffer().append("copyBinds doesn't understand type ").append(type).toString();
						throw new Error(text);
					}
					// Each position takes a column block of bindBufferCapacity rows times its
					// value length. For example, capacity 4 and byteLength 22 move byteOffset
					// forward 88 to reach the next position's block.
					byteOffset += bindBufferCapacity * byteLength;
					charOffset += bindBufferCapacity * charLength;
					// Indicator and value-length entries are laid out column by column,
					// numberOfBindRowsAllocated entries per position, so these indexes step by
					// that amount.
					nullIndicatorIndex += numberOfBindRowsAllocated;
					valueLengthIndex += numberOfBindRowsAllocated;
					metadataIndex += BIND_METADATA_PER_POSITION_SIZE;
				}
			}
			return numberOfBindPositions;
		}

		[MethodImpl(MethodImplOptions.Synchronized)]
		public virtual void setDisableStmtCaching(bool disable)
		{
			// Only true has an effect: it sets cacheState to 3. Passing false leaves the current
			// state unchanged, so this method never re-enables caching.
			if (disable)
			{
				cacheState = 3;
			}
		}

		[LineNumberTable(new byte[] { 208, 43, 33, 103, 108, 98, 147, 104, 135, 139, 226, 59, 232, 72, 99, 139 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void setURLAtName(string parameterName, java.net.URL value)
		{
			// The list is matched by reference against the interned name. A match happens only
			// when the list holds that same interned instance.
			string internedName = string.Intern(parameterName);
			string[] parameterList = sqlObject.getParameterList();
			bool found = false;
			// Taking the minimum keeps the loop inside the array when the reported count and the
			// list length differ.
			int parameterCount = Math.Min(sqlObject.getParameterCount(), parameterList.Length);
			// The loop does not stop at the first hit. Every position with this name is bound, so
			// a name used several times in the SQL binds each occurrence.
			for (int i = 0; i < parameterCount; i++)
			{
				if ((object)parameterList[i] == (object)internedName)
				{
					// Positions are 1-based for setURL, hence i + 1.
					setURL(i + 1, value);
					found = true;
				}
			}
			// A name matching no position is reported through DatabaseError, along with the name.
			if (!found)
			{
				DatabaseError.throwSqlException(147, parameterName);
			}
		}

		[LineNumberTable(11179)]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.ParameterMetaData getParameterMetaData()
		{
			// The metadata is built from the parameter count alone. No type information is passed
			// to it.
			return (java.sql.ParameterMetaData)new oracle.jdbc.driver.OracleParameterMetaData(sqlObject.getParameterCount());
		}

		[LineNumberTable(new byte[]
		{
			208,
			43,
			80,
			197
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual oracle.jdbc.OracleParameterMetaData OracleGetParameterMetaData()
		{
			// This always goes through the unsupported-feature error path of DatabaseError.
			DatabaseError.throwUnsupportedFeatureSqlException();
			return null;
		}

		[LineNumberTable(new byte[] { 208, 43, 96, 105, 135, 137, 118, 105, 167, 100, 153, 134, 136, 98, 114, 137, 172, 110 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void registerReturnParameter(int paramIndex, int jdbcType)
		{
			// Registers one return parameter with no size limit (-1). It may only target the
			// trailing positions reserved for returned values.
			if (numberOfBindPositions <= 0)
			{
				DatabaseError.throwSqlException(90);
			}
			if (numReturnParams <= 0)
			{
				// The return-parameter count is worked out lazily from the original SQL on the
				// first call, then reused.
				numReturnParams = getReturnParameterCount(sqlObject.getOriginalSql());
				if (numReturnParams <= 0)
				{
					DatabaseError.throwSqlException(90);
				}
			}
			int index = paramIndex - 1;
			// Only the last numReturnParams positions are accepted. For example, with 5 positions
			// and 2 return parameters, index must be at least 3, so paramIndex must be 4 or 5.
			if (index < numberOfBindPositions - numReturnParams || paramIndex > numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			int internalTypeForDmlReturning = getInternalTypeForDmlReturning(jdbcType);
			int formOfUse = 0;
			// A form of use already set for this position in the current row carries over.
			// Otherwise 0 is passed.
			if (currentRowFormOfUse != null && currentRowFormOfUse[index] != 0)
			{
				formOfUse = currentRowFormOfUse[index];
			}
			registerReturnParameterInternal(index, internalTypeForDmlReturning, jdbcType, -1, (short)formOfUse, null);
			// The binder is replaced only after registration succeeds, so a failed registration
			// leaves the position's binder as it was.
			currentRowBinders[index] = theReturnParamBinder;
		}

		[LineNumberTable(new byte[] { 208, 43, 131, 105, 135, 100, 109, 134, 255, 2, 72, 167, 132, 167, 136, 98, 114, 137, 172, 110 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void registerReturnParameter(int paramIndex, int jdbcType, int maxParamSize)
		{
			if (numberOfBindPositions <= 0)
			{
				DatabaseError.throwSqlException(90);
			}
			int index = paramIndex - 1;
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			// Only the character and binary types from java.sql.Types are allowed: LONGVARBINARY,
			// VARBINARY, BINARY, LONGVARCHAR, CHAR and VARCHAR. The size limit applies to these.
			switch (jdbcType)
			{
			case -4:
			case -3:
			case -2:
			case -1:
			case 1:
			case 12:
				break;
			default:
				DatabaseError.throwSqlException(68);
				break;
			}
			// The maximum size must be positive. Zero and negative values are rejected with the
			// same error as an unsupported type.
			if (maxParamSize <= 0)
			{
				DatabaseError.throwSqlException(68);
			}
			int internalTypeForDmlReturning = getInternalTypeForDmlReturning(jdbcType);
			int formOfUse = 0;
			if (currentRowFormOfUse != null && currentRowFormOfUse[index] != 0)
			{
				formOfUse = currentRowFormOfUse[index];
			}
			registerReturnParameterInternal(index, internalTypeForDmlReturning, jdbcType, maxParamSize, (short)formOfUse, null);
			currentRowBinders[index] = theReturnParamBinder;
		}

		[LineNumberTable(new byte[] { 208, 43, 174, 105, 135, 100, 109, 134, 104, 170, 167, 172, 110 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void registerReturnParameter(int paramIndex, int jdbcType, string sqlType)
		{
			if (numberOfBindPositions <= 0)
			{
				DatabaseError.throwSqlException(90);
			}
			int index = paramIndex - 1;
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				DatabaseError.throwSqlException(3);
			}
			int internalTypeForDmlReturning = getInternalTypeForDmlReturning(jdbcType);
			if (internalTypeForDmlReturning != 111 && internalTypeForDmlReturning != 109)
			{
				DatabaseError.throwSqlException(68);
			}
			registerReturnParameterInternal(index, internalTypeForDmlReturning, jdbcType, -1, 0, sqlType);
			currentRowBinders[index] = theReturnParamBinder;
		}

		[LineNumberTable(new byte[] { 208, 43, 200, 104, 135, 112, 138, 136, 172 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual java.sql.ResultSet getReturnResultSet()
		{
			if (closed)
			{
				DatabaseError.throwSqlException(9);
			}
			// At least one return parameter must have accessors and a nonzero count before a
			// result set can be built.
			if (returnParamAccessors == null || numReturnParams == 0)
			{
				DatabaseError.throwSqlException(144);
			}
			// The result set is created once and cached. Later calls on the same statement return
			// that same instance.
			if (returnResultSet == null)
			{
				returnResultSet = new oracle.jdbc.driver.OracleReturnResultSet(this);
			}
			return returnResultSet;
		}

		[LineNumberTable(new byte[] { 208, 44, 164, 102, 103, 103 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void resetOnExceptionDuringExecute()
		{
			base.resetOnExceptionDuringExecute();
			currentRank = 0;
			currentBatchNeedToPrepareBinds = true;
		}

		[LineNumberTable(new byte[]
		{
			42, 138, 202, 202, 202, 202, 202, 202, 202, 202, 202, 138, 202, 202, 138, 138,
			138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 202, 138, 138, 234,
			69, 202, 202, 202, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 138, 234,
			69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 234,
			69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 202, 138,
			138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 202,
			202, 138, 138, 234, 69, 138, 138, 234, 69, 138, 138, 234, 69, 202, 202, 138,
			234, 208, 43, 193
		})]
		static OraclePreparedStatement()
		{
			// Each static binder field is assigned the matching instance from
			// OraclePreparedStatementReadOnly. Both classes therefore refer to the same binder
			// objects.
			theStaticVarnumCopyingBinder = OraclePreparedStatementReadOnly.theStaticVarnumCopyingBinder;
			theStaticVarnumNullBinder = OraclePreparedStatementReadOnly.theStaticVarnumNullBinder;
			theStaticBooleanBinder = OraclePreparedStatementReadOnly.theStaticBooleanBinder;
			theStaticByteBinder = OraclePreparedStatementReadOnly.theStaticByteBinder;
			theStaticShortBinder = OraclePreparedStatementReadOnly.theStaticShortBinder;
			theStaticIntBinder = OraclePreparedStatementReadOnly.theStaticIntBinder;
			theStaticLongBinder = OraclePreparedStatementReadOnly.theStaticLongBinder;
			theStaticFloatBinder = OraclePreparedStatementReadOnly.theStaticFloatBinder;
			theStaticDoubleBinder = OraclePreparedStatementReadOnly.theStaticDoubleBinder;
			theStaticBigDecimalBinder = OraclePreparedStatementReadOnly.theStaticBigDecimalBinder;
			theStaticVarcharCopyingBinder = OraclePreparedStatementReadOnly.theStaticVarcharCopyingBinder;
			theStaticVarcharNullBinder = OraclePreparedStatementReadOnly.theStaticVarcharNullBinder;
			theStaticStringBinder = OraclePreparedStatementReadOnly.theStaticStringBinder;
			theStaticSetCHARCopyingBinder = OraclePreparedStatementReadOnly.theStaticSetCHARCopyingBinder;
			theStaticSetCHARBinder = OraclePreparedStatementReadOnly.theStaticSetCHARBinder;
			theStaticLittleEndianSetCHARBinder = OraclePreparedStatementReadOnly.theStaticLittleEndianSetCHARBinder;
			theStaticSetCHARNullBinder = OraclePreparedStatementReadOnly.theStaticSetCHARNullBinder;
			theStaticFixedCHARCopyingBinder = OraclePreparedStatementReadOnly.theStaticFixedCHARCopyingBinder;
			theStaticFixedCHARBinder = OraclePreparedStatementReadOnly.theStaticFixedCHARBinder;
			theStaticFixedCHARNullBinder = OraclePreparedStatementReadOnly.theStaticFixedCHARNullBinder;
			theStaticDateCopyingBinder = OraclePreparedStatementReadOnly.theStaticDateCopyingBinder;
			theStaticDateBinder = OraclePreparedStatementReadOnly.theStaticDateBinder;
			theStaticDateNullBinder = OraclePreparedStatementReadOnly.theStaticDateNullBinder;
			theStaticTimeCopyingBinder = OraclePreparedStatementReadOnly.theStaticTimeCopyingBinder;
			theStaticTimeBinder = OraclePreparedStatementReadOnly.theStaticTimeBinder;
			theStaticTimestampCopyingBinder = OraclePreparedStatementReadOnly.theStaticTimestampCopyingBinder;
			theStaticTimestampBinder = OraclePreparedStatementReadOnly.theStaticTimestampBinder;
			theStaticTimestampNullBinder = OraclePreparedStatementReadOnly.theStaticTimestampNullBinder;
			theStaticOracleNumberBinder = OraclePreparedStatementReadOnly.theStaticOracleNumberBinder;
			theStaticOracleDateBinder = OraclePreparedStatementReadOnly.theStaticOracleDateBinder;
			theStaticOracleTimestampBinder = OraclePreparedStatementReadOnly.theStaticOracleTimestampBinder;
			theStaticTSTZCopyingBinder = OraclePreparedStatementReadOnly.theStaticTSTZCopyingBinder;
			theStaticTSTZBinder = OraclePreparedStatementReadOnly.theStaticTSTZBinder;
			theStaticTSTZNullBinder = OraclePreparedStatementReadOnly.theStaticTSTZNullBinder;
			theStaticTSLTZCopyingBinder = OraclePreparedStatementReadOnly.theStaticTSLTZCopyingBinder;
			theStaticTSLTZBinder = OraclePreparedStatementReadOnly.theStaticTSLTZBinder;
			theStaticTSLTZNullBinder = OraclePreparedStatementReadOnly.theStaticTSLTZNullBinder;
			theStaticRowidCopyingBinder = OraclePreparedStatementReadOnly.theStaticRowidCopyingBinder;
			theStaticRowidBinder = OraclePreparedStatementReadOnly.theStaticRowidBinder;
			theStaticLittleEndianRowidBinder = OraclePreparedStatementReadOnly.theStaticLittleEndianRowidBinder;
			theStaticRowidNullBinder = OraclePreparedStatementReadOnly.theStaticRowidNullBinder;
			theStaticIntervalDSCopyingBinder = OraclePreparedStatementReadOnly.theStaticIntervalDSCopyingBinder;
			theStaticIntervalDSBinder = OraclePreparedStatementReadOnly.theStaticIntervalDSBinder;
			theStaticIntervalDSNullBinder = OraclePreparedStatementReadOnly.theStaticIntervalDSNullBinder;
			theStaticIntervalYMCopyingBinder = OraclePreparedStatementReadOnly.theStaticIntervalYMCopyingBinder;
			theStaticIntervalYMBinder = OraclePreparedStatementReadOnly.theStaticIntervalYMBinder;
			theStaticIntervalYMNullBinder = OraclePreparedStatementReadOnly.theStaticIntervalYMNullBinder;
			theStaticBfileCopyingBinder = OraclePreparedStatementReadOnly.theStaticBfileCopyingBinder;
			theStaticBfileBinder = OraclePreparedStatementReadOnly.theStaticBfileBinder;
			theStaticBfileNullBinder = OraclePreparedStatementReadOnly.theStaticBfileNullBinder;
			theStaticBlobCopyingBinder = OraclePreparedStatementReadOnly.theStaticBlobCopyingBinder;
			theStaticBlobBinder = OraclePreparedStatementReadOnly.theStaticBlobBinder;
			theStaticBlobNullBinder = OraclePreparedStatementReadOnly.theStaticBlobNullBinder;
			theStaticClobCopyingBinder = OraclePreparedStatementReadOnly.theStaticClobCopyingBinder;
			theStaticClobBinder = OraclePreparedStatementReadOnly.theStaticClobBinder;
			theStaticClobNullBinder = OraclePreparedStatementReadOnly.theStaticClobNullBinder;
			theStaticRawCopyingBinder = OraclePreparedStatementReadOnly.theStaticRawCopyingBinder;
			theStaticRawBinder = OraclePreparedStatementReadOnly.theStaticRawBinder;
			theStaticRawNullBinder = OraclePreparedStatementReadOnly.theStaticRawNullBinder;
			theStaticPlsqlRawCopyingBinder = OraclePreparedStatementReadOnly.theStaticPlsqlRawCopyingBinder;
			theStaticPlsqlRawBinder = OraclePreparedStatementReadOnly.theStaticPlsqlRawBinder;
			theStaticBinaryFloatCopyingBinder = OraclePreparedStatementReadOnly.theStaticBinaryFloatCopyingBinder;
			theStaticBinaryFloatBinder = OraclePreparedStatementReadOnly.theStaticBinaryFloatBinder;
			theStaticBinaryFloatNullBinder = OraclePreparedStatementReadOnly.theStaticBinaryFloatNullBinder;
			theStaticBINARY_FLOATCopyingBinder = OraclePreparedStatementReadOnly.theStaticBINARY_FLOATCopyingBinder;
			theStaticBINARY_FLOATBinder = OraclePreparedStatementReadOnly.theStaticBINARY_FLOATBinder;
			theStaticBINARY_FLOATNullBinder = OraclePreparedStatementReadOnly.theStaticBINARY_FLOATNullBinder;
			theStaticBinaryDoubleCopyingBinder = OraclePreparedStatementReadOnly.theStaticBinaryDoubleCopyingBinder;
			theStaticBinaryDoubleBinder = OraclePreparedStatementReadOnly.theStaticBinaryDoubleBinder;
			theStaticBinaryDoubleNullBinder = OraclePreparedStatementReadOnly.theStaticBinaryDoubleNullBinder;
			theStaticBINARY_DOUBLECopyingBinder = OraclePreparedStatementReadOnly.theStaticBINARY_DOUBLECopyingBinder;
			theStaticBINARY_DOUBLEBinder = OraclePreparedStatementReadOnly.theStaticBINARY_DOUBLEBinder;
			theStaticBINARY_DOUBLENullBinder = OraclePreparedStatementReadOnly.theStaticBINARY_DOUBLENullBinder;
			theStaticLongStreamBinder = OraclePreparedStatementReadOnly.theStaticLongStreamBinder;
			theStaticLongRawStreamBinder = OraclePreparedStatementReadOnly.theStaticLongRawStreamBinder;
			theStaticNamedTypeCopyingBinder = OraclePreparedStatementReadOnly.theStaticNamedTypeCopyingBinder;
			theStaticNamedTypeBinder = OraclePreparedStatementReadOnly.theStaticNamedTypeBinder;
			theStaticNamedTypeNullBinder = OraclePreparedStatementReadOnly.theStaticNamedTypeNullBinder;
			theStaticRefTypeCopyingBinder = OraclePreparedStatementReadOnly.theStaticRefTypeCopyingBinder;
			theStaticRefTypeBinder = OraclePreparedStatementReadOnly.theStaticRefTypeBinder;
			theStaticRefTypeNullBinder = OraclePreparedStatementReadOnly.theStaticRefTypeNullBinder;
			theStaticPlsqlIbtCopyingBinder = OraclePreparedStatementReadOnly.theStaticPlsqlIbtCopyingBinder;
			theStaticPlsqlIbtBinder = OraclePreparedStatementReadOnly.theStaticPlsqlIbtBinder;
			theStaticPlsqlIbtNullBinder = OraclePreparedStatementReadOnly.theStaticPlsqlIbtNullBinder;
			theStaticOutBinder = OraclePreparedStatementReadOnly.theStaticOutBinder;
			theStaticReturnParamBinder = OraclePreparedStatementReadOnly.theStaticReturnParamBinder;
			theStaticT4CRowidBinder = OraclePreparedStatementReadOnly.theStaticT4CRowidBinder;
			theStaticT4CRowidNullBinder = OraclePreparedStatementReadOnly.theStaticT4CRowidNullBinder;
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}

		[HideFromJava]
		void IDisposable.Dispose()
		{
			// Routes IDisposable to close, so a using block closes the statement.
			close();
		}

		[SourceFile("OraclePreparedStatement.java")]
		[InnerClass(null, default(Modifiers))]
		internal sealed class PushedBatch : java.lang.Object
		{
			internal int[] currentBatchCharLens;

			internal int[] lastBoundCharLens;

			internal Accessor[] currentBatchBindAccessors;

			internal bool lastBoundNeeded;

			internal bool need_to_parse;

			internal bool current_batch_need_to_prepare_binds;

			internal int first_row_in_batch;

			internal int number_of_rows_to_be_bound;

			/// <summary>
			/// Next batch in the chain, or null at its end.
			/// </summary>
			internal PushedBatch next;

			[Modifiers(Modifiers.Private | Modifiers.Final)]
			private OraclePreparedStatement outerStatement;

			[LineNumberTable(535)]
			[MethodImpl(MethodImplOptions.NoInlining)]
			internal PushedBatch(OraclePreparedStatement statement)
			{
				// Records the owning statement. It is set only here and is final in the Java
				// modifiers.
				outerStatement = statement;
			}
		}
	}
}
