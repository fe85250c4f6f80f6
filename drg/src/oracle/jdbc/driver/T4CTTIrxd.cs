/*
 * Reads and writes row data through the marshaling engine. On input, a column bit vector records
 * which columns carry data in the current row; unmarshalBVC reads it from the wire and
 * readBitVector from a byte array. unmarshal then has each accessor either read its column or copy
 * its previous row when the bit is clear. On output, marshal walks a packed short array of bind
 * descriptors and writes each column in order. Columns with code 8 or 24, or with a large types2
 * width, are held back and written after all the others, and the held-back index list is handed
 * back through colWCount and changed_lengthS. setNumberOfColumns must run before either vector
 * method, since it allocates bvcColSent.
 */
using System;
using java = global::java;

namespace oracle.jdbc.driver
{
	
	internal sealed class T4CTTIrxd:T4CTTIMsg
	{
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;
		public const bool TRACE = false;
		new public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";
		
		/// <summary>
		/// Scratch buffer for stream chunks, allocated at 64 bytes on the first stream and then
		/// reused.
		/// </summary>
		internal byte[] buffer;
		/// <summary>
		/// Grows to the largest char-packed value seen, and is dropped after use once it passes
		/// 4000 bytes.
		/// </summary>
		internal byte[] bufferCHAR;
		/// <summary>
		/// Bit i set means the column with physical index i has data in the current row.
		/// </summary>
		internal java.util.BitSet bvcColSent;
		internal int nbOfColumns;
		
		/// <summary>
		/// When false, unmarshal has every accessor read its column, whatever the vector holds.
		/// </summary>
		internal bool bvcFound;
		internal static readonly byte[] NO_BYTES;
		
		/// <summary>
		/// True until some accessor has read a column in the current pass.
		/// </summary>
		internal bool isFirstCol;
		
		public static void  ecn()
		{
		}
		
		/// <summary>
		/// Starts with no vector and no columns.
		/// </summary>
		internal T4CTTIrxd(T4CMAREngine param):base((byte) 7)
		{
			
			bvcColSent = null;
			nbOfColumns = 0;
			bvcFound = false;

            this.setMarshalingEngine(param);

			this.isFirstCol = true;
		}
		
		internal void  init()
		{
			this.isFirstCol = true;
		}
		
		/// <summary>
		/// A fresh bit set replaces any vector read for an earlier column count.
		/// </summary>
		internal void  setNumberOfColumns(int param)
		{
			nbOfColumns = param;
			bvcFound = false;
			bvcColSent = new java.util.BitSet(nbOfColumns);
		}
		
		/// <summary>
		/// param is the expected number of set bits, and any mismatch raises an SQL exception. Bit
		/// j of byte k marks column k * 8 + j.
		/// </summary>
		internal void  unmarshalBVC(int param)
		{
			int count = 0;
			// Old bits are cleared so columns not marked in this vector read as unsent.
			for (int i = 0; i < bvcColSent.length(); i++)
				bvcColSent.clear(i);
			int rank = nbOfColumns / 8;
			int high = nbOfColumns;
			int low = 8;
			int remainder;
			if (low == -1)
				remainder = 0;
			else
				remainder = high % low;
			// Rounds up to whole bytes; for example, 10 columns give rank 1 and remainder 2, so 2
			// bytes are read.
			int nb1 = rank + ((remainder == 0)?0:1);
			for (int i1 = 0; i1 < nb1; i1++)
			{
				sbyte c = (sbyte) (meg.unmarshalUB1() & 0xFF);
				for (int j = 0; j < 8; j++)
				{
					if ((c & (1 << j)) != 0)
					{
						bvcColSent.set((i1 * 8) + j);
						count++;
					}
				}
			}
			if (count != param)
				DatabaseError.throwSqlException(- 1, "INTERNAL ERROR: oracle.jdbc.driver.T4CTTIrxd.unmarshalBVC: bits missing in vector");
			bvcFound = true;
		}
		
		internal bool unmarshal(Accessor[] accessors, int length)
		{
			return unmarshal(accessors, 0, length);
		}
		
