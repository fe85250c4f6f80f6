/*
 * Byte buffer for building pickled images that can patch bytes it has already written. offset()
 * reports how many bytes have been written so far, and overwrite later copies bytes into the
 * buffer at a recorded position.
 */
using IKVM.Attributes;
using IKVM.Runtime;

namespace oracle.jdbc.oracore
{
    public class PickleOutputStream : java.io.ByteArrayOutputStream
    {
        
        [LineNumberTable(new byte[] {
                    159, 168, 103})]
        public PickleOutputStream(int i) : 
                base(i)
        {
        }
        
        [LineNumberTable(new byte[] {
                    159, 163, 102})]
        public PickleOutputStream() : 
                base()
        {
        }
        
        /// <summary>
        /// Copies i3 bytes from barr, starting at i2, into the buffer starting at i1. The bounds
        /// test compares i1 + i3 with the buffer capacity, not with count, and count is not
        /// changed, so bytes placed past offset() are not returned by toByteArray. The (i2 + i3)
        /// &lt; 0 test catches int overflow of the sum. For example, after 10 bytes are written,
        /// overwrite(2, len, 0, 4) replaces buffer bytes 2 through 5.
        /// </summary>
        [LineNumberTable(new byte[] {
                    159, 180, 191, 11, 139, 132, 161, 135, 
                    15, 198})]
        public virtual void overwrite(int i1, byte[] barr, int i2, int i3)
        {
            lock (this)
            {
                if (((((i2 < 0) || (i2 > barr.Length)) || (i3 < 0)) || ((i2 + i3) > barr.Length)) || (((i2 + i3) < 0) || ((i1 + i3) > this.buf.Length)))
                {
                    throw new java.lang.IndexOutOfBoundsException();
                }
                if (i3 != 0)
                {
                    int num = 0;
                    while (num < i3)
                    {
                        this.buf[i1 + num] = (byte)barr[i2 + num];
                        num++;
                    }
                }
            }
        }
        
        /// <summary>
        /// Returns count, the number of bytes written so far, which is also the position the next
        /// write will use.
        /// </summary>
        public virtual int offset()
        {
            lock (this)
            {
                return this.count;
            }
        }
        
        [ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
        
        public const bool TRACE = false;
        
        public const bool PRIVATE_TRACE = false;
        
        public const string BUILD_DATE = "Sat_Feb__2_11:39:34_PST_2008";
    }
}
