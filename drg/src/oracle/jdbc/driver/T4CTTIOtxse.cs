/*
 * Encodes a transaction request that accepts only operation 1 or 2, and decodes a reply that can
 * carry an application value and a byte buffer. marshal records in sendTransactionContext whether
 * the context bytes are appended, which ties the context pointer marker to the trailing data.
 * receive follows marshal on the same engine; it fills applicationValue[0] and returns the
 * received bytes. The layout resembles T4CTTIOtxen's, but it writes flags before timeout and adds
 * three pointer markers and a trailing application value.
 */
namespace oracle.jdbc.driver
{
    using java.sql;
    using oracle.net.ns;
    using System.Runtime.CompilerServices;

    internal sealed partial class T4CTTIOtxse : T4CTTIfun
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal T4CTTIOtxse(T4CMAREngine marshalingEngine, T4CTTIoer errorHandler, T4CConnection connection) : base(3, 0, 0x67)
        {
            // The constructor sets this, and so does each marshal call that passes the operation
            // check, so it reflects the latest request.
            this.sendTransactionContext = false;
            this.oer = errorHandler;
            this.setMarshalingEngine(marshalingEngine);
            this.connection = connection;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void marshal(int operation, byte[] transactionContext, byte[] xid, int formatId, int globalIdLength, int branchIdLength, int timeout, int flags, int[] applicationValue)
        {
            bool flag = (operation == 1) | (operation == 2);
            if (!flag)
            {
                string message = "Invalid operation.";
                throw new SQLException(message);
            }
            this.marshalFunHeader();
            this.meg.marshalSWORD(operation);
            // Operation 2 must carry a context, and it is the only case whose context bytes are
            // sent. For operation 1 the marker is NULLPTR even when a context is passed, yet the
            // length written below still comes from that array.
            if (operation == 2)
            {
                if (transactionContext == null)
                {
                    string str2 = "Transaction context cannot be null when detach is called.";
                    throw new SQLException(str2);
                }
                this.sendTransactionContext = true;
                this.meg.marshalPTR();
            }
            else
            {
                this.sendTransactionContext = false;
                this.meg.marshalNULLPTR();
            }
            if (transactionContext == null)
            {
                this.meg.marshalUB4(0L);
            }
            else
            {
                this.meg.marshalUB4(transactionContext.Length);
            }
            this.meg.marshalUB4(formatId);
            this.meg.marshalUB4(globalIdLength);
            this.meg.marshalUB4(branchIdLength);
            if (xid == null)
            {
                this.meg.marshalNULLPTR();
            }
            else
            {
                this.meg.marshalPTR();
            }
            if (xid == null)
            {
                this.meg.marshalUB4(0L);
            }
            else
            {
                this.meg.marshalUB4(xid.Length);
            }
            // Unlike T4CTTIOtxen, flags come before timeout here. The fields are positional, so
            // swapping these writes changes what each value means.
            this.meg.marshalUB4(flags);
            this.meg.marshalUWORD(timeout);
            // This is the pointer marker for the application value. It is followed by two markers
            // that are written in every case.
            if (applicationValue == null)
            {
                this.meg.marshalNULLPTR();
            }
            else
            {
                this.meg.marshalPTR();
            }
            this.meg.marshalPTR();
            this.meg.marshalPTR();
            if (this.sendTransactionContext)
            {
                this.meg.marshalB1Array(transactionContext);
            }
            if (!(xid == null))
            {
                this.meg.marshalB1Array(xid);
            }
            // The application value goes last, after the variable-length data. For example, with
            // operation 1 and a 16-byte xid, the tail is the 16 xid bytes followed by
            // applicationValue[0].
            this.meg.marshalUB4(applicationValue[0]);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal byte[] receive(int[] applicationValue)
        {
            // This stays null unless a code-8 block arrives before the reply ends.
            byte[] buffer = null;
            while (true)
            {
                // A BreakNetException is swallowed and reading resumes with the next code.
                try
                {
                    int code = this.meg.unmarshalSB1();
                    switch (code)
                    {
                        // Code 4 is an error block. oer parses it and processError() is called,
                        // then the buffer read so far is returned.
                        case 4:
                            this.oer.init();
                            this.oer.unmarshal();
                            this.oer.processError();
                            return buffer;

                        // Code 8 gives the application value, then a 2-byte length, then that many
                        // bytes, which become the returned buffer. A later code 8 replaces both.
                        case 8:
                            applicationValue[0] = (int) this.meg.unmarshalUB4();
                            int length = this.meg.unmarshalUB2();
                            buffer = this.meg.unmarshalNBytes(length);
                            break;

                        case 9:
                            if (this.meg.versionNumber >= 0x2710)
                            {
                                int sequenceNumber = (short) this.meg.unmarshalUB2();
                                this.connection.endToEndECIDSequenceNumber = (short) sequenceNumber;
                            }
                            return buffer;

                        default:
                            DatabaseError.throwSqlException(0x191);
                            break;
                    }
                }
                catch (BreakNetException)
                {
                }
            }
        }
    }
}
