/*
 * Presents a CLOB's characters as a java.io.Reader, fetching them one chunk at a time into buf.
 * needChars refills buf from the 1-based lobOffset whenever pos has reached count. read then
 * copies characters out through writeChars until the request is filled or nothing more can be
 * fetched. mark relies on lobOffset - count + pos being the LOB position of the next unread
 * character, and reset and skip move lobOffset and empty the buffer rather than re-read it. read,
 * ready, reset and skip go through ensureOpen, which reports a closed reader as the SQLException
 * from DatabaseError converted by SQLToIOException.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using IKVM.Runtime;
	using java.io;
	using java.lang;
	using IOException = java.io.IOException;
	using oracle.sql;
	using SQLException = java.sql.SQLException;
	
	public class OracleClobReader:Reader
	{
		internal CLOB clob;
		internal DBConversion dbConversion;
		/// <summary>
		/// 1-based LOB position of the first character not yet fetched into buf. Each refill
		/// advances it by the number of characters fetched.
		/// </summary>
		internal long lobOffset;
		/// <summary>
		/// LOB position saved by mark, or -1 when no mark is set. reset refuses to run while it is
		/// negative.
		/// </summary>
		internal long markedChar;
		internal char[] buf;
		/// <summary>
		/// Next index to hand out from buf. Unread buffered data is buf[pos..count).
		/// </summary>
		internal int pos;
		internal int count;
		internal int chunkSize;
		internal bool isClosed;
		/// <summary>
		/// Set once a fetch returns fewer than chunkSize characters. reset clears it so reading can
		/// resume from the mark.
		/// </summary>
		internal bool endOfStream;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_;

		public OracleClobReader(CLOB clob, int i) : this(clob, i, 1)
		{
		}

        /// <summary>
        /// i is both the buffer size and the fetch size in characters, and l is the 1-based start
        /// position. A null CLOB, a CLOB without an internal connection, i of zero or less, or l
        /// below 1 throws IllegalArgumentException.
        /// </summary>
        public OracleClobReader(CLOB clob, int i, long l)
        {
            if (null == clob || i <= 0 || null == clob.getInternalConnection() || l < 1)
            {
                System.String s = "Illegal Arguments";
                throw new IllegalArgumentException(s);
            }
            else
            {
                dbConversion = ((PhysicalConnection) clob.getInternalConnection()).conversion;
                this.clob = clob;
                lobOffset = l;
                markedChar = -1;
                buf = new char[i];
                pos = count = 0;
                chunkSize = i;
                isClosed = false;
            }
        }

		internal virtual void  ensureOpen()
		{
			try
			{
			    if (isClosed)
			    {
			        DatabaseError.throwSqlException(57, (object) null);
			    }
			}
			catch (SQLException e)
			{
				DatabaseError.SQLToIOException(e);
			}
		}

		/// <summary>
		/// Returns true when buf holds unread characters, refilling it first if it is drained. With
		/// chunkSize 100 and 250 characters left, fetches return 100, 100 and 50. The 50 sets
		/// endOfStream, so the next drained call returns false without asking the LOB again.
		/// </summary>
		protected internal virtual bool needChars()
		{
			this.ensureOpen();
			if (pos >= count)
			{
				if (!endOfStream)
				{
					try
					{
						count = clob.getChars(lobOffset, chunkSize, buf);
						if (count < chunkSize)
						{
							endOfStream = true;
						}

						if (count > 0)
						{
							pos = 0;
							lobOffset += count;
							return true;
						}
					}
					catch (SQLException e)
					{
						DatabaseError.SQLToIOException(e);
					}
				}
				return false;
			}
			return true;
		}

        /// <summary>
        /// Copies at most i2 characters, further limited to those left between pos and count, and
        /// returns how many were copied.
        /// </summary>
        protected internal virtual int writeChars(char[] charr, int i1, int i2)
        {
            int i3 = java.lang.Math.min(i2, count - pos);
            ByteCodeHelper.arraycopy_primitive_2(buf, pos, charr, i1, i3);
            pos += i3;
            return i3;
        }

		public OracleClobReader(CLOB clob) : this(clob, ((PhysicalConnection) clob.getInternalConnection()).getDefaultStreamChunkSize() / 3)
		{
		}

		/// <summary>
		/// Returns -1 only when the first needChars call finds nothing. Otherwise it returns the
		/// number of characters copied, which can be fewer than requested near the end of the LOB.
		/// </summary>
		public override int read(char[] charr, int i1, int i2)
		{
			this.ensureOpen();
			if (!this.needChars())
			{
				return - 1;
			}
			int i = i1;
			// The end index is clamped to the array. For a 10-element charr with i1 2 and i2 20,
			// i3 is 10, so at most 8 characters are copied.
			int i3 = i + java.lang.Math.min(i2, charr.Length - i1);
			i += this.writeChars(charr, i, i3 - i);
			while (true)
			{
				if (i < i3 && this.needChars())
				{
					i += this.writeChars(charr, i, i3 - i);
					continue;
				}
				
				break;
			}
			return i - i1;
		}

		/// <summary>
		/// Reports only whether buffered characters remain. It never fetches, so false does not
		/// mean the LOB is exhausted.
		/// </summary>
		public override bool ready()
		{
			this.ensureOpen();
			return pos < count;
		}

		/// <summary>
		/// Only sets the flag and keeps buf. Later read, ready, reset and skip calls are then
		/// rejected by ensureOpen.
		/// </summary>
		public override void  close()
		{
			isClosed = true;
		}

		public override bool markSupported()
		{
			return true;
		}

		/// <summary>
		/// The read-ahead limit is checked only for its sign, so the mark stays usable however far
		/// the reader moves.
		/// </summary>
		public override void  mark(int i)
		{
			if (i < 0)
			{
				System.String s = "Read-ahead limit < 0";
				throw new IllegalArgumentException(s);
			}
			// After a 100-character fetch starting at 1, lobOffset is 101 and count is 100. With
			// pos 30 the mark is 31.
			markedChar = lobOffset - count + pos;
		}

		public override void  reset()
		{
			this.ensureOpen();
			if (markedChar < 0)
			{
				System.String s = "Mark invalid or stream not marked.";
				throw new java.io.IOException(s);
			}
			// Setting pos to count marks buf as drained, so the next read fetches afresh from the
			// mark. Clearing endOfStream allows that fetch even after the end was seen.
			lobOffset = markedChar;
			pos = count;
			endOfStream = false;
		}

		/// <summary>
		/// Skips within buf when it holds enough characters; otherwise it drains buf and advances
		/// lobOffset, capped at the LOB's end. With 20 buffered, l 50, a length of 100 and
		/// lobOffset 81, 20 come from buf and only 20 of the remaining 30 are possible, so 40 is
		/// returned.
		/// </summary>
		public override long skip(long l)
		{
			this.ensureOpen();
			long l1 = 0;
			if (count - pos >= l)
			{
				pos = (int) (pos + l);
				l1 += l;
			}
			else
			{
				l1 += count - pos;
				pos = count;
				try
				{
					// Number of characters from lobOffset through the end of the 1-based LOB,
					// inclusive.
					long l2 = clob.length() - lobOffset + 1;
					if (l2 >= l - l1)
					{
						lobOffset += l - l1;
						l1 += l - l1;
					}
					else
					{
						lobOffset += l2;
						l1 += l2;
					}
				}
				catch (SQLException e)
				{
					DatabaseError.SQLToIOException(e);
				}
			}
			return l1;
		}
	}
}
