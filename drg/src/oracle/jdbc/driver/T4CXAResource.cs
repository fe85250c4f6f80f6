/*
 * Runs the XA branch protocol over a T4C physical connection by sending start, end and transaction
 * messages and translating their outcomes into integer status codes. doStart and doEnd pack the
 * Xid into a 128-byte buffer, send an otxse message and keep any session context returned in the
 * context field. doTransaction sends the other branch operations through otxen, reusing that
 * context. doPrepare maps its raw status, and doForget resumes the branch and may fall into
 * kputxrec's retrying recovery path. Public entry points lock physicalConn and then this, and
 * nested calls reenter the same monitors.
 */
using IKVM.Attributes;
using System;
using javax.transaction.xa;
using oracle.jdbc.xa;


namespace oracle.jdbc.driver
{
	internal sealed class T4CXAResource : oracle.jdbc.xa.client.OracleXAResource
	{
		/// <summary>
		/// One-element in/out slot exchanged with otxse marshal and receive; it is cleared to 0
		/// before each send and reply.
		/// </summary>
		internal int[] applicationValueArr;

		internal bool isTransLoose;

		/// <summary>
		/// Session context from the latest start or end reply; it is kept when a reply carries
		/// none, and doEnd resumes first while it is null.
		/// </summary>
		internal byte[] context;

		/// <summary>
		/// One-element out slot filled by otxen.receive, or with a SQLException error code, and
		/// read back by doTransaction.
		/// </summary>
		internal int[] errorNumber;

		private string password;

		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:40_PST_2008";

		internal void setPasswordInternal(string password)
		{
			this.password = password;
		}

		/// <summary>
		/// Passes both connections to the base class and keeps the loose-coupling choice that
		/// doStart ORs into every start's flags.
		/// </summary>
		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		internal T4CXAResource(T4CConnection physicalConnection, oracle.jdbc.xa.OracleXAConnection xaConnection, bool transLoose)
			: base(physicalConnection, xaConnection)
		{
			applicationValueArr = new int[1];
			isTransLoose = false;
			physicalConn = physicalConnection;
			isTransLoose = transLoose;
			errorNumber = new int[1];
		}

		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		protected internal override int doStart(Xid xid, int flags)
		{
			int result = -1;
			lock (physicalConn)
			{
				lock (this)
				{
					if (isTransLoose)
					{
						flags |= ORATRANSLOOSE;
					}
					// A resume of a local transaction needs no server round trip, so it succeeds
					// at once with 0.
					int resumeOrJoin = flags & 136314880;
					if (resumeOrJoin == TMRESUME && OracleXid.isLocalTransaction(xid))
					{
						return 0;
					}
					applicationValueArr[0] = 0;
					try
					{
						try
						{
							T4CTTIOtxse otxse = physicalConn.otxse;
							byte[] xidData = null;
							byte[] globalTransactionId = xid.getGlobalTransactionId();
							byte[] branchQualifier = xid.getBranchQualifier();
							int gtridLength = 0;
							int bqualLength = 0;
							// The buffer is filled only when both Xid parts are present; otherwise
							// null is sent with lengths 0. Each part is cut to 64 bytes, so a
							// 10-byte gtrid and 5-byte bqual occupy bytes 0-9 and 10-14, and a
							// 70-byte gtrid sends only its first 64.
							if ((globalTransactionId != null) && (branchQualifier != null))
							{
								gtridLength = Math.Min(globalTransactionId.Length, 64);
								bqualLength = Math.Min(branchQualifier.Length, 64);
								xidData = new byte[128];
								Array.Copy(globalTransactionId, 0, xidData, 0, gtridLength);
								Array.Copy(branchQualifier, 0, xidData, gtridLength, bqualLength);
							}
							int startFlags = 0;
							// Join or resume selects one start mode and any other start the other;
							// the read-only, read-write, serializable and loose flags then pass
							// through unchanged.
							if (((flags & TMJOIN) != 0) || ((flags & TMRESUME) != 0))
							{
								startFlags |= 4;
							}
							else
							{
								startFlags |= 1;
							}
							if ((flags & ORATMREADONLY) != 0)
							{
								startFlags |= ORATMREADONLY;
							}
							if ((flags & ORATMREADWRITE) != 0)
							{
								startFlags |= ORATMREADWRITE;
							}
							if ((flags & ORATMSERIALIZABLE) != 0)
							{
								startFlags |= ORATMSERIALIZABLE;
							}
							if ((flags & ORATRANSLOOSE) != 0)
							{
								startFlags |= ORATRANSLOOSE;
							}
							physicalConn.needLine();
							physicalConn.sendPiggyBackedMessages();
							otxse.marshal(1, null, xidData, xid.getFormatId(), gtridLength, bqualLength, timeout, startFlags, applicationValueArr);
							// The slot is cleared again between send and reply so that receive
							// writes into a zeroed value.
							applicationValueArr[0] = 0;
							byte[] newContext = otxse.receive(applicationValueArr);
							if (newContext != null)
							{
								context = newContext;
							}
							result = 0;
						}
						catch (java.io.IOException ioe)
						{
							DatabaseError.throwSqlException(ioe);
						}
					}
					catch (java.sql.SQLException sqle)
					{
						// A SQLException's error code becomes the return value; a code of 0
						// carries no status and is raised as XAException(-6). An IOException goes
						// to DatabaseError.throwSqlException.
						result = sqle.getErrorCode();
						if (result == 0)
						{
							throw new XAException(-6);
						}
					}
				}
			}
			return result;
		}

