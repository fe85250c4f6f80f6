/*
 * Sends a describe request for an open cursor and reads the column descriptions back into
 * accessors. The constructor and init set the same defaults: flags 7, empty SQL text, parse
 * version 2 and every O2U flag true. init also binds the statement and its cursor ID and resets
 * the error object and the descriptor helper, so it must run before each marshal. receive then
 * loops over response codes until an end code or an error block arrives.
 */
#pragma warning disable 109

namespace oracle.jdbc.driver{
	using System.Runtime.CompilerServices;
	using ByteCodeHelper = IKVM.Runtime.ByteCodeHelper;
	using BreakNetException = oracle.net.ns.BreakNetException;
	using NetException = oracle.net.ns.NetException;
	using IOException = java.io.IOException;
	using SQLException = java.sql.SQLException;

	internal sealed class T4C8Odscrarr : T4CTTIfun
	{
		internal byte operationflags;
		internal byte[] sqltext;
		internal long sqlparseversion;
		internal T4CTTIdcb dcb;
		internal int cursor_id;
		internal int numuds;
		
		internal bool numitemsO2U;
		
		internal bool udsarrayO2U;
		
		internal bool numudsO2U;
		
		internal bool colnameO2U;
		
		internal bool lencolsO2U;
		
		internal OracleStatement statement;
		
		public const bool TRACE = false;
		public const bool PRIVATE_TRACE = false;
		public const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal T4C8Odscrarr(T4CMAREngine mare, T4CTTIoer oer)
			: base((byte) 3, 0, (short) 43)
		{
			operationflags = 7;
			sqltext = new byte[0];
			sqlparseversion = 2L;
			cursor_id = 0;
			numuds = 0;
			numitemsO2U = true;
			udsarrayO2U = true;
			numudsO2U = true;
			colnameO2U = true;
			lencolsO2U = true;
			statement = null;
			setMarshalingEngine(mare);
			this.oer = oer;
			funCode = 98;
			dcb = new T4CTTIdcb(mare);
		}
		
		
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal void init(OracleStatement stmt, int rowPrefetchInLastFetch)
		{
			numuds = 0;
			numitemsO2U = true;
			udsarrayO2U = true;
			numudsO2U = true;
			colnameO2U = true;
			lencolsO2U = true;
			oer.init();
			cursor_id = stmt.cursorId;
			this.statement = stmt;
			operationflags = 7;
			sqltext = new byte[0];
			sqlparseversion = 2L;
			dcb.init(stmt, rowPrefetchInLastFetch);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal override void  marshal()
		{
			marshalFunHeader();
			meg.marshalUB1((sbyte) operationflags);
			meg.marshalSWORD(cursor_id);
			// init always leaves the SQL text empty, so it goes out as a null pointer and the
			// length field that follows carries 0.
			if (sqltext.Length == 0)
			{
				meg.marshalNULLPTR();
			}
			else
			{
				meg.marshalPTR();
			}
			meg.marshalSB4(sqltext.Length);
			meg.marshalUB4(sqlparseversion);
			meg.marshalO2U(udsarrayO2U);
			meg.marshalO2U(numudsO2U);
			meg.marshalCHR(sqltext);
		}
		
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal Accessor[] receive(Accessor[] accessors)
		{
			bool receiving = true;
			while (receiving)
			{
				try
				{
					// Code 4 carries an error block and 8 carries descriptions handled by dcb.
					// Code 9 stops the loop, and any other code raises error 401.
					int temp = (sbyte) meg.unmarshalSB1();
					if (temp == 4)
					{
						oer.init();
						oer.unmarshal();
						oer.processError();
						receiving = false;
					}
					else if (temp == 8)
					{
						// Each code-8 block may replace the accessors array, and numuds is copied
						// after each block, so it reflects the last one received.
						accessors = dcb.receiveCommon(accessors, true);
						numuds = dcb.numuds;
					}
					else if (temp == 9)
					{
						receiving = false;
					}
					else
					{
						 
						DatabaseError.throwSqlException(401);
					}
				}
				catch (BreakNetException)
				{
				}
			}
			return accessors;
		}

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
