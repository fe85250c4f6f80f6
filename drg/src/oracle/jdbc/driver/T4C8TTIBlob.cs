/*
 * Implements BLOB-specific LOB operations on top of the base request machinery. A temporary BLOB
 * is created by sending a temporary-create request with a fresh 86-byte locator, which the reply
 * fills in place and which is then wrapped in a BLOB. open, close and isOpen map onto the generic
 * helpers with the BLOB operation codes.
 */
using System;

#pragma warning disable 1591

namespace oracle.jdbc.driver
{
	using BLOB = oracle.sql.BLOB;
	using Datum = oracle.sql.Datum;
	using Connection = java.sql.Connection;
	sealed internal class T4C8TTIBlob:T4C8TTILob
	{
		public new const bool TRACE = false;

		public new const bool PRIVATE_TRACE = false;

		public new const string BUILD_DATE = "Sat_Feb__2_11:39:38_PST_2008";

		internal override Datum createTemporaryLob(Connection conn, bool CacheLobs, int duration)
		{
			int cache = (CacheLobs == true)?1:0;
			// A duration of 12 is rejected with error 158 before any request is built.
			if (duration == 12)
			{
				DatabaseError.throwSqlException(158);
			}
			
			BLOB lob = null;
			
			initializeLobdef();
			
			lobops = KPLOB_TMP_CREATE;
			
			// unmarshalTTIRPA reads exactly this many bytes back into the same array. Byte 1 is
			// preset to 84.
			sourceLobLocator = new byte[86];
			sourceLobLocator[1] = 84;
			characterSet = 1;
			// The duration is carried in the amount field, and the column type DTYBLOB in the
			// destination offset field, of the request.
			lobamt = duration;
			sendLobamt = true;
			destinationOffset = DTYBLOB;
			nullO2U = true;
			
			// From version 9000 on, the caching choice is sent as a one-element lobscn array: 1
			// for cached, 0 for not.
			if (meg.versionNumber >= 9000)
			{
				lobscn = new int[1];
				lobscn[0] = (cache == 0)?0:1;
				lobscnl = 1;
			}
			
			marshalFunHeader();
			
			marshalOlobops();
			
			receiveReply();
			
			if (sourceLobLocator != null)
			{
				lob = new BLOB((oracle.jdbc.OracleConnection) conn, sourceLobLocator);
			}
			
			return lob;
		}
		
		internal override bool open(byte[] locator, int mode)
		{
			int rwMode = KOKL_ORDONLY;
			// Any nonzero mode opens read-write, and 0 opens read-only.
			if (mode != 0)
			{
				rwMode = KOKL_ORDWR;
			}
			
			int ret = (_open( locator, rwMode, KPLOB_OPEN))?1:0;
			return ret != 0;
		}
		
		internal override bool close(byte[] locator)
		{
			int ret = (_close( locator, KPLOB_CLOSE))?1:0;
			return ret != 0;
		}
		
		internal override bool isOpen(byte[] locator)
		{
			int ret = (_isOpen( locator, KPLOB_ISOPEN))?1:0;
			return ret != 0;
		}
		
		internal T4C8TTIBlob(T4CMAREngine mar, T4CTTIoer err):base(mar, err)
		{
		}

		private static readonly String _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
	}
}