		/// <summary>
		/// Sends one branch operation with the stored context and returns the received status. It
		/// takes no locks itself; callers hold physicalConn and this.
		/// </summary>
		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		internal int doTransaction(Xid xid, int operation, int flags)
		{
			int result = -1;
			try
			{
				try
				{
					T4CTTIOtxen otxen = physicalConn.otxen;
					byte[] xidData = null;
					byte[] globalTransactionId = xid.getGlobalTransactionId();
					byte[] branchQualifier = xid.getBranchQualifier();
					int gtridLength = 0;
					int bqualLength = 0;
					if ((globalTransactionId != null) && (branchQualifier != null))
					{
						gtridLength = Math.Min(globalTransactionId.Length, 64);
						bqualLength = Math.Min(branchQualifier.Length, 64);
						xidData = new byte[128];
						Array.Copy(globalTransactionId, 0, xidData, 0, gtridLength);
						Array.Copy(branchQualifier, 0, xidData, gtridLength, bqualLength);
					}
					byte[] currentContext = context;
					physicalConn.needLine();
					physicalConn.sendPiggyBackedMessages();
					otxen.marshal(operation, currentContext, xidData, xid.getFormatId(), gtridLength, bqualLength, timeout, flags);
					result = otxen.receive(errorNumber);
				}
				catch (java.io.IOException ioe)
				{
					DatabaseError.throwSqlException(ioe);
				}
			}
			catch (java.sql.SQLException sqle)
			{
				errorNumber[0] = sqle.getErrorCode();
				// An error number of 0 from an exception means no usable status and becomes
				// XAException(-6).
				if (errorNumber[0] == 0)
				{
					throw new XAException(-6);
				}
			}
			// When no status came back, result stays -1 and the error number recorded in
			// errorNumber is returned.
			if (result == -1)
			{
				result = errorNumber[0];
			}
			return result;
		}

