/*
 * Binds REF values, named parameters, PL/SQL index-table arrays, character streams, timestamps and
 * URLs into the statement's per-row bind state, and keeps the batching bookkeeping that decides
 * when rows and temporary LOBs are reset. Each setter turns a 1-based parameter index into a
 * 0-based position, records a binder in currentRowBinders, and stores the value in arrays indexed
 * first by currentRank (the row being filled) and then by position. Those row arrays are allocated
 * lazily, with numberOfBindRowsAllocated rows, the first time a value of that kind is bound.
 * JDBC-style and Oracle-style batching share the rank counter and cannot be mixed on one
 * statement.
 */
using java.io;
using java.lang;
using java.math;
using java.net;
using java.security;
using java.sql;
using java.text;
using java.util;
using oracle.jdbc;
using oracle.jdbc.driver;
using oracle.jdbc.oracore;
using oracle.jdbc.@internal;
using oracle.sql;

namespace oracle.jdbc.driver
{
	public abstract partial class OraclePreparedStatement : global::oracle.jdbc.driver.OracleStatement, global::java.sql.Statement, global::java.sql.PreparedStatement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleStatement, global::oracle.jdbc.@internal.OracleStatement, global::oracle.jdbc.driver.ScrollRsetStatement, global::oracle.jdbc.OraclePreparedStatement, global::oracle.jdbc.@internal.OraclePreparedStatement
	{
		/// <summary>
		/// Checks the 1-based index against numberOfBindPositions and rejects a null REF. It then
		/// binds while holding the connection lock and then the statement lock, the same order the
		/// CLOB path below uses. The row's char length for the position is reset to 0 because a REF
		/// is bound as raw bytes, not characters.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setREFInternal(int paramIndex, oracle.sql.REF reference)
		{
			int index = (paramIndex - 1);
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(3);
			}
			if ((object)reference == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(68);
			}
			else
			{
				lock (connection)
				{
					lock (this)
					{
						setREFCritical(index, reference);
						currentRowCharLens[index] = 0;
					}
				}
			}
		}

