/*
 * Serves bytes from an internal chunk buffer, where pos is the next byte to hand out and count is
 * how many bytes the buffer holds. Refilling is left to subclasses through needBytes, which throws
 * at this level. Public read and skip lock the statement's connection first when a statement is
 * set, then this object, and hand off to private internal routines. Those routines treat a closed
 * or null stream as end of data and move pos toward count to copy or discard bytes. Mark and reset
 * are not supported.
 */
using System;
using System.Runtime.CompilerServices;
using Debug = System.Diagnostics.Debug;
using IKVM.Runtime;

namespace oracle.jdbc.driver
{
	/// <remarks>
	/// The following methods contain code to implement a BufferedInputStream.
	/// </remarks>
	public class OracleBufferedStream : java.io.InputStream
	{
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override void close()
		{
			closed = true;
		}
		
		private int readInternal()
		{
			if (closed || this.isNull())
			{

				return -1;
			}
			else
			{

				if (this.needBytes())
				{

					// C# bytes are unsigned, so the result is 0 to 255 and cannot be mistaken for
					// the -1 end marker.
					return buf[pos++];
				}
				else
				{

					return - 1;
				}
			}
		}
		
		/// <returns> </returns>
		/// <exception cref="java.io.IOException">
		/// </exception>
		virtual public bool isNull()
		{
			return false;
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		virtual public bool needBytes()
		{
			throw new java.io.IOException("You should not call this method");
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override int read(byte[] barr)
		{
			return read(barr,0,barr.Length);
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override int read(byte[] barr, int i1, int i2)
		{
			if (statement == null)
			{
				lock (this)
				{
					return readInternal(barr,i1,i2);
				}
			}
			else
			{
				// The connection is locked before this stream, the same order used by skip and the
				// single-byte read.
				lock (statement.connection)
				{
					lock (this)
					{
						return readInternal(barr,i1,i2);
					}
				}
			}
		}
		
		private int readInternal(byte[] a, int b, int c)
		{
			int len = b;

			if (closed || this.isNull())
			{

				return -1;
			}
			else
			{
				int p;


				// p is the end index in the caller's array, one past the last slot; e.g. b=4 and
				// c=10 with a 100-byte array gives p=14.
				if (c > a.Length)
				{

					p = len + a.Length;
				}
				else
				{

					p = len + c;
				}

				if (this.needBytes())
				{
					// Copies chunk by chunk until p is reached or needBytes reports no further
					// data; needBytes is expected to refill buf once pos reaches count.
					len += this.writeBytes(a, len, p - len);
					while (true)
					{
						if (len >= p || !(this.needBytes()))
							break;
						len += this.writeBytes(a, len, p - len);
					}
				}
				else
				{

					return - 1;
				}

				// Returns only the bytes copied in this call; e.g. len 14 minus b 4 gives 10.
				return len - b;
			}
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override int available()
		{
			if (closed || this.isNull())
			{

				return 0;
			}
			else
			{

				// Counts only the bytes still in the current buffer, not everything left in the
				// stream.
				return count - pos;
			}
		}

		/// <exception cref="java.io.IOException">
		/// </exception>
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void reset()
		{
			throw new java.io.IOException("mark/reset not supported");
		}


		public override bool markSupported()
		{

			return false;
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		virtual public int writeBytes(byte[] barr, int i1, int i2)
		{
			// Copies the smaller of the request and what is left in the buffer; e.g. count 8, pos
			// 5 and i2 10 copies 3 bytes.
			int num = i2 <= count - pos?i2:count - pos;
            Array.Copy(buf, pos, barr, i1, num);
			pos += num;
            return num;
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public virtual long skip(int i)
		{
			if (statement == null)
			{
				lock (this)
				{
					return skipInternal(i);
				}
			}
			else
			{
				lock (statement.connection)
				{
					lock (this)
					{
						return skipInternal(i);
					}
				}
			}
		}

		/// <exception cref="java.io.IOException">
		/// </exception>
		private int skipInternal(int a)
		{
			int b=0;
			int len=a;

			if (closed || this.isNull())
			{

				return -1;
			}
			else
			{

				if (this.needBytes())
				{
					while (true)
					{
						if (b >= len || !(this.needBytes()))
							break;
						// flushBytes discards bytes by moving pos forward without copying them.
						b += this.flushBytes(len - b);
					}
				}
				else
				{

					return - 1;
				}

				return b;
			}
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		virtual public int flushBytes(int i)
		{
			// Same cap as writeBytes; e.g. count 8, pos 2 and i 10 skips 6 bytes.
			int num = i <= count - pos?i:count - pos;

			pos += num;
			return num;
		}
		
		/// <exception cref="java.io.IOException">
		/// </exception>
		public override int read()
		{
			if (statement == null)
			{
				lock (this)
				{
					return readInternal();
				}
			}
			else
			{
				lock (statement.connection)
				{
					lock (this)
					{
						return readInternal();
					}
				}
			}
		}
		
		[MethodImpl(MethodImplOptions.Synchronized)]
		public override void mark(int i)
		{
		}

		public OracleBufferedStream(int i)
		{
			this.pos = 0;
			this.count = 0;
			this.closed = false;
			this.chunkSize = i;
			// pos and count both start at 0, so the first read finds the buffer empty and calls
			// needBytes.
			this.buf = new byte[i];
		}
		
		public OracleBufferedStream(OracleStatement os, int i):this(i)
		{
			this.statement = os;
		}
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
		
		internal byte[] buf;			// The buffer
		
		/// <summary> THIS RELATES TO CURRENT READING POSITION
		/// AND FOR HOW MUCH IS ALREADY READ FROM THIS CHUNK
		/// </summary>
		internal int pos;				// Marks the next byte to be read.
		
		internal int count;				// The number of buffered bytes. Never
		// larger than buf.length, and never
		// smaller than -1
		
		internal bool closed;
		internal int chunkSize;
		
		internal OracleStatement statement = null;
		
		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
