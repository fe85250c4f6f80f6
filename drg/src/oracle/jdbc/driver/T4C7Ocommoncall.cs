/*
 * Handles a call defined only by a function code and reads its reply through the marshaling
 * engine. The constructor binds the engine, error reader and connection; init resets the error
 * reader and sets the code, and receive then reads reply tokens until an error block or sequence
 * number ends it.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using oracle.net.ns;

namespace oracle.jdbc.driver
{
	internal sealed class T4C7Ocommoncall : T4CTTIfun
	{
		[LineNumberTable(new byte[]
		{
			7, 138, 135, 103, 103
		})]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C7Ocommoncall(T4CMAREngine t4CMAREngine, T4CTTIoer t4CTTIoer, T4CConnection t4CConnection) : base(3, 0)
		{
			this.setMarshalingEngine(t4CMAREngine);
			oer = t4CTTIoer;
			connection = t4CConnection;
		}

		[LineNumberTable(new byte[]
		{
			159, 125, 163, 139, 199
		})]
		[Throws(new string[]
		{
			"java.io.IOException",
			"java.sql.SQLException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(short s)
		{
			short num = s;
			oer.init();
			funCode = (short)num;
		}

		[LineNumberTable(new byte[]
		{
			46, 226, 74, 237, 70,
			243, 71, 146, 141, 191,
			3, 229, 71, 107, 236,
			70, 114, 150, 226, 71,
			245, 70, 229, 60, 193,
			229, 69
		})]
		[Throws(new string[]
		{
			"java.sql.SQLException",
			"java.io.IOException"
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void receive()
		{
			// A BreakNetException is swallowed, so reading restarts with the next token byte.
			while (true)
			{
				try
				{
					switch (meg.unmarshalSB1())
					{
					case 4:
						oer.init();
						oer.unmarshal();
						// Return code 2089 skips processError; any other code goes through it.
						if (oer.retCode != 2089)
						{
							oer.processError();
						}
						return;
					case 9:
						// The sequence number is read only when the engine's version is at least
						// 10000.
						if (meg.versionNumber >= 10000)
						{
							short b = (short)meg.unmarshalUB2();
							connection.endToEndECIDSequenceNumber = b;
						}
						return;
					default:
						// Any other token byte raises error 401.
						DatabaseError.throwSqlException(401);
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
