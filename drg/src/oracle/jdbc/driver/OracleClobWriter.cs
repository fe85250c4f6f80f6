/*
 * Buffers characters written through the java.io.Writer interface and stores them in a CLOB chunk
 * by chunk. Each write copies characters into a fixed-size buffer, and whenever the buffer fills,
 * flushBuffer sends its text with CLOB.setString at the current offset and then moves that offset
 * forward. flush and close push out any partial chunk, and once close has run, write and flush
 * fail through ensureOpen. Every public operation synchronizes on the Writer's lock object.
 * flushBuffer takes the same lock again, which the re-entrant monitor allows.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.sql;

namespace oracle.jdbc.driver
{
    public class OracleClobWriter : java.io.Writer
    {
        internal DBConversion dbConversion;
        internal oracle.sql.CLOB clob;
        /// <summary>
        /// 1-based character position in the CLOB where the next flushed chunk starts. It grows by
        /// the number of characters in each flush.
        /// </summary>
        internal long lobOffset;
        internal char[] charBuf;
        internal byte[] nativeBuf;
        internal int pos;
        /// <summary>
        /// Number of characters currently held in charBuf. It stays below chunkSize between writes,
        /// because reaching chunkSize triggers a flush.
        /// </summary>
        internal int count;
        internal int chunkSize;
        internal bool isClosed;
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:36_PST_2008";

        /// <exception cref="java.io.IOException"></exception>
        [LineNumberTable(new byte[] { 67, 141, 134, 98, 141, 132, 150, 148, 100, 142, 110, 136, 111 })]
        public override void write(char[] charr, int i1, int i2)
        {
            object @lock = this.@lock;
            lock (@lock)
            {
                ensureOpen();
                int i = i1;
                // The end index is clamped to the array length, so a length that runs past the
                // array is cut short instead of copying out of range. Example: with an array of
                // 10, offset 7 and length 5, min is 10 and 3 characters are copied.
                int min = i + java.lang.Math.min(i2, charr.Length - i1);
                while (true)
                {
                    if (i >= min)
                    {
                        return;
                    }
                    // Copies whichever is smaller, the space left in the buffer or the characters
                    // left to copy. With chunkSize 4 and 10 characters into an empty buffer, the
                    // steps copy 4, 4, then 2, flushing twice and leaving 2 buffered.
                    int i3 = java.lang.Math.min(chunkSize - count, min - i);
                    ByteCodeHelper.arraycopy_primitive_2(charr, i, charBuf, count, i3);
                    i += i3;
                    count += i3;
                    if (count >= chunkSize)
                    {
                        flushBuffer();
                    }
                }
            }
        }

        /// <exception cref="java.io.IOException"></exception>
        [LineNumberTable(new byte[] { 104, 141, 102, 102, 111 })]
        public override void flush()
        {
            object @lock = this.@lock;
            lock (@lock)
            {
                ensureOpen();
                flushBuffer();
            }
        }

        /// <exception cref="SQLException">SQLException</exception>
        /// <exception cref="java.lang.IllegalArgumentException">IllegalArgumentException</exception>
        [LineNumberTable(new byte[]
{
        27, 232, 69, 180, 176, 182, 103, 135, 108, 110,
        114, 135, 103
})]
        public OracleClobWriter(oracle.sql.CLOB clob, int i, long l)
        {
            // Offsets below 1 are rejected because CLOB positions start at 1. A chunk size of zero
            // or less is rejected too, since a zero-length buffer would make the write loop copy
            // nothing forever.
            if ((clob == null) || (i <= 0) || (clob.getJavaSqlConnection() == null) || (l < 1L))
            {
                throw new java.lang.IllegalArgumentException("Illegal Arguments");
            }
            this.dbConversion = ((oracle.jdbc.driver.PhysicalConnection)clob.getInternalConnection()).conversion;
            this.clob = clob;
            this.lobOffset = l;
            this.charBuf = new char[i];
            this.nativeBuf = new byte[i * 3];
            int cnt = 0;
            this.pos = cnt;
            this.count = cnt;
            this.chunkSize = i;
            this.isClosed = false;
        }

        /// <exception cref="java.io.IOException"></exception>
        [LineNumberTable(new byte[] { 160, 110, 104, 250, 69, 226, 61, 129, 134 })]
        internal virtual void ensureOpen()
        {
            try
            {
                if (isClosed)
                {
                    // Error 57 is raised once close has set isClosed. The catch below routes the
                    // SQLException through DatabaseError.SQLToIOException so that it reaches
                    // callers through the Writer's IOException path.
                    DatabaseError.throwSqlException(57, null);
                }
            }
            catch (SQLException iOException)
            {
                ByteCodeHelper.MapException<SQLException>(iOException, ByteCodeHelper.MapFlags.NoRemapping);
                DatabaseError.SQLToIOException(iOException);
            }
        }

        /// <exception cref="java.io.IOException"></exception>
        [LineNumberTable(new byte[]
{
        160, 77, 205, 137, 159, 5, 148, 255, 1, 70,
        228, 61, 129, 147, 117
})]
        private void flushBuffer()
        {
            object @lock = this.@lock;
            lock (@lock)
            {
                try
                {
                    if (count > 0)
                    {
                        // Only the filled part of charBuf is sent. lobOffset and count change only
                        // after setString returns, so a failed store leaves both the buffer and
                        // the offset as they were.
                        clob.setString(lobOffset, new string(charBuf, 0, count));
                        lobOffset += count;
                        count = 0;
                    }
                }
                catch (SQLException sQLException)
                {
                    SQLException iOException = ByteCodeHelper.MapException<SQLException>(sQLException, ByteCodeHelper.MapFlags.NoRemapping);
                    DatabaseError.SQLToIOException(iOException);
                }
            }
        }

        /// <exception cref="SQLException">SQLException</exception>
        [LineNumberTable(new byte[] { 159, 184, 251, 71 })]
        public OracleClobWriter(oracle.sql.CLOB clob)
            : this(clob, ((oracle.jdbc.driver.PhysicalConnection)clob.getInternalConnection()).getDefaultStreamChunkSize() / 3, 1L)
        {
        }

        /// <exception cref="SQLException">SQLException</exception>
        /// <exception cref="java.lang.IllegalArgumentException">IllegalArgumentException</exception>
        [LineNumberTable(new byte[] { 10, 234, 69 })]
        public OracleClobWriter(oracle.sql.CLOB clob, int i)
            : this(clob, i, 1L)
        {
        }

        /// <exception cref="java.io.IOException"></exception>
        [LineNumberTable(new byte[] { 124, 141, 134, 103, 111 })]
        public override void close()
        {
            object @lock = this.@lock;
            lock (@lock)
            {
                // Pending characters are stored before isClosed is set. A repeated close skips
                // ensureOpen and, with count already zero, stores nothing.
                flushBuffer();
                isClosed = true;
            }
        }
    }
}