		/// <summary>
		/// Returns true as soon as an accessor's unmarshalOneRow does, leaving later accessors
		/// unread and bvcFound still set. After a full pass it clears bvcFound, so the next row
		/// needs a new vector.
		/// </summary>
		internal bool unmarshal(Accessor[] accessors, int startAt, int maxacc)
		{
			
			if (startAt == 0)
				isFirstCol = true;
			
			int i;
			for (i = startAt; i < maxacc && i < accessors.Length; i++)
			{
				if (accessors[i] == null)
				{
				}
				else
				{
					// Indexes are assigned the first time an accessor lacks one. Each non-null
					// accessor in range gets a running count that advances only past accessors
					// that are not useless; for example, A, useless B and C get 0, 1 and 1.
					if (accessors[i].physicalColumnIndex < 0)
					{
						int colIndex = 0;


						for (int j = 0; j < maxacc && j < accessors.Length; j ++)
						{
							if (accessors[j] != null)
							{
								accessors[j].physicalColumnIndex = colIndex;
								
								if (!accessors[j].isUseLess)
									colIndex++;
							}
						}

					}
				    
					
					if (bvcFound && !accessors[i].isUseLess)
					{
						// A clear bit means no value was sent for this row, so the accessor copies
						// its previous row instead.
						if (bvcColSent.get(accessors[i].physicalColumnIndex))
						{
							if (accessors[i].unmarshalOneRow())
								return true;
							isFirstCol = false;
						}
						else
							accessors[i].copyRow();
					}
					else
					{
						if (accessors[i].unmarshalOneRow())
							return true;
						isFirstCol = false;
					}
				}
			}
			bvcFound = false;
			return false;
		}
		
