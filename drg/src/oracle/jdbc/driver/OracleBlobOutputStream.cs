/*
 * Buffers bytes written to a BLOB and stores them with putBytes starting at lobOffset. lobOffset
 * then advances by the count that putBytes returns. Writes fill buf and flush it once it is full,
 * while flush and close push out any partial buffer. After close, write and flush fail through
 * ensureOpen.
 */
namespace oracle.jdbc.driver
{
	using System;

	public class OracleBlobOutputStream : java.io.OutputStream
	{
		public OracleBlobOutputStream(oracle.sql.BLOB blob, int i)
		: this(blob, i, 1L)
		{
		}

		public OracleBlobOutputStream(oracle.sql.BLOB blob, int i, long l)
		{
			if (blob == null || i <= 0 || l < 1L)
			{
				System.String msg = "Illegal Arguments";
				throw new java.lang.IllegalArgumentException(msg);
			}
			else
			{
				this.blob = blob;
				lobOffset = l;
				buf = new byte[i];
				count = 0;
				bufSize = i;
				isClosed = false;
				return;
			}
		}

		internal virtual void ensureOpen()
		{
			try
			{
				if (isClosed)
					DatabaseError.throwSqlException(57, null);
			}
			catch (java.sql.SQLException e)
			{
				DatabaseError.SQLToIOException(e);
			}
		}

		private void flushBuffer()
		{
			try
			{
				if (count > 0)
				{
					// A partial buffer is copied into an array of exactly count bytes, so putBytes
					// does not also write the leftover bytes beyond count.
					if (count < buf.Length)
					{
						byte[] newBuf = new byte[count];
						java.lang.System.arraycopy(buf, 0, newBuf, 0, count);
						lobOffset += blob.putBytes(lobOffset, newBuf);
					}
					else
					{
						lobOffset += blob.putBytes(lobOffset, buf);
					}
					count = 0;
				}
			}
			catch (java.sql.SQLException e)
			{
				DatabaseError.SQLToIOException(e);
			}
		}

		public OracleBlobOutputStream(oracle.sql.BLOB blob)
		: this(blob, ((PhysicalConnection) blob.getInternalConnection()).getDefaultStreamChunkSize())
		{
		}

		public override void write(int i)
		{
			ensureOpen();
			// A full buffer is only written when another byte arrives, so a buffer filled exactly
			// stays pending until flush or close.
			if (count >= buf.Length)
				flushBuffer();
			buf[count++] = (byte) i;
		}

		public override void write(byte[] barr, int i1, int i2)
		{
			ensureOpen();
			// Limits the length to the bytes actually present in barr. For example, length 10 from
			// offset 8 in a 12-byte array copies 4 bytes.
			int endIndex = i1 + java.lang.Math.min(i2, barr.Length - i1);
			for (int i = i1; i < endIndex;)
			{
				// Each pass copies as much as fits in the free part of buf, and flushes it
				// whenever it fills.
				int len = java.lang.Math.min(bufSize - count, endIndex - i);
				java.lang.System.arraycopy(barr, i, buf, count, len);
				i += len;
				count += len;
				if (count >= bufSize)
					flushBuffer();
			}
		}

		public override void flush()
		{
			ensureOpen();
			flushBuffer();
		}

		public override void close()
		{
			// Writes pending bytes before marking the stream closed. This call does not check
			// whether the stream was already closed.
			flushBuffer();
			isClosed = true;
		}

		internal long lobOffset;

		internal oracle.sql.BLOB blob;

		internal byte[] buf;

		internal int count;

		internal int bufSize;

		internal bool isClosed;

		private static System.String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const System.String BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";
	}
}