		/// <summary>
		/// Queries a branch with operation 5, retrying while the status is 7 and pausing one second
		/// between tries. Post-decrement means retries of 1 makes one attempt. A still-busy result
		/// returns 24763 with no k2rpc call. Otherwise the status picks a k2rpc flag and a return
		/// code.
		/// </summary>
		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		protected internal int kputxrec(Xid xid, int operation, int retries)
		{
			int result = 0;
			int recoveryFlags;
			switch (operation)
			{
				case 1:
					// Caller operation 1 queries with flags 3, operation 4 with flags 2, and
					// anything else with 0.
					recoveryFlags = 3;
					break;
				case 4:
					recoveryFlags = 2;
					break;
				default:
					recoveryFlags = 0;
					break;
			}
			int status = 0;
			while (retries-- > 0)
			{
				status = doTransaction(xid, 5, recoveryFlags);
				if (status != 7)
				{
					break;
				}
				try
				{
					java.lang.Thread.sleep(1000L);
				}
				catch (java.lang.Exception)
				{
				}
			}
			if (status == 7)
			{
				return 24763;
			}
			if (status == 24756)
			{
				return 24756;
			}
			int k2rpcFlag;
			// Example: for a status 0 with operation 4, flag 8 is sent and 24762 is returned. For
			// a status 3 with operation 1, flag 7 is sent and 0 is returned.
			if (status == 3)
			{
				if (operation == 1)
				{
					k2rpcFlag = 7;
				}
				else
				{
					k2rpcFlag = 8;
					result = -24762;
				}
			}
			else if (status == 0)
			{
				if (operation == 4)
				{
					k2rpcFlag = 8;
					result = 24762;
				}
				else
				{
					k2rpcFlag = 7;
					result = ((operation != 1) ? 0 : 24756);
				}
			}
			else if (status == 2 && operation == 4)
			{
				k2rpcFlag = 8;
				result = 24770;
			}
			else
			{
				// Heuristic outcomes reached while forgetting (operation 4) are sent with flag 7
				// and reported as success.
				int[] heuristic = new int[1];
				result = kpuho2oc(status, heuristic);
				if (operation == 4 && heuristic[0] == 1)
				{
					k2rpcFlag = 7;
					result = 0;
				}
				else
				{
					k2rpcFlag = 8;
				}
			}
			T4CTTIk2rpc k2rpc = physicalConn.k2rpc;
			try
			{
				try
				{
					// Any I/O failure here becomes XAException(-7) and any SQLException
					// XAException(-6), so the status result is lost.
					k2rpc.marshal(3, k2rpcFlag);
					k2rpc.receive();
				}
				catch (java.io.IOException)
				{
					throw new XAException(-7);
				}
			}
			catch (java.sql.SQLException)
			{
				throw new XAException(-6);
			}
			return result;
		}

		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		protected internal override int doEnd(Xid xid, int flags, bool localEnd)
		{
			int result = -1;
			lock (physicalConn)
			{
				lock (this)
				{
					try
					{
						try
						{
							T4CTTIOtxse otxse = physicalConn.otxse;
							byte[] xidData = null;
							byte[] globalTransactionId = xid.getGlobalTransactionId();
							byte[] branchQualifier = xid.getBranchQualifier();
							int gtridLength = 0;
							int bqualLength = 0;
							if ((globalTransactionId != null) && (branchQualifier != null))
							{
								gtridLength = Math.Min(globalTransactionId.Length, 64);
								bqualLength = Math.Min(branchQualifier.Length, 64);
								xidData = new byte[128];
								Array.Copy(globalTransactionId, 0, xidData, 0, gtridLength);
								Array.Copy(branchQualifier, 0, xidData, gtridLength, bqualLength);
							}
							// Without a context the branch is first resumed through doStart, and
							// any nonzero result from that is returned without ending.
							if (context == null)
							{
								result = doStart(xid, TMRESUME);
								if (result != 0)
								{
									return result;
								}
							}
							byte[] currentContext = context;
							int endFlags = 0;
							// Bit 2 of the caller flags or a suspend without migrate both send
							// TMMIGRATE. A non-local suspend also puts ORATRANSLOOSE in the slot
							// before marshal.
							if ((flags & 2) == 2)
							{
								endFlags = TMMIGRATE;
							}
							else if ((flags & TMSUSPEND) == TMSUSPEND && (flags & TMMIGRATE) != TMMIGRATE)
							{
								endFlags = TMMIGRATE;
								if (!localEnd)
								{
									applicationValueArr[0] = ORATRANSLOOSE;
								}
							}
							physicalConn.needLine();
							physicalConn.sendPiggyBackedMessages();
							otxse.marshal(2, currentContext, xidData, xid.getFormatId(), gtridLength, bqualLength, timeout, endFlags, applicationValueArr);
							applicationValueArr[0] = 0;
							byte[] newContext = otxse.receive(applicationValueArr);
							if (newContext != null)
							{
								context = newContext;
							}
							result = 0;
						}
						catch (java.io.IOException ioe)
						{
							DatabaseError.throwSqlException(ioe);
						}
					}
					catch (java.sql.SQLException sqle)
					{
						result = sqle.getErrorCode();
						if (result == 0)
						{
							throw new XAException(-6);
						}
					}
				}
			}
			return result;
		}

		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		protected internal override int doPrepare(Xid xid)
		{
			lock (physicalConn)
			{
				lock (this)
				{
					// Raw statuses are normalised. 8 raises XAException(106), 4 becomes 24767, 1
					// becomes 0 and 3 becomes 24761. The listed codes pass through, 25351 becomes
					// 17448 and any other value 24768.
					int result = doTransaction(xid, 3, 0);
					if (result == 8)
					{
						throw new XAException(106);
					}
					if (result == 4)
					{
						result = 24767;
					}
					else if (result == 1)
					{
						result = 0;
					}
					else if (result == 3)
					{
						result = 24761;
					}
					else
					{
						switch (result)
						{
							case 2054:
							case 2056:
							case 2091:
							case 2092:
							case 24756:
							case 24761:
							case 24767:
							case 24775:
								break;
							case 25351:
								result = 17448;
								break;
							default:
								result = 24768;
								break;
						}
					}
					return result;
				}
			}
		}

		[Throws(new string[] { "javax.transaction.xa.XAException" })]
		protected internal override int doForget(Xid xid)
		{
			lock (physicalConn)
			{
				lock (this)
				{
					// Local transactions cannot be forgotten and return 24771 without contacting
					// the server.
					if (OracleXid.isLocalTransaction(xid))
					{
						return 24771;
					}
					// A resume result of 24756 leads into recovery with one attempt. If the resume
					// succeeds, the branch is ended again, ignoring failures, and 24769 is
					// returned.
					int result = doStart(xid, TMRESUME);
					if (result != 24756)
					{
						if (result == 0)
						{
							try
							{
								doEnd(xid, 0, false);
							}
							catch (java.lang.Exception)
							{
							}
						}
						switch (result)
						{
							case 0:
							case 2079:
							case 24754:
							case 24761:
							case 24774:
							case 24776:
							case 25351:
								return 24769;
						}
						if (result == 24752)
						{
							return 24771;
						}
						return result;
					}
					return kputxrec(xid, 4, 1);
				}
			}
		}

		/// <summary>
		/// Statuses 4, 5 and 6 set heuristic[0] to 1 and return their own codes. Any other status
		/// returns 24762 and leaves the slot as given.
		/// </summary>
		internal int kpuho2oc(int status, int[] heuristic)
		{
			switch (status)
			{
				case 5:
				{
					heuristic[0] = 1;
					return 24764;
				}
				case 4:
				{
					heuristic[0] = 1;
					return 24765;
				}
				case 6:
				{
					heuristic[0] = 1;
					return 24766;
				}
				default:
				{
					return 24762;
				}
			}
		}

		static T4CXAResource()
		{
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
	}
}