		/// <summary>
		/// The layout in types starts with the column count at types[numbind], followed by ten
		/// shorts per column from numbind + 5. These hold the code, offset and size fields, and
		/// 32-bit positions split into high and low shorts. Data is taken for row numrows.
		/// </summary>
		internal void  marshal(byte[] sqlBytes1, char[] sqlBytes2, short[] types, int numbind, byte[] javaBytes, DBConversion conversion, java.io.InputStream[] paramStreams, byte[][] paramDatum, oracle.jdbc.oracore.OracleTypeADT[] param_otype, byte[] indicator_values, char[] char_values, short[] indicator_values2, byte[] formOfUseValues, int numrows, int[] types2, bool forceZeroCharFormWithPieces, int[] colWidths, int[] colWCount, int[][] changed_lengthS)
		{
			// When this is 1, a types2 width above 4000 no longer holds a column back.
			int offsetcharzero = forceZeroCharFormWithPieces ? 1 : 0;
			
			this.marshalTTCcode();

			// give the number of columns to marshal
			int nbcol = types[numbind + 0] & 0xffff;
			
			int pieceIndex = 0;
			// Columns already listed by the caller are skipped in this pass. pieceIndex matches
			// them only when they are listed in ascending column order.
			int currentCounter = colWCount[0];
			// the indexes of the columns that are sent in pieces after the others
			int[] tmpcolWidths = changed_lengthS[0];
			int wideCharIndex = 0;
			int diffCurAndFormOfUse;

			for (int colIndex = 0; colIndex < nbcol; colIndex++)
			{
				
				// columns already in the pieces array are sent after the others
				if (pieceIndex < currentCounter && tmpcolWidths[pieceIndex] == colIndex)
				{
					pieceIndex++;
					continue;
				}
				
				diffCurAndFormOfUse = 0;

				int code_pos = numbind + 5 + (colIndex * 10);
				int code = types[code_pos + 0] & 0xffff;
				
				// skip this column if it was not flagged as sent
				if (formOfUseValues != null && ((sbyte) formOfUseValues[colIndex] & 32) == 0)
				{
					if (code == 998)
						wideCharIndex++;
					continue;
				}
			    

				// For example, a high short of 1, a low short of 2 and numrows 3 give 65536 + 2 +
				// 3 = 65541.
				int len_pos = ((types[code_pos + 7] & 0xffff) << 16) + (types[code_pos + 8] & 0xffff) + numrows;
				int val_pos = ((types[code_pos + 5] & 0xffff) << 16) + (types[code_pos + 6] & 0xffff) + numrows;
                
				int length = types[len_pos] & 0xffff;
				int value = types[val_pos];
				if (code == 116)
				{
					meg.marshalUB1(1);
					meg.marshalUB1(0);
					continue;
				}
				
				if (code == 994)
				{
					value = -1;
					// colWidths holds three ints per column after three leading ones. An entry of
					// 109 makes this column use the empty-DALC null form below, since value is
					// forced to -1.
					int tmpx = colWidths[3 + (colIndex * 3) + 0];
					if (tmpx == 109)
						diffCurAndFormOfUse = 1;
				}
				else if (code == 8 || code == 24 || (offsetcharzero == 0 && types2 != null && types2.Length > colIndex && types2[colIndex] > 4000))
				{
					// remember the column, its data is sent in pieces after the others
					if (currentCounter >= tmpcolWidths.Length)
					{
						// Doubles the list when it is full; for example, 4 slots holding 4 entries
						// grow to 8.
						int[] grown = new int[tmpcolWidths.Length << 1];
						Array.Copy(tmpcolWidths, 0, grown, 0, tmpcolWidths.Length);
						tmpcolWidths = grown;
					}
					tmpcolWidths[currentCounter] = colIndex;
					currentCounter++;
					continue;
				}
				
				// A value of -1 marks a null, and how the null is written depends on the code.
				if (value == -1)
				{
					if (code == 109 || diffCurAndFormOfUse != 0)
					{
						// null value
						meg.marshalDALC(NO_BYTES);
						meg.marshalDALC(NO_BYTES);
						meg.marshalDALC(NO_BYTES);
						meg.marshalUB2(0);
						meg.marshalUB4(0);
						meg.marshalUB2(1);
						continue;
					}
					if (code == 998)
					{
						wideCharIndex++;
						meg.marshalUB4(0);
						continue;
					}
					if (code == 112 || code == 113 || code == 114)
					{
						meg.marshalUB4(0);
						continue;
					}
					if (code != 8 && code != 24)
					{
						meg.marshalUB1(0);
						continue;
					}
				}
				if (code == 998)
				{
					// Each 998 column owns eight shorts in indicator_values2, starting at index 6.
					// The element count and base position are 28-bit numbers built from a high
					// short masked to 12 bits and a low short.
					int wide_pos = 6 + (wideCharIndex * 8);
					int wcount = (indicator_values2[wide_pos + 4] & 0xffff) << 16 & 0x0fff0000 | indicator_values2[wide_pos + 5] & 0xffff;
					int base_pos = ((indicator_values2[wide_pos + 6] & 0xffff) << 16 & 0x0fff0000) | (indicator_values2[wide_pos + 7] & 0xffff);
					int blen = indicator_values2[wide_pos + 0] & 0xffff;
					int size = indicator_values2[wide_pos + 1] & 0xffff;
					
					meg.marshalUB4(wcount);

					// Elements sit size apart from base_pos. With blen 9, the first char of an
					// element is halved to get its char count before conversion. Otherwise the
					// first byte in indicator_values is the length, and a length below 1 is
					// written as a single 0.
					for (int r = 0; r < wcount; r++)
					{
						int wscratch = base_pos + (r * size);
						if (blen == 9)
						{
							int len = (char_values[wscratch] / 2);
							int cvLen = conversion.javaCharsToCHARBytes(char_values, wscratch + 1, javaBytes, 0, len);
							meg.marshalCLR(javaBytes, cvLen);
						}
						else
						{
							length = (sbyte) indicator_values[wscratch];
							if (length < 1)
							{
								meg.marshalUB1(0);
							}
							else
							{
								meg.marshalCLR(indicator_values, wscratch + 1, length);
							}
						}
					}
					
					wideCharIndex++;
					continue;
				}
				// A nonzero offset_pos means the data sits in sqlBytes1 with offset_pos as the row
				// stride. Otherwise it sits in sqlBytes2 with the size field as the stride.
				int offset_pos = types[code_pos + 1] & 0xffff;
				if (offset_pos != 0)
				{
					int offset = ((types[code_pos + 3] & 0xffff) << 16) + (types[code_pos + 4] & 0xffff) + (offset_pos * numrows);
					// Code 6 drops one leading byte, code 9 drops two, and codes 112 to 114 write
					// the length as UB4 ahead of the data.
					if (code == 6)
					{
						offset++;
						length += -1;
					}
					else if (code == 9)
					{
						offset += 2;
						length -= 2;
					}
					else if (code == 114 || code == 113 || code == 112)
					{
						meg.marshalUB4(length);
					}
					if (code == 109 || code == 111)
					{
						// Codes 109 and 111 take their bytes from paramDatum. For 109 they are
						// preceded by the same header as its null form, but carrying the real
						// length.
						if (paramDatum == null)
							DatabaseError.throwSqlException(- 1, "INTERNAL ERROR: oracle.jdbc.driver.T4CTTIrxd.marshal: parameterDatum is null");
						byte[] temp_datum = paramDatum[colIndex];
						length = (temp_datum != null)?temp_datum.Length:0;
                        
						if (code == 109)
						{
							meg.marshalDALC(NO_BYTES);
							meg.marshalDALC(NO_BYTES);
							meg.marshalDALC(NO_BYTES);
							meg.marshalUB2(0);
							meg.marshalUB4(length);
							meg.marshalUB2(1);
						}
						
						if (length > 0)
							meg.marshalCLR(temp_datum, 0, length);
					}
					else if (code == 104)
					{
						offset += 2;
						// The 18 bytes after the 2-byte skip yield four parts. If all four are
						// zero, a single 0 byte is written; otherwise type 14 is written, then the
						// parts with block 0.
						long[] temp1 = T4CRowidAccessor.stringToRowid(sqlBytes1, offset, 18);
						int type = 14;
						long rba = temp1[0];
						int partition = (int) temp1[1];
						int block = 0;
						long slot = temp1[2];
						int file = (int) temp1[3];
						if (rba == 0 && partition == 0 && slot == 0 && file == 0)
							meg.marshalUB1(0);
						else
						{
							meg.marshalUB1((short) type);
							meg.marshalUB4(rba);
							meg.marshalUB2(partition);
							meg.marshalUB1((short) block);
							meg.marshalUB4(slot);
							meg.marshalUB2(file);
						}
					}
					else if (length < 1)
					{
						// datum has a null value
						meg.marshalUB1(0);
					}
					else
					{
						meg.marshalCLR(sqlBytes1, offset, length);
					}
				}
				else
				{
					int char_form = types[code_pos + 9] & 0xffff;
					int size = types[code_pos + 2] & 0xffff;
					// The added 1 skips the first char of the slot, which code 996 reads as its
					// byte length.
					int offset = ((types[code_pos + 3] & 0xffff) << 16) + (types[code_pos + 4] & 0xffff) + (size * numrows);
					offset += 1;
					if (code == 996)
					{
						// Each char holds two bytes, high half first. For example, mylen 3 over
						// chars c0 and c1 yields the bytes hi(c0), lo(c0) and hi(c1).
						int mylen = (sqlBytes2[offset - 1]);
						if (bufferCHAR == null || bufferCHAR.Length < mylen)
						{
							bufferCHAR = new byte[mylen];
						}
						for (int i = 0; i < mylen; i++)
						{
							bufferCHAR[i] = (byte) (((sqlBytes2[offset + i / 2] & 0xff00) >> 8) & 0xff);
							if (i < mylen - 1)
							{
								bufferCHAR[i + 1] = (byte) (sqlBytes2[offset + (i / 2)] & 0x00ff);
								i++;
							}
						}
						meg.marshalCLR(bufferCHAR, mylen);
						// release memory if too big
						if (bufferCHAR.Length > 4000)
						{
							bufferCHAR = null;
						}
						
					}
					else
					{
						// Code 96 halves length and steps back over the first char, while other
						// codes subtract 2 first; for example, a length of 10 gives 4 chars. A
						// char_form of 2 selects NCHAR conversion, and anything else selects CHAR.
						if (code == 96)
						{
							length /= 2;
							offset += -1;
						}
						else
						{
							length = (length - 2) / 2;
						}
						int tmpsize;
						if (char_form == 2)
							tmpsize = conversion.javaCharsToNCHARBytes(sqlBytes2, offset, javaBytes, 0, length);
						else
							tmpsize = conversion.javaCharsToCHARBytes(sqlBytes2, offset, javaBytes, 0, length);
						meg.marshalCLR(javaBytes, tmpsize);
					}
				}
			}

			// send the columns whose data goes in pieces after all the others
			if (currentCounter > 0)
			{
				// Held-back columns are written in list order, with a null written as a single 0
				// byte.
				for (int j = 0; j < currentCounter; j++)
				{
				    int origTypeIndex = tmpcolWidths[j];
					
					int code_pos = numbind + 5 + (origTypeIndex * 10);
					int code = types[code_pos + 0] & 0xffff;
					
					int length_pos = ((types[code_pos + 7] & 0xffff) << 16) + (types[code_pos + 8] & 0xffff) + numrows;
					int value_pos = ((types[code_pos + 5] & 0xffff) << 16) + (types[code_pos + 6] & 0xffff) + numrows;
					
					int value = types[value_pos];
					int length = types[length_pos] & 0xffff;
					int offset = ((types[code_pos + 3] & 0xffff) << 16) + (types[code_pos + 4] & 0xffff) + (types[code_pos + 2] & 0xffff) * numrows + 1;
					if (value == -1)
					{
						meg.marshalUB1(0);
					}
					else if (code == 996)
					{
						int mylen = sqlBytes2[offset - 1];
						if (bufferCHAR == null || bufferCHAR.Length < mylen)
						{
							bufferCHAR = new byte[mylen];
						}
						for (int i = 0; i < mylen; i++)
						{
							bufferCHAR[i] = (byte) (((sqlBytes2[offset + i / 2] & 0xff00) >> 8) & 0xff);
							if (i < mylen - 1)
							{
								bufferCHAR[i + 1] = (byte) (sqlBytes2[offset + (i / 2)] & 0x00ff);
								i++;
							}
						}
						meg.marshalCLR(bufferCHAR, mylen);
						// release memory if too big
						if (bufferCHAR.Length > 4000)
						{
							bufferCHAR = null;
						}	
					}
					else if (code == 8 || code == 24)
					{
						// A stream is written as 254, then chunks of up to 64 bytes each preceded
						// by its length byte, then a 0 byte. A chunk shorter than 64 bytes ends
						// the loop, as does meg.sentCancel. A missing stream writes nothing.
						if (paramStreams != null)
						{
							java.io.InputStream stream = paramStreams[origTypeIndex];
							if (stream != null)
							{
								int chunkSize = 64;
								if (buffer == null)
								{
									buffer = new byte[chunkSize];
								}
								meg.marshalUB1(254);
								bool lastChunk = false;
								while (!lastChunk && !meg.sentCancel)
								{
									int read = stream.read(buffer, 0, chunkSize);
									if (read < chunkSize)
										lastChunk = true;
									if (read > 0)
									{
										meg.marshalUB1((short) (read & 0xff));
										meg.marshalB1Array(buffer, 0, read);
									}
								}
								meg.marshalSB1(0);
							}
						}
					}
					else
					{
						if (code == 96)
						{
							length /= 2;
						    offset += - 1;
						}
						else
						{
							length = (length - 2) / 2;
						}
						int char_form = types[code_pos + 9] & 0xffff;
						int tmpsize;
						if (char_form == 2)
							tmpsize = conversion.javaCharsToNCHARBytes(sqlBytes2, offset, javaBytes, 0, length);
						else
							tmpsize = conversion.javaCharsToCHARBytes(sqlBytes2, offset, javaBytes, 0, length);
						
						meg.marshalCLR(javaBytes, tmpsize);
					}
				}
			}
			
			// Writing these back lets the caller see the grown array and the new entries.
			colWCount[0] = currentCounter;
			changed_lengthS[0] = tmpcolWidths;
		}
		
		/// <summary>
		/// A null or empty array turns the vector off, so every column is read. Otherwise bit j of
		/// byte i marks column i * 8 + j, without the count check that unmarshalBVC makes.
		/// </summary>
		internal void  readBitVector(byte[] binreps)
		{
			int i, j;
			for (i = 0; i < bvcColSent.length(); i++)
			{
				bvcColSent.clear(i);
			}
			
			if (binreps == null || binreps.Length == 0)
				bvcFound = false;
			else
			{
				for (i = 0; i < binreps.Length; i++)
				{
					sbyte tmp = (sbyte) binreps[i];
					for (j = 0; j < 8; j++)
					{
						if ((tmp & (1 << j)) != 0)
							bvcColSent.set((i * 8) + j);
					}
				}
				bvcFound = true;
			}
		}
		
		internal bool unmarshal(Accessor[] accessors, int startAt, int maxacc, int reason)
		{
			return false;
		}
		static T4CTTIrxd()
		{
			// Shared empty array used for the zero-length DALC fields of null values.
			NO_BYTES = new byte[0];
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
