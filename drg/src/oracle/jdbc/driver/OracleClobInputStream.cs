/*
 * Exposes a CLOB's characters as a byte InputStream, built on the buffered base stream's
 * pos/count/buf cursor. needBytes refills buf one chunk at a time from the CLOB at lobOffset,
 * which always points one character past the chunk currently buffered. mark, reset and skip work
 * on CLOB positions rather than buffer indexes, so they change lobOffset and force a refetch by
 * setting pos equal to count. ensureOpen runs at the start of each reading method and turns the
 * closed-stream SQLException into an IOException.
 */
namespace oracle.jdbc.driver
{
	public class OracleClobInputStream : global::oracle.jdbc.driver.OracleBufferedStream
	{
		/// <summary>
		/// 1-based CLOB position of the next character to fetch; after a refill it sits just past
		/// the chunk held in buf.
		/// </summary>
		protected internal long lobOffset;

		protected internal global::oracle.sql.CLOB clob;

		/// <summary>
		/// 1-based CLOB position saved by mark; -1 means no mark has been set.
		/// </summary>
		protected internal long markedByte;

		/// <summary>
		/// Set once the CLOB returns fewer characters than requested, so needBytes stops asking for
		/// more.
		/// </summary>
		protected internal bool endOfStream;

		/// <summary>
		/// Staging array for getChars; its characters are narrowed into the base class's byte
		/// buffer.
		/// </summary>
		protected internal char[] charBuf;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			20, 233, 69, 140, 176, 103, 103, 104, 103, 108
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public OracleClobInputStream(global::oracle.sql.CLOB clob, int bufferSize, long offset) : base(bufferSize)
		{
			// CLOB positions are 1-based, so an offset of 0 or less is rejected together with a
			// null CLOB or an empty buffer.
			if ((object)clob == null || bufferSize <= 0 || offset < 1L)
			{
				throw new global::java.lang.IllegalArgumentException("Illegal Arguments");
			}
			lobOffset = offset;
			this.clob = clob;
			markedByte = -1L;
			endOfStream = false;
			charBuf = new char[bufferSize];
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			98, 104, 250, 69, 226, 61, 129, 134
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		protected internal virtual void ensureOpen()
		{
			try
			{
				// closed belongs to the base stream; the SQLException raised here is caught just
				// below and converted, so callers see an IOException.
				if (closed)
				{
					global::oracle.jdbc.driver.DatabaseError.throwSqlException(57, (object)null);
				}
			}
			catch (global::java.sql.SQLException e)
			{
				global::oracle.jdbc.driver.DatabaseError.SQLToIOException(e);
			}
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			159, 179, 249, 71
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		public OracleClobInputStream(global::oracle.sql.CLOB clob) : this(clob, ((global::oracle.jdbc.driver.PhysicalConnection
			)(object)clob.getInternalConnection()).getDefaultStreamChunkSize(), 1L)
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.sql.SQLException"
		})]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			4, 234, 69
		})]
		public OracleClobInputStream(global::oracle.sql.CLOB clob, int bufferSize) : this(clob, bufferSize, 1L)
		{
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			48, 134, 145, 203, 191, 4, 107, 49, 166, 110, 135, 137, 103, 148, 251, 70,
			226, 61, 129, 198, 162
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public override bool needBytes()
		{
			ensureOpen();
			// The buffer still has unread bytes, so no fetch is needed and the method returns
			// true.
			if (pos >= count)
			{
				if (!endOfStream)
				{
					try
					{
						// Reads up to chunkSize characters starting at lobOffset; count becomes
						// the number actually returned.
						count = clob.getChars(lobOffset, chunkSize, charBuf);
						for (int index = 0; index < count; index++)
						{
							// The cast keeps only each character's low 8 bits, e.g. 'A' (0x41)
							// becomes byte 0x41.
							buf[index] = (byte)charBuf[index];
						}
						// A short read means the CLOB end has been reached, but the characters
						// just read are still returned.
						if (count < chunkSize)
						{
							endOfStream = true;
						}
						// Zero characters leaves pos at or past count, so the method falls through
						// to return false.
						if (count > 0)
						{
							pos = 0;
							// Example: lobOffset 1 and 10 characters read leaves lobOffset at 11,
							// the next unread position.
							lobOffset += count;
							return true;
						}
					}
					catch (global::java.sql.SQLException e)
					{
						global::oracle.jdbc.driver.DatabaseError.SQLToIOException(e);
					}
				}
				// Reached at end of stream or when the fetch gave nothing.
				return false;
			}
			return true;
		}

		public override bool markSupported()
		{
			return true;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 74, 100, 144, 124
		})]
		public override void mark(int readLimit)
		{
			if (readLimit < 0)
			{
				throw new global::java.lang.IllegalArgumentException("Read-ahead limit < 0");
			}
			// lobOffset minus count is the CLOB position of buf[0], and adding pos gives the next
			// unread character. Example: lobOffset 11, count 10, pos 3 marks position 4. readLimit
			// is only range-checked and does not expire the mark.
			markedByte = lobOffset - count + pos;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining | global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 90, 134, 106, 144, 108, 108, 103
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public override void reset()
		{
			ensureOpen();
			if (markedByte < 0L)
			{
				throw new global::java.io.IOException("Mark invalid or stream not marked.");
			}
			// markedByte is kept, so reset can be repeated to return to the same point.
			lobOffset = markedByte;
			// Treating the buffer as consumed makes the next needBytes fetch from the marked
			// position. Clearing endOfStream allows that fetch even after the end was reached.
			pos = count;
			endOfStream = false;
		}

		[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.LineNumberTableAttribute(new byte[] {
			160, 117, 134, 131, 145, 112, 201, 113, 204, 131, 150, 134, 112, 200, 110,
			246, 70, 226, 61, 129, 198
		})]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public override long skip(long n)
		{
			ensureOpen();
			long skipped = 0L;
			// Enough bytes are already buffered, so only pos moves and the CLOB is not touched.
			if (count - pos >= n)
			{
				pos = (int)(pos + n);
				skipped += n;
			}
			else
			{
				// The buffered remainder counts toward the skip, then the buffer is emptied so the
				// next read refetches at the new lobOffset.
				skipped += count - pos;
				pos = count;
				try
				{
					// Characters from lobOffset to the end, inclusive, because positions are
					// 1-based. Example: length 100 and lobOffset 91 give 10.
					long remaining = clob.length() - lobOffset + 1L;
					if (remaining >= n - skipped)
					{
						lobOffset += n - skipped;
						skipped += n - skipped;
					}
					else
					{
						// The request goes past the end, so lobOffset moves to length + 1 and the
						// return value is smaller than n.
						lobOffset += remaining;
						skipped += remaining;
					}
				}
				catch (global::java.sql.SQLException e)
				{
					global::oracle.jdbc.driver.DatabaseError.SQLToIOException(e);
				}
			}
			return skipped;
		}
	}
}
