/*
 * Reads a BLOB or BFILE as a byte stream by fetching up to chunkSize bytes at a time from
 * lobOffset into the inherited buffer. needBytes refills buf once pos reaches count, and after
 * each fetch lobOffset points just past the fetched bytes, using LOB positions that start at 1.
 * mark, reset and skip work by moving lobOffset rather than by seeking in buf. endOfStream is set
 * when a fetch returns fewer bytes than requested and is cleared by reset.
 */
namespace oracle.jdbc.driver
{
	using System;

	public class OracleBlobInputStream : OracleBufferedStream
	{
		public OracleBlobInputStream(oracle.sql.BLOB blob, int i, long l)
		: base(i)
		{
			endOfStream = false;
			// Rejects a null LOB, a chunk size of 0 or less, or a start offset below 1, since LOB
			// positions begin at 1.
			if (blob == null || i <= 0 || l < 1L)
			{
				System.String msg = "Illegal Arguments";
				throw new java.lang.IllegalArgumentException(msg);
			}
			else
			{
				this.lob = blob;
				this.markedByte = -1L;
				this.lobOffset = l;
				return;
			}
		}

		public OracleBlobInputStream(oracle.sql.BFILE bfile, int i, long l)
		: base(i)
		{
			endOfStream = false;
			if (bfile == null || i <= 0 || l < 1L)
			{
				System.String msg = "Illegal Arguments";
				throw new java.lang.IllegalArgumentException(msg);
			}
			else
			{
				this.lob = bfile;
				this.markedByte = -1L;
				this.lobOffset = l;
				return;
			}
		}

		/// <summary>
		/// Reports a closed stream through SQLToIOException, so the caller gets an I/O error rather
		/// than a SQL one.
		/// </summary>
		internal virtual void ensureOpen()
		{
			try
			{
				if (closed)
					DatabaseError.throwSqlException(57, null);
			}
			catch (java.sql.SQLException e)
			{
				DatabaseError.SQLToIOException(e);
			}
		}

		/// <summary>
		/// Uses the connection's default stream chunk size and starts reading at LOB position 1.
		/// </summary>
		public OracleBlobInputStream(oracle.sql.BLOB blob)
		: this(blob, ((PhysicalConnection) blob.getInternalConnection()).getDefaultStreamChunkSize(), 1L)
		{
		}

		public OracleBlobInputStream(oracle.sql.BLOB blob, int i)
		: this(blob, i, 1L)
		{
		}

		public OracleBlobInputStream(oracle.sql.BFILE bfile)
		: this(bfile, ((PhysicalConnection) bfile.getInternalConnection()).getDefaultStreamChunkSize(), 1L)
		{
		}

		public OracleBlobInputStream(oracle.sql.BFILE bfile, int i)
		: this(bfile, i, 1L)
		{
		}

		public override bool needBytes()
		{
			ensureOpen();
			if (pos >= count)
			{
				if (!endOfStream)
				{
					try
					{
						if (this.lob is oracle.sql.BLOB)
						{
							count = ((oracle.sql.BLOB) this.lob).getBytes(lobOffset, chunkSize, buf);
						}
						else
						{
							count = ((oracle.sql.BFILE) this.lob).getBytes(lobOffset, chunkSize, buf);
						}
						// A short fetch means the data is used up, so the next empty buffer
						// returns false without another round trip. For example, with chunkSize
						// 8192 and 100 bytes left, count becomes 100 and endOfStream is set.
						if (count < chunkSize)
							endOfStream = true;
						// A fetch of 0 bytes falls through to return false.
						if (count > 0)
						{
							pos = 0;
							lobOffset += (long) count;
							return true;
						}
					}
					catch (java.sql.SQLException e)
					{
						DatabaseError.SQLToIOException(e);
					}
				}
				return false;
			}
			return true;
		}

		public override bool markSupported()
		{
			return true;
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void mark(int i)
		{
			if (i < 0)
			{
				System.String msg = "Read-ahead limit < 0";
				throw new java.lang.IllegalArgumentException(msg);
			}
			else
			{
				// The mark is the LOB position of the next unread byte. lobOffset sits past the
				// buffer's end, so subtracting count and adding pos gives that position. For
				// example, after fetching 100 bytes from position 101, lobOffset is 201, and with
				// pos 30 the mark is 131. The read-ahead limit is only checked for sign.
				markedByte = lobOffset - (long) count + (long) pos;
				return;
			}
		}

		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void reset()
		{
			ensureOpen();
			if (markedByte < 0L)
			{
				System.String msg = "Mark invalid or stream not marked.";
				throw new java.io.IOException(msg);
			}
			else
			{
				// Setting pos to count discards the buffer, so the next read fetches from the
				// mark. Clearing endOfStream lets that fetch happen.
				lobOffset = markedByte;
				pos = count;
				endOfStream = false;
				return;
			}
		}

		public override long skip(long l)
		{
			ensureOpen();
			long result = 0L;
			// When enough unread bytes are buffered, the skip stays inside buf and no LOB call is
			// made.
			if (count - pos >= l)
			{
				pos = (int) ((long) pos + l);
				result += l;
			}
			else
			{
				// Consumes the rest of the buffer first, then skips the remainder by moving
				// lobOffset.
				result += count - pos;
				pos = count;
				long remaining;
				try
				{
					if (this.lob is oracle.sql.BLOB)
					{
						// Counts the bytes from lobOffset to the end, inclusive. For example, a
						// length of 500 with lobOffset 201 gives 300.
						remaining = ((oracle.sql.BLOB) this.lob).length() - lobOffset + 1;
					}
					else
					{
						remaining = ((oracle.sql.BFILE) this.lob).length() - lobOffset + 1;
					}

					// The skip stops at the LOB's end, so the result can be smaller than l.
					if (remaining >= l - result)
					{
						lobOffset += l - result;
						result += l - result;
					}
					else
					{
						lobOffset += remaining;
						result += remaining;
					}
				}
				catch (java.sql.SQLException e)
				{
					DatabaseError.SQLToIOException(e);
				}
			}
			return result;
		}

		internal long lobOffset;

		internal oracle.sql.Datum lob;

		internal long markedByte;

		internal bool endOfStream;

		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
	}
}