		/// <summary>
		/// Stores the REF's bytes and its ADT type for the current row. A REF without a struct
		/// descriptor is rejected before any bind state changes. Example: with 4 allocated rows and
		/// 3 positions, the first REF bound creates a 4-by-3 grid for each array, and later calls
		/// only fill cells.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setREFCritical(int index, oracle.sql.REF reference)
		{
			oracle.sql.StructDescriptor descriptor = reference.getDescriptor();
			if ((object)descriptor == null)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(52);
			}
			currentRowBinders[index] = theRefTypeBinder;
			if (parameterDatum == null)
			{
				parameterDatum = new byte[numberOfBindRowsAllocated][][];
				for (int row = 0; row < numberOfBindRowsAllocated; row++)
				{
					parameterDatum[row] = new byte[numberOfBindPositions][];
				}
			}
			parameterDatum[currentRank][index] = reference.getBytes();
			oracle.jdbc.oracore.OracleTypeADT typeAdt = descriptor.getOracleTypeADT();
			typeAdt.getTOID();
			if (parameterOtype == null)
			{
				parameterOtype = new oracle.jdbc.oracore.OracleTypeADT[numberOfBindRowsAllocated][];
				for (int row = 0; row < numberOfBindRowsAllocated; row++)
				{
					parameterOtype[row] = new oracle.jdbc.oracore.OracleTypeADT[numberOfBindPositions];
				}
			}
			parameterOtype[currentRank][index] = typeAdt;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public virtual void setObjectAtName(string parameterName, object value, int sqlType, int scale)
		{
			// Names are matched by reference, which is why the argument is interned before it is
			// compared against the parameter list.
			string name = String.instancehelper_intern(parameterName);
			string[] parameterNames = sqlObject.getParameterList();
			int found = 0;
			// Bounded by both the declared count and the list length, so neither can be indexed
			// past its end.
			int count = Math.min(sqlObject.getParameterCount(), parameterNames.Length);
			for (int i = 0; i < count; i++)
			{
				// The loop does not stop at a match. A name that appears at several positions
				// binds the same value to each of them, and an error is raised only when no
				// position matches.
				if ((object)parameterNames[i] == (object)name)
				{
					setObjectInternal(i + 1, value, sqlType, scale);
					found = 1;
				}
			}
			if (found == 0)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(147, (object)parameterName);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public virtual void setREFAtName(string parameterName, oracle.sql.REF @ref)
		{
			// Uses the same interned, all-positions lookup as setObjectAtName, but binds through
			// setREFInternal.
			string name = String.instancehelper_intern(parameterName);
			string[] parameterNames = sqlObject.getParameterList();
			int found = 0;
			int count = Math.min(sqlObject.getParameterCount(), parameterNames.Length);
			for (int i = 0; i < count; i++)
			{
				if ((object)parameterNames[i] == (object)name)
				{
					setREFInternal(i + 1, @ref);
					found = 1;
				}
			}
			if (found == 0)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(147, (object)parameterName);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public virtual void setObjectAtName(string parameterName, object value)
		{
			string name = String.instancehelper_intern(parameterName);
			string[] parameterNames = sqlObject.getParameterList();
			int found = 0;
			int count = Math.min(sqlObject.getParameterCount(), parameterNames.Length);
			for (int i = 0; i < count; i++)
			{
				if ((object)parameterNames[i] == (object)name)
				{
					setObjectInternal(i + 1, value);
					found = 1;
				}
			}
			if (found == 0)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(147, (object)parameterName);
			}
		}

		/// <summary>
		/// Converts a Java array into a PL/SQL index-table bind for one position. Element type
		/// codes 1 and 96 take CHAR or string arrays; 2 and 6 take numeric arrays converted to
		/// NUMBER; any other code raises an error. When elementMaxLength is 0 it is derived: for
		/// strings it is the longest non-null entry, so {"ab", null, "xyz"} gives 3, and for
		/// numbers it becomes 22.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setPlsqlIndexTableInternal(int paramIndex, object arrayData, int maxLength, int currentLength, int elementSqlType, int elementMaxLength)
		{
			int index = (paramIndex - 1);
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(3);
			}
			int internalType = getInternalType(elementSqlType);
			object[] values;
			switch (internalType)
			{
				case 1:
				case 96:
				{
					string[] strings = null;
					int count = 0;
					// Null CHAR elements stay null in the string array. An array that is neither
					// CHAR[] nor string[] leaves strings null and count 0.
					if (arrayData is oracle.sql.CHAR[])
					{
						oracle.sql.CHAR[] chars = (oracle.sql.CHAR[])arrayData;
						count = chars.Length;
						strings = new string[count];
						for (int i = 0; i < count; i++)
						{
							oracle.sql.CHAR element = chars[i];
							if ((object)element != null)
							{
								strings[i] = element.getString();
							}
						}
					}
					else
					{
						if (arrayData is string[])
						{
							strings = (string[])arrayData;
							count = strings.Length;
						}
					}
					if (elementMaxLength == 0 && strings != null)
					{
						for (int n = 0; n < count; n++)
						{
							string text = strings[n];
							if (text != null && elementMaxLength < String.instancehelper_length(text))
							{
								elementMaxLength = String.instancehelper_length(text);
							}
						}
					}
					values = strings;
					break;
				}
				case 2:
				case 6:
				{
					// Conversion starts at element 1 and covers currentLength elements.
					values = oracle.jdbc.oracore.OracleTypeNUMBER.toNUMBERArray(arrayData, connection, 1L, currentLength);
					if (elementMaxLength == 0 && (object)values != null)
					{
						elementMaxLength = 22;
					}
					currentRowCharLens[index] = 0;
					break;
				}
				default:
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(97);
					return;
				}
			}
			// hasIbtBind records that the statement now has at least one index-table bind.
			currentRowBinders[index] = thePlsqlIbtBinder;
			if (parameterPlsqlIbt == null)
			{
				parameterPlsqlIbt = new global::oracle.jdbc.driver.PlsqlIbtBindInfo[numberOfBindRowsAllocated][];
				for (int row = 0; row < numberOfBindRowsAllocated; row++)
				{
					parameterPlsqlIbt[row] = new global::oracle.jdbc.driver.PlsqlIbtBindInfo[numberOfBindPositions];
				}
			}
			parameterPlsqlIbt[currentRank][index] = new PlsqlIbtBindInfo(values, maxLength, currentLength, internalType, elementMaxLength);
			hasIbtBind = true;
		}

		/// <summary>
		/// Routes a character stream to a plain string bind, a temporary CLOB or a stream bind,
		/// depending on the declared length, the statement kind and the form of use. A null reader
		/// binds a null string.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setCharacterStreamInternal(int paramIndex, global::java.io.Reader reader, int length)
		{
			int index = (paramIndex - 1);
			if (index < 0 || paramIndex > numberOfBindPositions)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(3);
			}
			set_execute_batch(1);
			if ((object)reader == null)
			{
				basicBindNullString(paramIndex);
			}
			else
			{
				// Unless userRsetType is 1, a length above maxVcsCharsSql is rejected here. So the
				// SQL branches below that handle longer lengths are reached only when userRsetType
				// is 1.
				if (userRsetType != 1 && (length > maxVcsCharsSql))
				{
					oracle.jdbc.driver.DatabaseError.throwSqlException(169);
				}
				else
				{
					// Form of use 1 applies the character limits. Any other value applies the
					// national-character limits and passes isNChar as true.
					if (currentRowFormOfUse[index] == 1)
					{
						// For sqlKind 1 or 4 the PL/SQL limits apply. Data with too many bytes, or
						// too many chars on a fixed-width server charset, goes to a temporary
						// CLOB. Data within the char limit binds as a string. Between the two, the
						// choice waits for the encoded byte length.
						if ((global::System.Byte)sqlKind == (global::System.Byte)1 || (global::System.Byte)sqlKind == (global::System.Byte)4)
						{
							if (length > maxVcsBytesPlsql || ((length > maxVcsCharsPlsql) && isServerCharSetFixedWidth))
							{
								setReaderContentsForClobCritical(paramIndex, reader, length);
							}
							else
							{
								if (length <= maxVcsCharsPlsql)
								{
									setReaderContentsForStringInternal(paramIndex, reader, length);
								}
								else
								{
									setReaderContentsForStringOrClobInVariableWidthCase(paramIndex, reader, length, false);
								}
							}
						}
						else
						{
							if (length <= maxVcsCharsSql)
							{
								setReaderContentsForStringInternal(paramIndex, reader, length);
							}
							else
							{
								// Long data in the character form is bound as a stream, while long
								// data in the national form is copied into a temporary CLOB
								// instead.
								basicBindCharacterStream(paramIndex, reader, length);
							}
						}
					}
					else
					{
						if ((global::System.Byte)sqlKind == (global::System.Byte)1 || (global::System.Byte)sqlKind == (global::System.Byte)4)
						{
							if (length > maxVcsBytesPlsql || ((length > maxVcsNCharsPlsql) && isServerCharSetFixedWidth))
							{
								setReaderContentsForClobCritical(paramIndex, reader, length);
							}
							else
							{
								if (length <= maxVcsNCharsPlsql)
								{
									setReaderContentsForStringInternal(paramIndex, reader, length);
								}
								else
								{
									setReaderContentsForStringOrClobInVariableWidthCase(paramIndex, reader, length, true);
								}
							}
						}
						else
						{
							if (length <= maxVcsCharsSql)
							{
								setReaderContentsForStringInternal(paramIndex, reader, length);
							}
							else
							{
								setReaderContentsForClobCritical(paramIndex, reader, length);
							}
						}
					}
				}
			}
		}

		/// <summary>
		/// Copies up to length chars from the reader into a new temporary CLOB, in chunks of the
		/// CLOB's buffer size, then registers the CLOB for later freeing and binds it. Example:
		/// length 10000 with a 4096-char buffer reads 4096, 4096 and 1808 chars; if the reader ends
		/// after 5000 chars, only those 5000 are written. Both locks are held for the whole copy.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setReaderContentsForClobCritical(int paramIndex, global::java.io.Reader reader, int length)
		{
			lock (connection)
			{
				lock (this)
				{
					global::oracle.sql.CLOB clob = global::oracle.sql.CLOB.createTemporary((global::java.sql.Connection)connection, true, 10, currentRowFormOfUse[paramIndex - 1]);
					global::oracle.jdbc.driver.OracleClobWriter writer = (global::oracle.jdbc.driver.OracleClobWriter)clob.setCharacterStream(1L);
					int bufferSize = clob.getBufferSize();
					char[] buffer = new char[bufferSize];
					int remaining = length;
					try
					{
						// The length is copied at most one buffer at a time, and only the chars
						// each read actually returns are written.
						while (remaining > 0)
						{
							int charsRead = reader.read(buffer, 0, Math.min(bufferSize, remaining));
							if (charsRead == -1)
							{
								break;
							}
							writer.write(buffer, 0, charsRead);
							remaining -= charsRead;
						}
						writer.flush();
					}
					catch (global::java.io.IOException ex)
					{
						// An IOException from the reader or the writer is rethrown as a
						// SQLException.
						oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
					}
					addToTempLobsToFree(clob);
					setCLOBInternal(paramIndex, clob);
				}
			}
		}

		/// <summary>
		/// Reads at most length chars into memory and binds them as a string.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setReaderContentsForStringInternal(int paramIndex, global::java.io.Reader reader, int length)
		{
			char[] chars = (new char[length]);
			int charsRead = 0;
			try
			{
				// One read may return fewer chars than asked, so reading goes on until length chars
				// or the end of the reader. A reader already at end binds an empty string.
				int n;
				while (charsRead < length && (n = reader.read(chars, charsRead, length - charsRead)) != -1)
				{
					charsRead += n;
				}
			}
			catch (global::java.io.IOException ex)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
			}

			// A short reader leaves unused slots, so the array is cut to what was read. Length 10
			// with only 6 chars available binds a 6-char string.
			if (!(charsRead == length))
			{
				char[] trimmed = new char[charsRead];
				global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_2(chars, 0, trimmed, 0, charsRead);
				chars = trimmed;
			}

			setStringInternal(paramIndex, new string(chars));
		}

		/// <summary>
		/// Used when the char count alone cannot decide the bind. It reads the text the same way as
		/// setReaderContentsForStringInternal, then measures its encoded size with the connection's
		/// conversion, using the national charset when isNChar is set.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setReaderContentsForStringOrClobInVariableWidthCase(int paramIndex, global::java.io.Reader reader, int length, bool isNChar)
		{
			int nchar;
			if (isNChar)
			{
				nchar = 1;
			}
			else
			{
				nchar = 0;
			}

			char[] chars = (new char[length]);
			int charsRead = 0;
			try
			{
				// One read may return fewer chars than asked, so reading goes on until length chars
				// or the end of the reader. A reader already at end binds an empty string.
				int n;
				while (charsRead < length && (n = reader.read(chars, charsRead, length - charsRead)) != -1)
				{
					charsRead += n;
				}
			}
			catch (global::java.io.IOException ex)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(ex);
			}

			if (!(charsRead == length))
			{
				char[] trimmed = new char[charsRead];
				global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_2(chars, 0, trimmed, 0, charsRead);
				chars = trimmed;
			}

			int byteLength = connection.conversion.encodedByteLength(chars, (nchar != 0));
			// Text whose encoded size is strictly below maxVcsBytesPlsql binds as a string; at or
			// above that limit it goes through the CLOB path.
			if (byteLength < maxVcsBytesPlsql)
			{
				setStringInternal(paramIndex, new string(chars));
			}
			else
			{
				setStringForClobCritical(paramIndex, new string(chars));
			}
		}

		/// <summary>
		/// On a v8Compatible connection the timestamp is reduced to a DATE, which drops its
		/// fraction. Otherwise a TIMESTAMP is built byte by byte. A null timestamp binds a null of
		/// the matching type.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setTimestampInternal(int paramIndex, global::java.sql.Timestamp timestamp, global::java.util.Calendar calendar)
		{
			if (connection.v8Compatible)
			{
				if ((object)timestamp == null)
				{
					setDATEInternal(paramIndex, null);
				}
				else
				{
					oracle.sql.DATE date = new oracle.sql.DATE(timestamp, calendar);
					setDATEInternal(paramIndex, date);
				}
			}
			else
			{
				if ((object)timestamp == null)
				{
					setTIMESTAMPInternal(paramIndex, null);
				}
				else
				{
					int nanos = timestamp.getNanos();
					byte[] bytes;
					// Seven bytes hold the date and time. Four more carry the nanoseconds, but
					// only when they are non-zero.
					if (nanos == 0)
					{
						bytes = new byte[7];
					}
					else
					{
						bytes = new byte[11];
					}

					if ((object)calendar == null)
					{
						// With no calendar given, the default-zone calendar is used. A calendar
						// passed in is cleared and reset here, so its state changes.
						calendar = global::java.util.Calendar.getInstance();
					}

					calendar.clear();
					calendar.setTime((java.util.Date)timestamp);
					// Calendar field 1 is YEAR and field 0 is ERA. A BC year y is stored as
					// -(y-1), so 1 BC becomes 0 and 2 BC becomes -1.
					int year = calendar.get(1);
					if (calendar.get(0) == 0)
					{
						year = -(year - 1);
					}

					// Century and year-in-century are offset by 100, the month becomes 1-based,
					// and hour, minute and second are offset by 1. Example: 2024-03-05 14:30:00
					// gives 120, 124, 3, 5, 15, 31, 1.
					bytes[0] = (byte)((sbyte)(year / 100 + 100));
					bytes[1] = (byte)((sbyte)(year % 100 + 100));
					bytes[2] = (byte)((sbyte)(calendar.get(2) + 1));
					bytes[3] = (byte)((sbyte)calendar.get(5));
					bytes[4] = (byte)((sbyte)(calendar.get(11) + 1));
					bytes[5] = (byte)((sbyte)(calendar.get(12) + 1));
					bytes[6] = (byte)((sbyte)(calendar.get(13) + 1));
					if (nanos != 0)
					{
						// Nanoseconds are stored big-endian across four bytes, so 500000000 gives
						// 29, 205, 101, 0.
						bytes[7] = (byte)((sbyte)(nanos >> 24));
						bytes[8] = (byte)((sbyte)((nanos >> 16) & 255));
						bytes[9] = (byte)((sbyte)((nanos >> 8) & 255));
						bytes[10] = (byte)((sbyte)(nanos & 255));
					}

					setTIMESTAMPInternal(paramIndex, new oracle.sql.TIMESTAMP(bytes));
				}
			}
		}

		/// <summary>
		/// True only under JDBC-style batching (m_batchStyle 2) while rows are pending, that is,
		/// while currentRank is above 0.
		/// </summary>
		internal virtual bool doesJdbcBatchExist()
		{
			if (currentRank > 0 && (m_batchStyle == 2))
			{
				return true;
			}
			return false;
		}

		/// <summary>
		/// Marks the statement as using JDBC-style batching. A statement already using Oracle-style
		/// batching (m_batchStyle 1) is refused.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void setJdbcBatchStyle()
		{
			if (m_batchStyle == 1)
			{
				oracle.jdbc.driver.DatabaseError.throwSqlException(90, (object)"operation cannot be mixed with Oracle-style batching");
			}
			m_batchStyle = 2;
		}

		/// <summary>
		/// Under Oracle-style batching the base cleanup runs only when currentRank equals batch -
		/// 1, so it is skipped for the earlier rows of a batch. Under any other style it runs on
		/// every call.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void cleanOldTempLobs()
		{
			if (m_batchStyle != 1 || currentRank == (batch - 1))
			{
				base.cleanOldTempLobs();
			}
		}

		/// <summary>
		/// Synchronized on the statement. Clears the binders of each row from currentRank down to
		/// 0, returns to row 0, drops pushed batches and flags the base statement to clear its
		/// parameters.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void clearBatch()
		{
			for (int rank = currentRank; rank >= 0; rank += -1)
			{
				for (int position = 0; position < numberOfBindPositions; position++)
				{
					binders[rank][position] = null;
				}
			}
			currentRank = 0;
			if (binders != null)
			{
				currentRowBinders = binders[0];
			}
			pushedBatches = null;
			pushedBatchesTail = null;
			firstRowInBatch = 0;
			base.clearParameters = true;
		}

		/// <summary>
		/// If the current row uses an array other than binders[0], the two are swapped. Row 0's
		/// array becomes current, and the old current array is kept in slot numberOfBoundRows.
		/// </summary>
		internal override void resetCurrentRowBinders()
		{
			oracle.jdbc.driver.Binder[] rowBinders = currentRowBinders;
			if (binders != null && currentRowBinders != null && rowBinders != binders[0])
			{
				currentRowBinders = binders[0];
				binders[numberOfBoundRows] = rowBinders;
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual global::oracle.jdbc.driver.Binder copiedNullBinder(short type, int length)
		{
			return (global::oracle.jdbc.driver.Binder)new global::oracle.jdbc.driver.CopiedNullBinder((short)type, length);
		}

		/// <summary>
		/// Copies the given range into a fresh array, so later changes to the caller's buffer do
		/// not alter the bound value. Example: a 100-byte source with offset 10 and length 5 yields
		/// a binder holding 5 bytes.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual global::oracle.jdbc.driver.Binder copiedByteBinder(short type, byte[] source, int offset, int length, short lengthValue)
		{
			byte[] copy = (new byte[length]);
			global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_1(source, offset, copy, 0, length);
			return (global::oracle.jdbc.driver.Binder)new global::oracle.jdbc.driver.CopiedByteBinder((short)type, (int)length, copy, (short)lengthValue);
		}

		/// <summary>
		/// Makes the same defensive copy for chars. The copy's length takes the place of the length
		/// argument, which is not passed on.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual global::oracle.jdbc.driver.Binder copiedCharBinder(short type, char[] source, int offset, int length, short lengthValue)
		{
			char[] copy = (new char[length]);
			global::IKVM.Runtime.ByteCodeHelper.arraycopy_primitive_2(source, offset, copy, 0, length);
			return (global::oracle.jdbc.driver.Binder)new global::oracle.jdbc.driver.CopiedCharBinder((short)type, (char[])copy, (short)lengthValue);
		}

		/// <summary>
		/// A URL binds as its string form through the ordinary string path.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal virtual void setURLInternal(int paramIndex, global::java.net.URL url)
		{
			setStringInternal(paramIndex, url.toString());
		}

		/// <summary>
		/// Synchronized on the statement, then delegates to setURLInternal.
		/// </summary>
		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public virtual void setURL(int parameterIndex, global::java.net.URL url)
		{
			setURLInternal(parameterIndex, url);
		}
	}
}
