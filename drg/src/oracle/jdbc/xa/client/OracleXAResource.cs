/*
 * Adapts a JDBC connection to the JTA XAResource contract, driving each branch operation through
 * base-class hooks such as doStart, doEnd, doCommit, doPrepare, doRollback and doForget. The
 * constructor reads the server version and rejects servers below 8170, and versions below 9000
 * turn on stacking, where commit, prepare and rollback suspend the current branch around the call
 * and resume it afterwards. start and end save and restore the connection's auto-commit mode and
 * keep the base class's Xid list in step. Once that list empties, end leaves global transaction
 * mode; on 9000 and later, commit and rollback leave it before calling the server.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;
using javax.transaction.xa;

namespace oracle.jdbc.xa.client
{
	public class OracleXAResource : oracle.jdbc.xa.OracleXAResource
	{
		
		public const bool TRACE = false;
		
		public const bool PRIVATE_TRACE = false;
		
		/// <summary>
		/// Server version from the connection; it stays 0 when the lookup fails.
		/// </summary>
		private short m_version;
		
		/// <summary>
		/// True for versions below 9000; commit, prepare and rollback then suspend and resume the
		/// stacked branch around their server call.
		/// </summary>
		private bool needStackingForCommitRollbackPrepare;
		
		/// <summary>
		/// Paired PL/SQL call texts, an 816 form and a post_816 form per operation; each binds the
		/// return code as its first placeholder, and every post_816 form takes one more bind than
		/// its 816 form.
		/// </summary>
		private static string xa_start_816;
		
		private static string xa_start_post_816;
		
		private static string xa_end_816;
		
		private static string xa_end_post_816;
		
		private static string xa_commit_816;
		
		private static string xa_commit_post_816;
		
		private static string xa_prepare_816;
		
		private static string xa_prepare_post_816;
		
		private static string xa_rollback_816;
		
		private static string xa_rollback_post_816;
		
		private static string xa_forget_816;
		
		private static string xa_forget_post_816;
		
		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";
		
		/// <summary>
		/// When true, start ORs the loose-coupling flag into every start, even if the caller did
		/// not pass it.
		/// </summary>
		internal bool isTransLoose;
		
		[LineNumberTable(new byte[] {44, 234, 6, 199, 231, 102, 231, 87, 113, 158, 131, 237, 74, 237, 70}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public OracleXAResource(Connection c, oracle.jdbc.xa.OracleXAConnection oxac):base(c, oxac)
		{
			this.m_version = (short) (0);
			this.needStackingForCommitRollbackPrepare = false;
			this.isTransLoose = false;
			try
			{
				// If getVersionNumber throws, the SQLException is swallowed and m_version stays 0,
				// so the check below then throws XAER_PROTO.
				this.m_version = ((oracle.jdbc.@internal.OracleConnection) (object) c).getVersionNumber();
				this.needStackingForCommitRollbackPrepare = (this.m_version < 9000)?true:false;
			}
			catch (SQLException)
			{
			}
			
			// Example: version 8160 fails here, 8170 passes and still gets stacking because it is
			// below 9000.
			if (this.m_version < 8170)
			{
				throw new XAException(XAException.XAER_PROTO);
			}
		}
		
		/// <summary>
		/// Does no version check, so m_version stays 0 and stacking stays off.
		/// </summary>
		[LineNumberTable(new byte[] {31, 232, 19, 199, 231, 102, 231, 71}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public OracleXAResource()
		{
			this.m_version = (short) (0);
			this.needStackingForCommitRollbackPrepare = false;
			this.isTransLoose = false;
		}
		
		/// <summary>
		/// Returns null instead of throwing when serialization fails with an IOException.
		/// </summary>
		[LineNumberTable(new byte[] {163, 122, 149, 225, 71})]
		private static byte[] getSerializedBytes(javax.transaction.xa.Xid xid)
		{
			try
			{
				return oracle.jdbc.oracore.Util.serializeObject(xid);
			}
			catch (java.io.IOException)
			{
				return null;
			}
		}
		
		
		[LineNumberTable(new byte[] {108, 98, 226, 74, 227, 70, 205, 136, 137, 153, 233, 71, 251, 72, 237, 75, 255, 2, 71, 237, 69, 251, 72, 205, 135, 198, 233, 72, 199, 107, 253, 73, 226, 59, 130, 134, 232, 69}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override void  start(javax.transaction.xa.Xid x, int i)
		{
			try
			{
				if (x == null)
				{
					throw new XAException(XAException.XAER_INVAL);
				}
				
				// Isolation bits are pulled out before validation and ORed back in after it.
				int tmSerializable = i & OracleXAResource.ORAISOLATIONMASK;
				i &= - 65281;
				
				// The loose-coupling bit comes from the caller's flags or from isTransLoose.
				int tmTransLose = ((i & OracleXAResource.ORATRANSLOOSE) | (this.isTransLoose?OracleXAResource.ORATRANSLOOSE:0));
				i &= - 65537;
				
				// Rejects flags holding any bit outside the allowed mask, and loose bits that are
				// set but not equal to ORATRANSLOOSE.
				if (((i & 136314882) != i) || ((tmTransLose != 0) && ((tmTransLose & OracleXAResource.ORATRANSLOOSE) != OracleXAResource.ORATRANSLOOSE)))
				{
					throw new XAException(XAException.XAER_INVAL);
				}
				
				// Only one of the read-only, read-write or serializable values may be given, never
				// a mix.
				if (((tmSerializable & OracleXAResource.ORAISOLATIONMASK) != 0) && (tmSerializable != OracleXAResource.ORATMREADONLY) && (tmSerializable != OracleXAResource.ORATMREADWRITE) && (tmSerializable != OracleXAResource.ORATMSERIALIZABLE))
				{
					throw new XAException(XAException.XAER_INVAL);
				}
				
				// When any flag in this mask is set, isolation and loose-coupling bits are
				// refused.
				if ((i & 136314880) != 0)
				{
					
					if ((tmSerializable & OracleXAResource.ORAISOLATIONMASK) != 0 || (tmTransLose & OracleXAResource.ORATRANSLOOSE) != 0)
					{
						throw new XAException(XAException.XAER_INVAL);
					}
				}
				
				i |= tmSerializable | tmTransLose;
				
				// Auto-commit is switched off before the server call; the catch below restores it
				// only on XAException.
				this.saveAndAlterAutoCommitModeForGlobalTransaction();
				
				int ret = this.doStart(x, i);
				checkError(ret);
				
				bool[] isXaJoin = new bool[]{false};
				// Records the Xid as active, not suspended, in the base class list.
				this.createOrUpdateXid(x, false, isXaJoin);
			}
			catch (XAException)
			{
				this.restoreAutoCommitModeForGlobalTransaction();
				throw;
			}
		}
		
		[LineNumberTable(new byte[] {160, 235, 98, 226, 71, 227, 70, 205, 102, 230, 70, 205, 104, 105, 112, 131, 136, 140, 131, 107, 197, 195, 140, 196, 99, 162, 131, 110, 164, 167, 200, 110, 108, 136, 163, 105, 200, 102, 231, 71, 204, 73, 98, 194}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override void  end(javax.transaction.xa.Xid x, int flags)
		{
			
			int isXaJoin = 0;
			
			try
			{
				if (x == null)
				{
					throw new XAException(XAException.XAER_INVAL);
				}
				
				// Any flag outside this mask is rejected with XAER_INVAL.
				int flg = 638582786;
				
				if ((flags & flg) != flags)
				{
					throw new XAException(XAException.XAER_INVAL);
				}
				
				// Read before suspendStacked and the list updates below, which can change the
				// Xid's state.
				bool wasXidSuspended = this.isCurrentXidSuspended(x);
				
				javax.transaction.xa.Xid stackedXid = this.suspendStacked(x, flags);
				
				
				bool[] cur_join_indicator = new bool[]{false, false};
				
				int xidListSizeBeforeRemoval = 1;
				
				// TMSUSPEND keeps the Xid in the list, marked suspended; other flags go through
				// updateXidList, whose second indicator says whether the branch must be re-joined.
				if (flags == TMSUSPEND)
				{
					
					this.createOrUpdateXid(x, true, cur_join_indicator);
				}
				else
				{
					
					xidListSizeBeforeRemoval = (this.updateXidList(x, cur_join_indicator))?1:0;
					
					isXaJoin = (cur_join_indicator[1])?1:0;
				}
				
				if (isXaJoin == 0)
				{
					
					// A resume is also needed when updateXidList returned false on TMSUCCESS, or
					// when the Xid was suspended before this call.
					if ((xidListSizeBeforeRemoval == 0 && flags == TMSUCCESS))
					{
						
						isXaJoin = 1;
					}
					else
					{
						
						if (wasXidSuspended)
						{
							
							isXaJoin = 1;
						}
					}
				}
				int ret;
				// The branch is resumed with TMRESUME before it can be ended; if that fails, the
				// stacked branch is put back before checkError.
				if (isXaJoin != 0)
				{
					ret = this.doStart(x, TMRESUME);
					
					if (ret != 0)
					{
						
						this.resumeStacked(stackedXid);
						checkError(ret);
					}
				}
				
				ret = this.doEnd(x, flags, (bool)cur_join_indicator[0]);
				
				// The Xid leaves the list only after a successful TMSUCCESS end.
				if (flags == TMSUCCESS && ret == 0)
				{
					
					this.removeXidFromList(x);
				}
				
				if (stackedXid != null)
				{
					
					this.resumeStacked(stackedXid);
				}
				else
				{
					
					// With no stacked branch and no listed Xids, global mode is left and edc
					// cleared.
					if (this.isXidListEmpty())
					{
						
						exitGlobalTxnMode();
						this.edc = null;
					}
				}
				checkError(ret);
			}
			finally
			{
				// Runs on every exit, including thrown errors, so auto-commit is always restored.
				this.restoreAutoCommitModeForGlobalTransaction();
			}
		}
		
		[LineNumberTable(new byte[] {159, 10, 67, 98, 226, 70, 227, 70, 173, 99, 132, 162, 98, 104, 234, 70, 102, 167, 169, 239, 71, 214, 226, 61, 161, 130, 104, 231, 70, 201}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override void  commit(javax.transaction.xa.Xid x, bool b)
		{
			
			int onePhase = b?1:0;
			
			if (x == null)
			{
				throw new XAException(XAException.XAER_INVAL);
			}
			int one_phase;
			
			// Example: b true gives one_phase 1, a one-phase commit.
			if (onePhase != 0)
			{
				one_phase = 1;
			}
			else
			{
				one_phase = 0;
			}
			
			javax.transaction.xa.Xid stackedXid = null;
			
			if (this.needStackingForCommitRollbackPrepare)
			{
				
				stackedXid = this.suspendStacked(x);
			}
			else
			{
				
				// Without stacking, global mode is left before commit, so no branch is resumed
				// afterwards.
				exitGlobalTxnMode();
				this.edc = null;
			}
			int ret = doCommit(x, one_phase);
			
			// When the return code converts to XAER_RMFAIL, the connection is closed, any
			// SQLException from the close is ignored, and the stacked branch is not resumed.
			if (ret != 0 && OracleXAException.errorConvert(ret, XAException.XAER_RMFAIL) == XAException.XAER_RMFAIL)
			{
				try
				{
					this.connection.close();
				}
				catch (SQLException)
				{
				}
			}
			else
			{
				
				if (this.needStackingForCommitRollbackPrepare)
				{
					this.resumeStacked(stackedXid);
				}
			}
			
			// XAER_RMFAIL is passed as the conversion default for the return code.
			checkError(ret, XAException.XAER_RMFAIL);
		}
		
		[LineNumberTable(new byte[] {162, 40, 226, 69, 227, 70, 205, 98, 104, 136, 168, 104, 231, 70, 237, 70, 103, 236, 69}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override int prepare(javax.transaction.xa.Xid x)
		{
			
			if (x == null)
			{
				throw new XAException(XAException.XAER_INVAL);
			}
			
			javax.transaction.xa.Xid stackedXid = null;
			
			if (this.needStackingForCommitRollbackPrepare)
			{
				
				stackedXid = this.suspendStacked(x);
			}
			
			int ret = doPrepare(x);
			
			if (this.needStackingForCommitRollbackPrepare)
			{
				
				this.resumeStacked(stackedXid);
			}
			
			// Example: 0 and 3, the value of XAResource.XA_RDONLY, are returned as is; any other
			// code is thrown as OracleXAException built from the raw return code.
			int convertedRet = ret == 0?0:OracleXAException.errorConvert(ret);
			switch (convertedRet)
			{
				
				case 0: 
				
				
				case 3: 
					return convertedRet;
				
				
				default: 
					throw new OracleXAException(ret);
				
			}
		}
		
		[LineNumberTable(new byte[] {162, 153, 226, 69, 227, 70, 173, 232, 70, 231, 69}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override void  forget(javax.transaction.xa.Xid x)
		{
			
			if (x == null)
			{
				throw new XAException(XAException.XAER_INVAL);
			}
			
			int ret = doForget(x);
			
			checkError(ret);
		}
		
		[LineNumberTable(new byte[] {162, 249, 98, 226, 69, 227, 70, 205, 98, 104, 234, 70, 102, 167, 168, 104, 231, 70, 231, 69}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public override void  rollback(javax.transaction.xa.Xid x)
		{
			
			if (x == null)
			{
				throw new XAException(XAException.XAER_INVAL);
			}
			
			javax.transaction.xa.Xid stackedXid = null;
			
			// Same suspend and global-mode handling as commit, but the stacked branch is resumed
			// whatever doRollback returns.
			if (this.needStackingForCommitRollbackPrepare)
			{
				
				stackedXid = this.suspendStacked(x);
			}
			else
			{
				
				exitGlobalTxnMode();
				this.edc = null;
			}
			
			int ret = doRollback(x);
			
			if (this.needStackingForCommitRollbackPrepare)
			{
				
				this.resumeStacked(stackedXid);
			}
			
			checkError(ret);
		}
		
		/// <summary>
		/// Delegates to doDoTwoPhaseAction, whose base body throws XAER_PROTO unless a subclass
		/// overrides it.
		/// </summary>
		[LineNumberTable(new byte[] {163, 98, 108}), Throws(new string[] {"javax.transaction.xa.XAException"})]
		public virtual void  doTwoPhaseAction(int i1, int i2, string[] strarr, javax.transaction.xa.Xid[] xarr)
		{
			doDoTwoPhaseAction(i1, i2, strarr, xarr);
		}
		
		[LineNumberTable((ushort)986), Throws(new string[] {"javax.transaction.xa.XAException"})]
		protected internal virtual int  doDoTwoPhaseAction(int i1, int i2, string[] strarr, javax.transaction.xa.Xid[] xarr)
		{
			throw new XAException(XAException.XAER_PROTO);
		}
		
		[ModifiersAttribute(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		/// <summary>
		/// Fills the PL/SQL call texts once, when the class is first used.
		/// </summary>
		static OracleXAResource()
		{
			xa_start_816 = "begin ? := JAVA_XA.xa_start(?,?,?,?); end;";
			
			xa_start_post_816 = "begin ? := JAVA_XA.xa_start_new(?,?,?,?,?); end;";
			
			xa_end_816 = "begin ? := JAVA_XA.xa_end(?,?); end;";
			
			xa_end_post_816 = "begin ? := JAVA_XA.xa_end_new(?,?,?,?); end;";
			
			xa_commit_816 = "begin ? := JAVA_XA.xa_commit (?,?,?); end;";
			
			xa_commit_post_816 = "begin ? := JAVA_XA.xa_commit_new (?,?,?,?); end;";
			
			xa_prepare_816 = "begin ? := JAVA_XA.xa_prepare (?,?); end;";
			
			xa_prepare_post_816 = "begin ? := JAVA_XA.xa_prepare_new (?,?,?); end;";
			
			xa_rollback_816 = "begin ? := JAVA_XA.xa_rollback (?,?); end;";
			
			xa_rollback_post_816 = "begin ? := JAVA_XA.xa_rollback_new (?,?,?); end;";
			
			xa_forget_816 = "begin ? := JAVA_XA.xa_forget (?,?); end;";
			
			xa_forget_post_816 = "begin ? := JAVA_XA.xa_forget_new (?,?,?); end;";
			
		}
	}
}
