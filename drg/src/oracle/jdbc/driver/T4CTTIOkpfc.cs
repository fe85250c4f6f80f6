/*
 * Builds one function call on the marshaling engine and then reads the reply to it. The
 * constructor binds the engine. marshal must run before receive, because receive only reads the
 * reply stream that the call produces. Both methods use the meg and oer fields from the base
 * class.
 */
using java.sql;
using oracle.net.ns;


namespace oracle.jdbc.driver
{
    internal sealed class T4CTTIOkpfc : T4CTTIfun
    {
		// Operations
		internal const int KPFCI_CONNECT = 1;

		internal const int KPFCI_REVERT = 2;

		internal const int KPFCI_TEST = 4;

		internal const int KPFCI_STRM = 8;

		internal const int KPFCI_PING = 16;

		internal const int KPFCI_TCPCONNECT = 32;

		internal const int KPFCI_TCPREVERT = 64;

		internal const int KPFCV_VENDOR = 0;

		internal const int KPFCV_PROTO = 1;

		internal const int KPFCV_MAJOR = 2;

		internal const int KPFCV_MINOR = 3;

		internal const int KPFCO_CONNECT = 1;

		internal const int KPFCO_REVERT = 2;

		internal const int KPFCO_TCPCONNECT = 4;

		internal const int KPFCO_TCPREVERT = 8;

		internal T4CTTIOkpfc(T4CMAREngine engine) : base(3, 0, 139)
		{
			setMarshalingEngine(engine);
		}


		/// <summary>
		/// Accepts only the seven single-bit values of the KPFCI_ constants; any other opcode, even
		/// a combination such as 3, raises SQLException before anything is written.
		/// </summary>
		internal void marshal(int opcode)
		{
			if (opcode != 1 && opcode != 2 && opcode != 4 && opcode != 8 && opcode != 16 && opcode != 32 && opcode != 64)
			{
				string text = "Invalid operation.";
				throw new SQLException(text);
			}
			this.marshalFunHeader();
			this.meg.marshalUB4((long)opcode);
			this.meg.marshalNULLPTR();
			this.meg.marshalUB4(0L);
			this.meg.marshalUB4(0L);
			this.meg.marshalUB4(0L);
			this.meg.marshalNULLPTR();
			this.meg.marshalUB4(0L);
			this.meg.marshalNULLPTR();
			this.meg.marshalUB4(0L);
			this.meg.marshalNULLPTR();
			this.meg.marshalPTR();
		}
		
		internal void receive()
		{
			// Loops until a code 4 record ends it. A code 8 record is skipped by reading its UB4
			// count and then that many UB4 values. A BreakNetException while reading restarts the
			// loop. Any other code goes to throwSqlException(401), where only a BreakNetException
			// is caught, and then reading resumes.
			while (true)
			{
				try
				{
					int code = (sbyte)this.meg.unmarshalSB1();
					if (code == 4)
					{
						this.oer.init();
						this.oer.unmarshal();
						return;
					}
					if (code == 8)
					{
						long num = this.meg.unmarshalUB4();
						for (long i = 0; i < num; i++)
						{
							this.meg.unmarshalUB4();
						}
						continue;
					}
				}
				catch (BreakNetException)
				{
					continue;
				}
				try
				{
					DatabaseError.throwSqlException(401);
				}
				catch (BreakNetException)
				{
				}
			}
		}
    }
}
