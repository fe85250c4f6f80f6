/*
 * Manages the per-row bind storage of a prepared statement. growBinds enlarges the row dimension
 * of the binders table and of each non-null per-type parameter table, and marks the binds for
 * re-preparation. setupBindBuffers lays out a batch of rows that starts at row pos inside the
 * shared bindBytes, bindChars and bindIndicators buffers: it writes per-position metadata into
 * bindIndicators, regrows the buffers when needed, assigns column offsets, and calls each Binder's
 * bind for every row. It then records the last bound row in the lastBound fields and finishes with
 * prepareBindPreambles.
 */
namespace oracle.jdbc.driver
{
	using Array = System.Array;
	using OracleTypeADT = oracle.jdbc.oracore.OracleTypeADT;
	using PreparedStatement = java.sql.PreparedStatement;
	using Date = java.sql.Date;
	using Time = java.sql.Time;
	using Timestamp = java.sql.Timestamp;
	using BigDecimal = java.math.BigDecimal;
	using InputStream = java.io.InputStream;

	public abstract partial class OraclePreparedStatement : OracleStatement, PreparedStatement, oracle.jdbc.OracleStatement, oracle.jdbc.@internal.OracleStatement, ScrollRsetStatement, oracle.jdbc.OraclePreparedStatement, oracle.jdbc.@internal.OraclePreparedStatement
	{
        /// <summary>
        /// Grows the row count from numberOfBindRowsAllocated to newSize, for example from 4 to 8.
        /// Rows 0 to 3 keep their existing row arrays, because only the references are copied, and
        /// rows 4 to 7 get fresh arrays of numberOfBindPositions entries. newSize must be at least
        /// numberOfBindRowsAllocated, or Array.Copy throws, since it copies that many entries into
        /// the new table.
        /// </summary>
        internal virtual void growBinds(int newSize)
		{
			Binder[][] oldBinders = this.binders;
			binders = new Binder[newSize][];
			if (oldBinders != null)
			{
                // Copying the row references keeps any Binder objects already set in the existing
                // rows.
                Array.Copy(oldBinders, 0, binders, 0, this.numberOfBindRowsAllocated);
			}

			for (int i = numberOfBindRowsAllocated; i < newSize; i++)
			{
				binders[i] = new Binder[numberOfBindPositions];
			}

			// allocBinds sees the new size while numberOfBindRowsAllocated still holds the old
			// count.
			this.allocBinds(newSize);

            // Each parameter table is grown only if it already exists; a null table stays null.
            // Every table follows the same pattern: keep the old rows and give each new row
            // numberOfBindPositions slots.
            if (this.parameterInt != null)
            {
                int[][] oldParameterInt = this.parameterInt;
                this.parameterInt = new int[newSize][];

                Array.Copy(oldParameterInt, 0, this.parameterInt, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterInt[i] = new int[numberOfBindPositions];
                }
            }

            if (this.parameterLong != null)
            {
                long[][] oldParameterLong = this.parameterLong;
                this.parameterLong = new long[newSize][];

                Array.Copy(oldParameterLong, 0, this.parameterLong, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterLong[i] = new long[numberOfBindPositions];
                }
            }

            if (this.parameterFloat != null)
            {
                float[][] oldParameterFloat = this.parameterFloat;
                this.parameterFloat = new float[newSize][];

                Array.Copy(oldParameterFloat, 0, this.parameterFloat, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterFloat[i] = new float[numberOfBindPositions];
                }
            }

            if (this.parameterDouble != null)
            {
                double[][] oldParameterDouble = this.parameterDouble;
                this.parameterDouble = new double[newSize][];

                Array.Copy(oldParameterDouble, 0, this.parameterDouble, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterDouble[i] = new double[numberOfBindPositions];
                }
            }

            if (this.parameterBigDecimal != null)
            {
                BigDecimal[][] oldParameterBigDecimal = this.parameterBigDecimal;
                this.parameterBigDecimal = new BigDecimal[newSize][];

                Array.Copy(oldParameterBigDecimal, 0, this.parameterBigDecimal, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterBigDecimal[i] = new BigDecimal[numberOfBindPositions];
                }
            }

            if (this.parameterString != null)
            {
                string[][] oldParameterString = this.parameterString;
                this.parameterString = new string[newSize][];

                Array.Copy(oldParameterString, 0, this.parameterString, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterString[i] = new string[numberOfBindPositions];
                }
            }

            if (this.parameterDate != null)
            {
                Date[][] oldParameterDate = this.parameterDate;
                this.parameterDate = new Date[newSize][];

                Array.Copy(oldParameterDate, 0, this.parameterDate, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterDate[i] = new Date[numberOfBindPositions];
                }
            }

            if (this.parameterTime != null)
            {
                Time[][] oldParameterTime = this.parameterTime;
                this.parameterTime = new Time[newSize][];

                Array.Copy(oldParameterTime, 0, this.parameterTime, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterTime[i] = new Time[numberOfBindPositions];
                }
            }

            if (this.parameterTimestamp != null)
            {
                Timestamp[][] oldParameterTimestamp = this.parameterTimestamp;
                this.parameterTimestamp = new Timestamp[newSize][];

                Array.Copy(oldParameterTimestamp, 0, this.parameterTimestamp, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterTimestamp[i] = new Timestamp[numberOfBindPositions];
                }
            }

            // parameterDatum has three levels, so each new row is an array of
            // numberOfBindPositions null byte[] entries.
            if (this.parameterDatum != null)
            {
                byte[][][] oldParameterDatum = this.parameterDatum;
                this.parameterDatum = new byte[newSize][][];

                Array.Copy(oldParameterDatum, 0, this.parameterDatum, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterDatum[i] = new byte[numberOfBindPositions][];
                }
            }

            if (this.parameterOtype != null)
            {
                OracleTypeADT[][] oldParameterOtype = this.parameterOtype;
                this.parameterOtype = new OracleTypeADT[newSize][];

                Array.Copy(oldParameterOtype, 0, this.parameterOtype, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterOtype[i] = new OracleTypeADT[numberOfBindPositions];
                }
            }

            if (this.parameterStream != null)
            {
                InputStream[][] oldParameterStream = this.parameterStream;
                this.parameterStream = new InputStream[newSize][];

                Array.Copy(oldParameterStream, 0, this.parameterStream, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterStream[i] = new InputStream[numberOfBindPositions];
                }
            }

            if (this.parameterPlsqlIbt != null)
            {
                PlsqlIbtBindInfo[][] oldparameterPlsqlIbt = this.parameterPlsqlIbt;
                this.parameterPlsqlIbt = new PlsqlIbtBindInfo[newSize][];

                Array.Copy(oldparameterPlsqlIbt, 0, this.parameterPlsqlIbt, 0, numberOfBindRowsAllocated);

                for (int i = numberOfBindRowsAllocated; i < newSize; i++)
                {
                    this.parameterPlsqlIbt[i] = new PlsqlIbtBindInfo[numberOfBindPositions];
                }
            }

            // The counter is updated last because every copy above uses the old count as the
            // number of rows to keep.
            numberOfBindRowsAllocated = newSize;

			this.currentRowNeedToPrepareBinds = true;
		}

