/*
 * Adapts the shared LOB request machinery in T4C8TTILob to BFILEs. open, close and isOpen pass
 * file-specific operation codes to the base helpers, and open is always read-only. Creating a
 * temporary LOB is refused, and an existence check is added.
 */
using System;
using Datum = oracle.sql.Datum;
using Connection = java.sql.Connection;

#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	
	sealed internal class T4C8TTIBfile:T4C8TTILob
	{
		public new const bool TRACE = false;

		public new const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		internal override Datum createTemporaryLob(Connection conn, bool CacheLobs, int duration)
		{
			// A BFILE cannot be temporary, so this raises an SQL error instead of sending any
			// request.
			DatabaseError.throwSqlException("cannot create a temporary BFILE", DatabaseError.ErrorToSQLState(- 1), - 1);
			return null;
		}
		
		internal override bool open(byte[] locator, int mode)
		{
			// The mode argument is ignored, and the backend read-only mode KOLF_ORDONLY is always
			// sent.
			int ret = (_open( locator, KOLF_ORDONLY, KPLOB_FILE_OPEN))?1:0;
			return ret != 0;
		}
		
		internal override bool close(byte[] locator)
		{
			int ret = (_close( locator, KPLOB_FILE_CLOSE))?1:0;
			return ret != 0;
		}
		
		internal override bool isOpen(byte[] locator)
		{
			int ret = (_isOpen( locator, KPLOB_FILE_ISOPEN))?1:0;
			return ret != 0;
		}
		
		// Unique functions that aren't supported by BLOB
		internal bool doesExist(byte[] locator)
		{
			initializeLobdef();
			sourceLobLocator = locator;
			lobops = KPLOB_FILE_EXISTS;
			// nullO2U asks the reply for an indicator. unmarshalTTIRPA sets lobnull when that
			// indicator's length is nonzero, and lobnull becomes the existence result.
			nullO2U = true;
			
			marshalFunHeader();
			marshalOlobops();
			receiveReply();
			
			int ret = (lobnull)?1:0;
			return ret != 0;
		}
		
		internal T4C8TTIBfile(T4CMAREngine mar, T4CTTIoer err):base(mar, err)
		{
		}

		private static readonly String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
