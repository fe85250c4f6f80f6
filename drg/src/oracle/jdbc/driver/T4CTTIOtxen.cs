/*
 * Encodes one transaction request with an operation code, optional transaction-context bytes and
 * optional xid bytes, and reads the reply that follows it. The object is built from a marshaling
 * engine, an error handler and a connection. marshal writes the request through the inherited meg,
 * and receive must then be called on the same engine to read the matching response. receive also
 * updates the connection's endToEndECIDSequenceNumber.
 */
namespace oracle.jdbc.driver
{
    using java.sql;
    using oracle.net.ns;
    using System.Runtime.CompilerServices;

    internal sealed class T4CTTIOtxen : T4CTTIfun
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal T4CTTIOtxen(T4CMAREngine marshalingEngine, T4CTTIoer errorHandler, T4CConnection connection) : base(3, 0, 0x68)
        {
            this.oer = errorHandler;
            this.setMarshalingEngine(marshalingEngine);
            this.connection = connection;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void marshal(int operation, byte[] transactionContext, byte[] xid, int formatId, int globalIdLength, int branchIdLength, int timeout, int flags)
        {
            // Only operation codes 1 through 6 are accepted. Any other code throws before a byte
            // is written, so a rejected call leaves the stream untouched.
            bool flag = (operation == 1) | (operation == 2);
            flag = flag || (operation == 3);
            flag = flag || (operation == 4);
            flag = flag || (operation == 5);
            flag = flag || (operation == 6);
            if (!flag)
            {
                string message = "Invalid operation.";
                throw new SQLException(message);
            }
            this.marshalFunHeader();
            this.meg.marshalSWORD(operation);
            // Each optional array is described twice in the fixed part: first a pointer marker
            // (NULLPTR when absent), then its length (0 when absent). For example, a 20-byte
            // context gives PTR then 20, and a null context gives NULLPTR then 0.
            if (transactionContext == null)
            {
                this.meg.marshalNULLPTR();
            }
            else
            {
                this.meg.marshalPTR();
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
            this.meg.marshalUWORD(timeout);
            this.meg.marshalUB4(flags);
            // This pointer marker is written in every case. After it come the raw array bytes,
            // context first and xid second, and only for non-null arrays, so each marker above
            // must match what is appended here.
            this.meg.marshalPTR();
            if (!(transactionContext == null))
            {
                this.meg.marshalB1Array(transactionContext);
            }
            if (!(xid == null))
            {
                this.meg.marshalB1Array(xid);
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal int receive(int[] errorCode)
        {
            int outcome = -1;
            // Both results start at -1. A reply without a code-8 value returns -1, and a reply
            // without an error block leaves errorCode[0] at -1.
            errorCode[0] = -1;
            while (true)
            {
                // A BreakNetException while reading is swallowed and the loop reads the next code.
                // The loop ends only on code 4 or 9, or on the exception thrown by the default
                // branch.
                try
                {
                    int code = this.meg.unmarshalSB1();
                    switch (code)
                    {
                        // Code 4 carries an error block. oer parses it and processError(false) is
                        // called, then its retCode is copied out and the outcome seen so far is
                        // returned.
                        case 4:
                            this.oer.init();
                            this.oer.unmarshal();
                            this.oer.processError(false);
                            errorCode[0] = this.oer.retCode;
                            return outcome;

                        case 8:
                            outcome = (int) this.meg.unmarshalUB4();
                            break;

                        case 9:
                            // Code 9 ends the reply. The 2-byte sequence number is read only when
                            // the engine's versionNumber is at least 0x2710; otherwise nothing
                            // more is read.
                            if (this.meg.versionNumber >= 0x2710)
                            {
                                int sequenceNumber = (short) this.meg.unmarshalUB2();
                                this.connection.endToEndECIDSequenceNumber = (short) sequenceNumber;
                            }
                            return outcome;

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
