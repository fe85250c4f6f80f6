/*
 * Sends a fixed-shape request in which the only caller-chosen values are an operation and a flags
 * word, and consumes the reply without keeping its data. marshal must be followed by receive on
 * the same engine. receive changes nothing except the connection's endToEndECIDSequenceNumber.
 */
namespace oracle.jdbc.driver
{
    using oracle.net.ns;
    using System.Runtime.CompilerServices;

    internal sealed class T4CTTIk2rpc : T4CTTIfun
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        internal T4CTTIk2rpc(T4CMAREngine marshalingEngine, T4CTTIoer errorHandler, T4CConnection connection) : base(3, 0, 0x43)
        {
            this.oer = errorHandler;
            this.setMarshalingEngine(marshalingEngine);
            this.connection = connection;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void marshal(int operation, int flags)
        {
            // Apart from operation and flags, every field is a constant: zeros, pointer markers
            // and two counts of 3. Each value is positional, so the sequence must stay exactly in
            // this order.
            this.marshalFunHeader();
            this.meg.marshalUB4(0L);
            this.meg.marshalUB4(operation);
            this.meg.marshalPTR();
            this.meg.marshalUB4(3L);
            this.meg.marshalNULLPTR();
            this.meg.marshalUB4(0L);
            this.meg.marshalNULLPTR();
            this.meg.marshalUB4(0L);
            this.meg.marshalPTR();
            this.meg.marshalUB4(3L);
            this.meg.marshalPTR();
            this.meg.marshalNULLPTR();
            this.meg.marshalUB4(0L);
            this.meg.marshalNULLPTR();
            this.meg.marshalNULLPTR();
            this.meg.marshalUB4(0L);
            this.meg.marshalNULLPTR();
            this.meg.marshalUB4(flags);
            this.meg.marshalUB4(0L);
            this.meg.marshalUB4(0L);
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        internal void receive()
        {
            while (true)
            {
                // A BreakNetException is swallowed and the loop reads the next code.
                try
                {
                    int code = this.meg.unmarshalSB1();
                    switch (code)
                    {
                        case 8:
                            // Code 8 gives a 2-byte count followed by that many 4-byte values. All
                            // of them are read and discarded so the stream stays aligned, and a
                            // count of 0 reads nothing more.
                            int count = this.meg.unmarshalUB2();
                            for (int index = 0; index < count; index++)
                            {
                                this.meg.unmarshalUB4();
                            }
                            break;

                        case 9:
                            if (this.meg.versionNumber >= 0x2710)
                            {
                                int sequenceNumber = (short) this.meg.unmarshalUB2();
                                this.connection.endToEndECIDSequenceNumber = (short) sequenceNumber;
                            }
                            return;

                        // Unlike the other receivers in these files, this one has no error-block
                        // case, so code 4 also ends up here.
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