	    /// <summary>
	    /// computes sub range indexes for the next to-be-prepared row. prepareBindPreambles is
	    /// called to set up preambles.
	    /// </summary>
	    internal virtual void setupBindBuffers(int pos, int numRows)
		{
			// With no bind positions there is nothing to lay out, and the method returns before
			// any flag changes.
			if (this.numberOfBindPositions == 0)
			{
				return;
			}

			// Any null dereference during the layout, in either the .NET or the Java form, is
			// turned into DatabaseError.throwSqlException(89).
			try
			{
				// A full re-layout is requested only by currentBatchNeedToPrepareBinds, which is
				// cleared so that later calls reuse the layout unless the flag is set again.
				this.preparedAllBinds = (this.currentBatchNeedToPrepareBinds);
				this.preparedCharBinds = false;
				this.currentBatchNeedToPrepareBinds = false;
				this.numberOfBoundRows = numRows;

				int numBoundRows = this.numberOfBoundRows;
				// The row count is stored as two 16-bit halves in slots +3 and +4. For example,
				// 70000 is stored as high 1 and low 4464.
				bindIndicators[bindIndicatorSubRange + 3] = (short)(((int)((uint)(numBoundRows & unchecked((int)0xffff0000))) >> 16));
				bindIndicators[bindIndicatorSubRange + 4] = (short)((numBoundRows & 0xffff));

				int bufferCapacity = this.bindBufferCapacity;
				// If more rows are bound than the buffers hold, the capacity becomes the row count
				// and everything is laid out again. For example, a capacity of 10 with 25 rows
				// gives a bufferCapacity of 25.
				if (numBoundRows > this.bindBufferCapacity)
				{
					bufferCapacity = numBoundRows;
					this.preparedAllBinds = true;
				}

				// The batch accessors are published as outBindAccessors, and each position's char
				// length is raised, never lowered, to at least its accessor's charLength.
				if (this.currentBatchBindAccessors != null)
				{
					if (this.outBindAccessors == null)
					{
						this.outBindAccessors = new Accessor[this.numberOfBindPositions];
					}

                    for (int i = 0; i < this.numberOfBindPositions; i++)
					{
						Accessor currentBatchAccessor = this.currentBatchBindAccessors[i];
						this.outBindAccessors[i] = currentBatchAccessor;
						if (currentBatchAccessor != null)
						{
							int charLen = currentBatchAccessor.charLength;
							if (this.currentBatchCharLens[i] < charLen)
							{
								this.currentBatchCharLens[i] = charLen;
							}
						}
					}
				}

				// Byte and character space allocations by column
				int bytes = 0;
				int chars = 0;

				// Per-position metadata starts 5 slots past bindIndicatorSubRange, and each
				// position takes BIND_METADATA_PER_POSITION_SIZE slots. The slots are +0 type, +1
				// byte length, +2 char length, +3/+4 data offset halves, +5/+6 indicator slot
				// halves and +9 form of use. p2fb keeps the start for the later passes.
				int j = bindIndicatorSubRange + 5;
				int p2fb = j; // indexing bindIndicators

				if (this.preparedAllBinds)
				{
					this.preparedCharBinds = true;

					// Type and byte length are taken from the binders of row pos, the first row of
					// the batch, for every position.
					Binder[] lastBndrs = this.binders[pos];

					for (int i = 0; i < this.numberOfBindPositions; i++)
					{
						Binder bndr = lastBndrs[i];

						int charLen = this.currentBatchCharLens[i];

						int byteLen;
						int type;

						if (bndr == this.theOutBinder)
						{
							// Get descriptions for output registered/buffer-bound host variables
							Accessor currentBatchAccessor = this.currentBatchBindAccessors[i];

							byteLen = currentBatchAccessor.byteLength;
							type = (short)currentBatchAccessor.defineType;
						}
						else
						{
							// Get descriptions for input/yet-to-bind out host variables
							byteLen = bndr.bytelen;
							type = bndr.type;
						}
						bytes += byteLen;
						chars += charLen;
						this.bindIndicators[j + 0] = (short)type;
						this.bindIndicators[j + 1] = (short)byteLen;
						this.bindIndicators[j + 2] = (short)charLen;
						this.bindIndicators[j + 9] = this.currentBatchFormOfUse[i];
						j += BIND_METADATA_PER_POSITION_SIZE;
					}
				}
				else if (this.preparedCharBinds)
				{
					for (int i = 0; i < this.numberOfBindPositions; i++)
					{
						int charLen = this.currentBatchCharLens[i];
						chars += charLen;
						this.bindIndicators[j + 2] = (short)charLen;
						j += BIND_METADATA_PER_POSITION_SIZE;
					}
				}
				else
				{
					// Without a full re-layout, the char length already stored at slot +2 (read
					// into bindType) is compared with the batch's char length. If the position's
					// indicator, located through the halves at +5/+6, equals -1 and charLen
					// exceeds 1, the char layout is redone. A stored 20 against a needed 10 keeps
					// 20 and writes it back into currentBatchCharLens. A stored 10 against a
					// needed 30 writes 30 and sets preparedCharBinds, after which every later
					// position takes the else branch.
					for (int i = 0; i < this.numberOfBindPositions; i++)
					{
						int charLenSlot = j + 2;
						int charLen = this.currentBatchCharLens[i];
						int bindType = this.bindIndicators[charLenSlot];

						int indicatorSlot = (this.bindIndicators[j + 5] << 16) + (this.bindIndicators[j + 6] & 0xffff);
						bool indEql0 = (this.bindIndicators[indicatorSlot] == ((short)(-1)));

						if (indEql0 && charLen > 1)
						{
							this.preparedCharBinds = true;
						}

						if (bindType >= charLen && !(this.preparedCharBinds))
						{
							this.currentBatchCharLens[i] = bindType;
							chars += bindType;
						}
						else
						{
							this.bindIndicators[charLenSlot] = (short)charLen;
							chars += charLen;
							this.preparedCharBinds = true;
						}
						j += BIND_METADATA_PER_POSITION_SIZE;
					}
				}

				// Now we move forward sub-range pointers
				if (this.preparedCharBinds)
				{
					// In this class initializeBindSubRanges zeroes both sub-range starts; the
					// buffer offsets are added back below.
					initializeBindSubRanges(numBoundRows, bufferCapacity);
				}

				if (this.preparedAllBinds)
				{
					// Bytes needed are the per-row byte total times the capacity, plus the
					// sub-range start. For example, lengths of 22 and 8 with capacity 25 give 750
					// bytes past the start.
					bytes = bindByteSubRange + bytes * bufferCapacity;

					// Regrow the byte[] buffer if we must.
					if (this.lastBoundNeeded || bytes > this.totalBindByteLength)
					{
						this.bindByteOffset = 0;
						this.bindBytes = new byte[bytes];
						this.totalBindByteLength = bytes;
					}

					this.bindBufferCapacity = bufferCapacity;
					// The capacity is stored as two halves in slots +1 and +2.
					this.bindIndicators[bindIndicatorSubRange + 1] = (short)(((int)((uint)(this.bindBufferCapacity & unchecked((int)0xffff0000))) >> 16));
					this.bindIndicators[bindIndicatorSubRange + 2] = (short)((this.bindBufferCapacity & 0xffff));
				}

				if (this.preparedCharBinds)
				{
					// bindBufferCapacity equals bufferCapacity here: either it was just set above,
					// or the capacity did not grow.
					int chBytes = bindCharSubRange + chars * this.bindBufferCapacity;

					// Regrow the char[] buffer if we must.
					if (this.lastBoundNeeded || chBytes > this.totalBindCharLength)
					{
						this.bindCharOffset = 0;
						this.bindChars = new char[chBytes];
						this.totalBindCharLength = chBytes;
					}

					// After a regrow the offsets are 0, so the sub-ranges start at the beginning
					// of the new buffers.
					bindByteSubRange += this.bindByteOffset;
					bindCharSubRange += this.bindCharOffset;
				}

				// We recalculate all the starting addresses from the beginning.

				int byteOffset = this.bindByteSubRange;
				int charOffset = this.bindCharSubRange;
				int indicatorIndex = this.indicatorsOffset;
				int lengthIndex = this.valueLengthsOffset;

				j = p2fb;

				if (this.preparedCharBinds)
				{
                    if (this.currentBatchBindAccessors == null)
                    {
                        for (int i = 0; i < this.numberOfBindPositions; i++)
                        {
                            int bl = this.bindIndicators[j + 1];
                            int cl = this.currentBatchCharLens[i];
                            // A position with char length 0 lives in the byte buffer, so its data
                            // offset is byteOffset; otherwise it is charOffset. The offset is
                            // stored as halves in slots +3 and +4. Each column spans its length
                            // times the capacity; for example, a byte length of 22 with capacity
                            // 25 moves the next column 550 bytes on.
                            int intCL = (cl == 0) ? byteOffset : charOffset;
                            this.bindIndicators[j + 3] = (short)((int)((uint)intCL >> 16));
                            this.bindIndicators[j + 4] = (short)((intCL & 0xffff));
                            byteOffset += bl * bufferCapacity;
                            charOffset += cl * bufferCapacity;
                            j += BIND_METADATA_PER_POSITION_SIZE;
                        }
                    }
                    else
                    {
                        // This pass also points each accessor at its column, its length and
                        // indicator indexes, and the shared buffers, so out values are read in
                        // place. Indicator and length indexes step by numberOfBindRowsAllocated
                        // per position.
                        for (int i = 0; i < this.numberOfBindPositions; i++)
                        {
                            int bl = this.bindIndicators[j + 1];
                            int cl = this.currentBatchCharLens[i];
                            int intCL = (cl == 0) ? byteOffset : charOffset;

                            this.bindIndicators[j + 3] = (short)((int)((uint)intCL >> 16));
                            this.bindIndicators[j + 4] = (short)((intCL & 0xffff));

                            Accessor currentBatchAccessor = this.currentBatchBindAccessors[i];
                            if (currentBatchAccessor != null)
                            {
                                if (cl > 0)
                                {
                                    currentBatchAccessor.columnIndex = charOffset;
                                    currentBatchAccessor.charLength = cl;
                                }
                                else
                                {
                                    currentBatchAccessor.columnIndex = byteOffset;
                                    currentBatchAccessor.byteLength = bl;
                                }
                                currentBatchAccessor.lengthIndex = lengthIndex;
                                currentBatchAccessor.indicatorIndex = indicatorIndex;
                                currentBatchAccessor.rowSpaceByte = this.bindBytes;
                                currentBatchAccessor.rowSpaceChar = this.bindChars;
                                currentBatchAccessor.rowSpaceIndicator = this.bindIndicators;

                                if (currentBatchAccessor.defineType == 109 ||
                                    currentBatchAccessor.defineType == 111)
                                {
                                    // setOffsets receives the capacity only for define types 109
                                    // and 111.
                                    currentBatchAccessor.setOffsets(bufferCapacity);
                                }
                            }

                            byteOffset += bl * bufferCapacity;
                            charOffset += cl * bufferCapacity;
                            indicatorIndex += this.numberOfBindRowsAllocated;
                            lengthIndex += this.numberOfBindRowsAllocated;
                            j += BIND_METADATA_PER_POSITION_SIZE;
                        }
                    }

					// We reset the addresses more or less the same way.
					byteOffset = this.bindByteSubRange;
					charOffset = this.bindCharSubRange;
					indicatorIndex = this.indicatorsOffset;
					lengthIndex = this.valueLengthsOffset;
					j = p2fb;
				}

				// numExtra is the count of unused rows at the end of each column, skipped after
				// each position. For example, capacity 25 with 20 rows leaves 5 extra, so a byte
				// length of 22 skips 110 bytes.
				int numExtra = bufferCapacity - this.numberOfBoundRows;
				int lastNewBoundRow = this.numberOfBoundRows - 1;
				// iAssumeAll is the absolute index of the batch's last row. For example, pos 4
				// with 3 rows gives 6.
				int iAssumeAll = lastNewBoundRow + pos;
				
				// The last row's binders are captured before the bind loop clears their slots.
				Binder[] bindersForPrevRow = this.binders[iAssumeAll];

				// Also save the otypes and typeBytes for the last bound row
				if (this.parameterOtype != null)
				{
					Array.Copy(this.parameterDatum[iAssumeAll], 0, this.lastBoundTypeBytes, 0, this.numberOfBindPositions);
					Array.Copy(this.parameterOtype[iAssumeAll], 0, this.lastBoundTypeOtypes, 0, this.numberOfBindPositions);
				}

				if (this.hasIbtBind)
				{
					processPlsqlIndexTabBinds(pos);
				}

				if (this.returnParamAccessors != null)
				{
					processDmlReturningBind();
				}

				// needReBindBinders is 0 only when sqlKind is 1 or 4 and currentRowBindAccessors
				// is set; it reaches each bind call as a bool.
				int needReBindBinders = (sqlKind == 1 || sqlKind == 4) && (this.currentRowBindAccessors != null)? (0) : (1);

                for (int i = 0; i < this.numberOfBindPositions; i++)
				{
					int bl = this.bindIndicators[j + 1];
					int cl = this.currentBatchCharLens[i];

					this.lastBinders[i] = bindersForPrevRow[i];
					this.lastBoundByteLens[i] = bl;

                    // Rows pos to pos+numberOfBoundRows-1 are written consecutively within the
                    // column. k is the row within the batch, used for the length and indicator
                    // slots, and kk is the absolute row. Each slot is cleared after its bind.
                    for (int k = 0; k < this.numberOfBoundRows; k++)
					{
						int kk = pos + k;

						this.binders[kk][i].bind(this, i, k, kk, this.bindBytes, this.bindChars, this.bindIndicators, bl, cl, byteOffset, charOffset, lengthIndex + k, indicatorIndex + k, needReBindBinders != 0);
						this.binders[kk][i] = null;
						byteOffset += bl;
						charOffset += cl;
					}

					// After the loop the offsets point one row past the last row, so subtracting
					// one length gives the last row's offsets. The last row's indicator and length
					// are read from bindIndicators.
					this.lastBoundByteOffsets[i] = byteOffset - bl;
					this.lastBoundCharOffsets[i] = charOffset - cl;
					this.lastBoundInds[i] = this.bindIndicators[indicatorIndex + lastNewBoundRow];
					this.lastBoundLens[i] = this.bindIndicators[lengthIndex + lastNewBoundRow];
					// This array becomes currentBatchCharLens after the swap below, so it starts
					// the next batch at zero.
					this.lastBoundCharLens[i] = 0;

					// The unused rows of the column are skipped so that the next position starts
					// at its own column.
					byteOffset += numExtra * bl;
					charOffset += numExtra * cl;
					indicatorIndex += this.numberOfBindRowsAllocated;
					lengthIndex += this.numberOfBindRowsAllocated;
					j += BIND_METADATA_PER_POSITION_SIZE;
				}

				// Finally, save away a few pointers to the buffers for the most recent rows
				this.lastBoundBytes = this.bindBytes;
				this.lastBoundByteOffset = this.bindByteOffset;
				this.lastBoundChars = this.bindChars;
				this.lastBoundCharOffset = this.bindCharOffset;
				// The arrays are swapped rather than copied: this batch's char lengths become
				// lastBoundCharLens, and the zeroed array is reused for the next batch.
				int[] tmpCharLens = this.currentBatchCharLens;
				this.currentBatchCharLens = this.lastBoundCharLens;
				this.lastBoundCharLens = tmpCharLens;
				// Clearing this stops the next call from forcing a buffer replacement unless the
				// flag is set again.
				this.lastBoundNeeded = false;

				// Preambles are prepared last, once every buffer, offset and metadata slot is
				// final.
				prepareBindPreambles(numBoundRows, bufferCapacity);
			}
			catch (System.NullReferenceException)
			{
				DatabaseError.throwSqlException(89);
			}
			catch (java.lang.NullPointerException)
			{
				DatabaseError.throwSqlException(89);
			}
		}

		/// <summary>
		/// Sets both sub-range starts to 0; setupBindBuffers then adds bindByteOffset and
		/// bindCharOffset to them.
		/// </summary>
		internal virtual void initializeBindSubRanges(int numBoundRows, int bufferCapacity)
		{
            bindByteSubRange = 0;
            bindCharSubRange = 0;
        }
    }
}
