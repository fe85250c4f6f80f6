/*
 * Abstract base for an XA resource bound to one JDBC connection: it holds the connection, its XA
 * connection, a transaction timeout and a database-link name, and leaves start, end, commit,
 * prepare, forget and rollback to concrete types. Known transaction branches are kept in a singly
 * linked list of XidListEntry nodes, reached through xidHeadEntry, xidTailEntry and currentEntry,
 * and looked up by value with isSameXid. The convenience calls join, resume and suspend, plus the
 * stacked-suspend helpers, are expressed purely as the abstract start and end with TMJOIN,
 * TMRESUME or TMSUSPEND flags. List updates also switch the connection's transaction mode between
 * 1 (global, via enterGlobalTxnMode) and 0 (local, via exitGlobalTxnMode). Auto-commit is saved
 * and turned off before global work and restored afterwards.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.lang;
using java.sql;
using java.util;
using javax.transaction.xa;
using oracle.jdbc.@internal;

namespace oracle.jdbc.xa
{
	[Implements(new string[]
	{
		"javax.transaction.xa.XAResource"
	})]
	public abstract class OracleXAResource : java.lang.Object, XAResource
	{
		// Exposes xidHeadEntry as an untyped object; the setter casts, so assigning anything other
		// than an XidListEntry or null throws InvalidCastException.
		[NameSig("xidHead", "Loracle.jdbc.xa.OracleXAResource$XidListEntry;"), Modifiers(Modifiers.Protected)]
		protected internal object xidHead
		{
			[HideFromJava]
			get
			{
				return this.xidHeadEntry;
			}
			[HideFromJava]
			set
			{
				this.xidHeadEntry = (OracleXAResource.XidListEntry)value;
			}
		}

		// Same untyped view of xidTailEntry, with the same cast rule on assignment.
		[NameSig("xidTail", "Loracle.jdbc.xa.OracleXAResource$XidListEntry;"), Modifiers(Modifiers.Protected)]
		protected internal object xidTail
		{
			[HideFromJava]
			get
			{
				return this.xidTailEntry;
			}
			[HideFromJava]
			set
			{
				this.xidTailEntry = (OracleXAResource.XidListEntry)value;
			}
		}

		// Same untyped view of currentEntry, with the same cast rule on assignment.
		[Modifiers(Modifiers.Protected), NameSig("currentXidListEntry", "Loracle.jdbc.xa.OracleXAResource$XidListEntry;")]
		protected internal object currentXidListEntry
		{
			[HideFromJava]
			get
			{
				return this.currentEntry;
			}
			[HideFromJava]
			set
			{
				this.currentEntry = (OracleXAResource.XidListEntry)value;
			}
		}

		// One node of the branch list: the Xid, whether that branch is currently suspended, and
		// the link to the next node (null at the tail).
		[SourceFile("OracleXAResource.java"), InnerClass(null, 0)]
		internal sealed class XidListEntry : java.lang.Object
		{
			internal Xid xid;

			internal bool isSuspended;

			internal OracleXAResource.XidListEntry next;

			[Modifiers(Modifiers.Private | Modifiers.Final)]
			private OracleXAResource owner;

			[LineNumberTable(new byte[]
			{
				159,
				93,
				163,
				239,
				61,
				199,
				103,
				103
			}), MethodImpl(MethodImplOptions.NoInlining)]
			internal XidListEntry(OracleXAResource enclosing_0, Xid _x, bool _isSuspended)
			{
				// A new node always starts unlinked; createOrUpdateXid attaches it at the tail.
				this.owner = enclosing_0;
				this.next = null;
				this.xid = _x;
				this.isSuspended = _isSuspended;
			}
		}

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

		public const int XA_OK = 0;

		public const short DEFAULT_XA_TIMEOUT = 60;

		protected internal bool savedConnectionAutoCommit;

		protected internal bool savedXAConnectionAutoCommit;

		public const int TMNOFLAGS = 0;

		public const int TMNOMIGRATE = 2;

		public const int TMENDRSCAN = 8388608;

		public const int TMFAIL = 536870912;

		public const int TMMIGRATE = 1048576;

		public const int TMJOIN = 2097152;

		public const int TMONEPHASE = 1073741824;

		public const int TMRESUME = 134217728;

		public const int TMSTARTRSCAN = 16777216;

		public const int TMSUCCESS = 67108864;

		public const int TMSUSPEND = 33554432;

		public const int ORATMREADONLY = 256;

		public const int ORATMREADWRITE = 512;

		public const int ORATMSERIALIZABLE = 1024;

		// Covers bits 8 to 15, so it includes ORATMREADONLY (256), ORATMREADWRITE (512) and
		// ORATMSERIALIZABLE (1024).
		public const int ORAISOLATIONMASK = 65280;

		public const int ORATRANSLOOSE = 65536;

		protected internal Connection connection;

		protected internal OracleXAConnection xaconnection;

		protected internal int timeout;

		protected internal string dblink;

		private Connection logicalConnection;

		private string synchronizeBeforeRecoverNewCall;

		private string synchronizeBeforeRecoverOldCall;

		private string recoverySqlRows;

		protected internal Vector locallySuspendedTransactions;

		protected internal bool canBeMigratablySuspended;

		// Head of the branch list; null means the list is empty, which is what isXidListEmpty
		// tests.
		internal OracleXAResource.XidListEntry xidHeadEntry;

		// Last node, where new branches are appended; it is null exactly when the head is null.
		internal OracleXAResource.XidListEntry xidTailEntry;

		// Entry most recently passed to createOrUpdateXid; removeXidFromList does not clear it.
		internal OracleXAResource.XidListEntry currentEntry;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:41_PST_2008";

		public virtual void setLogicalConnection(Connection connection)
		{
			this.logicalConnection = connection;
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract void end(Xid xid, int flags);

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract void start(Xid xid, int flags);

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract void commit(Xid xid, bool onePhase);

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract int prepare(Xid xid);

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract void forget(Xid xid);

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public abstract void rollback(Xid xid);

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160,
			93,
			103,
			131,
			143,
			130,
			169
		})]
		internal OracleXAResource.XidListEntry getMatchingXidListEntry(Xid xid)
		{
			// Linear scan from the head that returns the first node whose Xid matches by value, or
			// null when none matches or the list is empty.
			for (OracleXAResource.XidListEntry xidListEntry = this.xidHeadEntry; xidListEntry != null; xidListEntry = xidListEntry.next)
			{
				if (this.isSameXid(xidListEntry.xid, xid))
				{
					return xidListEntry;
				}
			}
			return null;
		}

		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), LineNumberTable(new byte[]
		{
			163,
			210,
			147,
			108
		})]
		protected internal virtual void allowGlobalTxnModeOnly(int errorcode)
		{
			// Mode 1 is the value enterGlobalTxnMode sets, so this passes only while the
			// connection is in global mode. The cast throws if the connection is not an internal
			// OracleConnection.
			if (((oracle.jdbc.@internal.OracleConnection)this.connection).getTxnMode() != 1)
			{
				throw new XAException(errorcode);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), LineNumberTable(new byte[]
		{
			163,
			127,
			100,
			141,
			231,
			69
		})]
		public virtual bool setTransactionTimeout(int seconds)
		{
			// Zero is accepted and stored as is; only negative values are rejected, with
			// XAException code -5.
			if (seconds < 0)
			{
				throw new XAException(-5);
			}
			this.timeout = seconds;
			return true;
		}

		public virtual Connection getConnection()
		{
			return this.connection;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			159,
			65,
			99,
			136,
			227,
			69,
			100,
			201,
			105,
			136,
			212,
			108,
			231,
			70,
			99,
			134,
			103
		})]
		protected internal virtual void createOrUpdateXid(Xid xid, bool isSuspended, bool[] knownXid)
		{
			// The knownXid[0] flag is only ever set to true here, never cleared, so the caller
			// must initialise it to false.
			OracleXAResource.XidListEntry xidListEntry = this.getMatchingXidListEntry(xid);
			if (xidListEntry != null)
			{
				knownXid[0] = true;
				xidListEntry.isSuspended = isSuspended;
			}
			else
			{
				// An unknown Xid is appended at the tail. When the list is empty the new node
				// becomes both head and tail.
				xidListEntry = new OracleXAResource.XidListEntry(this, xid, isSuspended);
				if (this.xidTailEntry == null)
				{
					this.xidTailEntry = xidListEntry;
					this.xidHeadEntry = xidListEntry;
				}
				else
				{
					this.xidTailEntry.next = xidListEntry;
					this.xidTailEntry = xidListEntry;
				}
			}
			// Only an active (not suspended) branch switches the connection into global mode;
			// recording a suspended branch leaves the mode as it is.
			if (!isSuspended)
			{
				this.enterGlobalTxnMode();
			}
			this.currentEntry = xidListEntry;
		}

		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), LineNumberTable(new byte[]
		{
			161,
			40,
			162,
			byte.MaxValue,
			5,
			72,
			236,
			69,
			236,
			71
		})]
		protected internal virtual Xid suspendStacked(Xid xid1)
		{
			Xid result = null;
			// Applies only when some branch is current and it differs from xid1. What gets
			// suspended is the tail entry's Xid, which is returned so resumeStacked can restart
			// it; null means nothing was suspended.
			if (!this.isXidListEmpty() && this.currentEntry != null && !this.isSameXid(this.currentEntry.xid, xid1))
			{
				result = this.xidTailEntry.xid;
				// 33554432 is TMSUSPEND.
				this.end(result, 33554432);
			}
			return result;
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161,
			88,
			130,
			byte.MaxValue,
			13,
			71,
			232,
			70,
			236,
			69,
			236,
			69,
			236,
			71
		})]
		protected internal virtual Xid suspendStacked(Xid xid1, int flags)
		{
			Xid result = null;
			// Applies only when flags equals TMSUCCESS (67108864). The tail branch is suspended
			// with TMSUSPEND, then xid1 is restarted with TMRESUME (134217728). A connection not
			// in global mode fails first with code -3, before either call.
			if (flags == 67108864 && this.xidTailEntry != null && this.currentEntry != null && !this.isSameXid(this.currentEntry.xid, xid1))
			{
				this.allowGlobalTxnModeOnly(-3);
				result = this.xidTailEntry.xid;
				this.end(result, 33554432);
				this.start(xid1, 134217728);
			}
			return result;
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			161,
			141,
			227,
			70,
			140
		})]
		protected internal virtual void resumeStacked(Xid xid1)
		{
			// A null argument, meaning suspendStacked found nothing to suspend, makes this a
			// no-op.
			if (xid1 != null)
			{
				this.start(xid1, 134217728);
			}
		}

		[LineNumberTable(new byte[]
		{
			162,
			169,
			108
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void resume(Xid xid)
		{
			this.start(xid, 134217728);
		}

		[LineNumberTable(new byte[]
		{
			162,
			186,
			108
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void join(Xid xid)
		{
			this.start(xid, 2097152);
		}

		[LineNumberTable(new byte[]
		{
			162,
			202,
			108
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void suspend(Xid xid)
		{
			this.end(xid, 33554432);
		}

		[LineNumberTable(new byte[]
		{
			162,
			220,
			135,
			108
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void join(Xid xid, int seconds)
		{
			// The timeout is stored without the negative-value check that setTransactionTimeout
			// applies.
			this.timeout = seconds;
			this.start(xid, 2097152);
		}

		[LineNumberTable(new byte[]
		{
			162,
			240,
			135,
			108
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void resume(Xid xid, int seconds)
		{
			this.timeout = seconds;
			this.start(xid, 134217728);
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual int getTransactionTimeout()
		{
			return this.timeout;
		}

		[LineNumberTable(new byte[]
		{
			163,
			49,
			162,
			104,
			238,
			71,
			226,
			69,
			122,
			151,
			113,
			145,
			131,
			255,
			40,
			73,
			248,
			77,
			226,
			54,
			225,
			73,
			237,
			73
		}), MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual bool isSameRM(XAResource xaresource)
		{
			Connection connection;
			// A resource of any other type is never treated as the same resource manager.
			if (xaresource is OracleXAResource)
			{
				connection = ((OracleXAResource)xaresource).getConnection();
			}
			else
			{
				return false;
			}
			try
			{
				// A missing or closed local connection answers false. A SQLException while
				// checking is turned into XAException code -3.
				if (this.connection == null || ((oracle.jdbc.@internal.OracleConnection)this.connection).isClosed())
				{
					return false;
				}
			}
			catch (SQLException)
			{
				throw new XAException(-3);
			}
			string uRL;
			string protocolType;
			try
			{
				uRL = ((oracle.jdbc.@internal.OracleConnection)this.connection).getURL();
				protocolType = ((oracle.jdbc.@internal.OracleConnection)this.connection).getProtocolType();
				if (connection != null)
				{
					// Either of three tests makes the answer true: the two connections are equal,
					// their URLs are equal, or both report protocol "kprb". A null connection on
					// the other side falls through to false.
					return connection.Equals(this.connection) || java.lang.String.instancehelper_equals(((oracle.jdbc.@internal.OracleConnection)connection).getURL(), uRL) || (java.lang.String.instancehelper_equals(((oracle.jdbc.@internal.OracleConnection)connection).getProtocolType(), protocolType) && java.lang.String.instancehelper_equals(protocolType, "kprb"));
				}
			}
			catch (SQLException)
			{
				throw new XAException(-3);
			}
			return false;
		}

		[Throws(new string[]
		{
			"oracle.jdbc.xa.OracleXAException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			163,
			243,
			105,
			109
		})]
		protected internal virtual void checkError(int first, int second)
		{
			// Only the low 16 bits decide. For example, first = 65536 passes silently, while first
			// = 65537 throws because its low bits are 1.
			if ((first & 65535) != 0)
			{
				throw new OracleXAException(first, second);
			}
		}

		public virtual string getDBLink()
		{
			return this.dblink;
		}

		public virtual void setDBLink(string dblink)
		{
			this.dblink = dblink;
		}

		[Throws(new string[]
		{
			"oracle.jdbc.xa.OracleXAException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			163,
			237,
			105,
			108
		})]
		protected internal virtual void checkError(int first)
		{
			if ((first & 65535) != 0)
			{
				throw new OracleXAException(first);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160,
			144,
			100,
			130,
			103,
			103,
			103,
			103,
			byte.MaxValue,
			7,
			69,
			130,
			105,
			106,
			2,
			200,
			105,
			106,
			2,
			200
		})]
		internal bool isSameXid(Xid xid1, Xid xid2)
		{
			// Reference equality short-circuits, so two nulls compare equal. Past this point a
			// null xid1 or xid2 would throw on the method call.
			if (xid1 == xid2)
			{
				return true;
			}
			byte[] globalTransactionId = xid1.getGlobalTransactionId();
			byte[] globalTransactionId2 = xid2.getGlobalTransactionId();
			byte[] branchQualifier = xid1.getBranchQualifier();
			byte[] branchQualifier2 = xid2.getBranchQualifier();
			// A mismatched format id, any null id array, or a length difference means no match.
			// Two branches whose arrays are both null are therefore unequal unless they are the
			// same object.
			if (xid1.getFormatId() != xid2.getFormatId() || globalTransactionId == null || globalTransactionId2 == null || branchQualifier == null || branchQualifier2 == null || globalTransactionId.Length != globalTransactionId2.Length || branchQualifier.Length != branchQualifier2.Length)
			{
				return false;
			}
			// Byte-by-byte comparison of the global transaction id and then the branch qualifier.
			// For example, ids {1,2} and {1,3} fail at index 1.
			for (int i = 0; i < globalTransactionId.Length; i++)
			{
				if ((sbyte)globalTransactionId[i] != (sbyte)globalTransactionId2[i])
				{
					return false;
				}
			}
			for (int i = 0; i < branchQualifier.Length; i++)
			{
				if ((sbyte)branchQualifier[i] != (sbyte)branchQualifier2[i])
				{
					return false;
				}
			}
			return true;
		}

		protected internal bool isXidListEmpty()
		{
			return this.xidHeadEntry == null;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(290)]
		protected internal bool isCurrentXidSuspended(Xid xid1)
		{
			// True only when xid1 is the current entry and that entry is flagged suspended. A
			// different Xid that happens to be suspended elsewhere in the list gives false.
			return this.currentEntry != null && this.isSameXid(this.currentEntry.xid, xid1) && this.currentEntry.isSuspended;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			162,
			144,
			113,
			108,
			113,
			247,
			70,
			226,
			60,
			225,
			69
		}), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		protected internal virtual void saveAndAlterAutoCommitModeForGlobalTransaction()
		{
			try
			{
				// The order matters: a SQLException at any step silently skips the remaining
				// steps. The flags not yet saved then keep their earlier values, and the XA
				// connection may stay in auto-commit.
				this.savedConnectionAutoCommit = this.connection.getAutoCommit();
				this.connection.setAutoCommit(false);
				this.savedXAConnectionAutoCommit = this.xaconnection.getAutoCommit();
				this.xaconnection.setAutoCommit(false);
			}
			catch (SQLException)
			{
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160,
			248,
			98,
			104,
			131,
			98,
			100,
			233,
			71,
			136,
			200,
			198
		})]
		protected internal virtual bool updateXidList(Xid xid1, bool[] knownXid)
		{
			// knownXid needs at least two slots. Slot 0 is set true and slot 1 gets the suspended
			// flag only when the Xid is found; an unknown Xid leaves both slots and the
			// transaction mode untouched.
			bool result = false;
			OracleXAResource.XidListEntry matchingXidListEntry = this.getMatchingXidListEntry(xid1);
			if (matchingXidListEntry != null)
			{
				result = true;
				knownXid[0] = true;
				knownXid[1] = matchingXidListEntry.isSuspended;
				// A suspended branch switches the connection to global mode, while an active one
				// switches it back to local mode.
				if (matchingXidListEntry.isSuspended)
				{
					this.enterGlobalTxnMode();
				}
				else
				{
					this.exitGlobalTxnMode();
				}
			}
			return result;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			160,
			108,
			171,
			148,
			145,
			104,
			140,
			162,
			108,
			103,
			131,
			143,
			108,
			105,
			103,
			130,
			98,
			233,
			69
		})]
		protected internal bool removeXidFromList(Xid xid1)
		{
			if (!this.isXidListEmpty())
			{
				// Removing the head advances it. If that empties the list the tail is nulled too,
				// keeping the invariant that head and tail are null together.
				if (this.isSameXid(this.xidHeadEntry.xid, xid1))
				{
					this.xidHeadEntry = this.xidHeadEntry.next;
					if (this.xidHeadEntry == null)
					{
						this.xidTailEntry = this.xidHeadEntry;
					}
					return true;
				}
				OracleXAResource.XidListEntry next = this.xidHeadEntry.next;
				OracleXAResource.XidListEntry xidListEntry = this.xidHeadEntry;
				// Walks with a trailing pointer so the matching node can be unlinked. For example,
				// removing C from A→B→C sets B.next to null and moves the tail to B.
				while (next != null)
				{
					if (this.isSameXid(next.xid, xid1))
					{
						xidListEntry.next = next.next;
						if (this.xidTailEntry == next)
						{
							this.xidTailEntry = xidListEntry;
						}
						return true;
					}
					xidListEntry = next;
					next = next.next;
				}
			}
			// Also returned for an empty list. Only the first match is removed, and currentEntry
			// may still point at the removed node.
			return false;
		}

		[MethodImpl(MethodImplOptions.NoInlining), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), LineNumberTable(new byte[]
		{
			162,
			116,
			251,
			70,
			113,
			252,
			70,
			226,
			60,
			225,
			70
		})]
		protected internal virtual void restoreAutoCommitModeForGlobalTransaction()
		{
			// Restores only when the connection had auto-commit on before and is no longer in
			// global mode (1). The XA connection's saved flag is restored only under that same
			// condition, and a SQLException there is ignored.
			if (this.savedConnectionAutoCommit && ((oracle.jdbc.@internal.OracleConnection)this.connection).getTxnMode() != 1)
			{
				try
				{
					this.connection.setAutoCommit(this.savedConnectionAutoCommit);
					this.xaconnection.setAutoCommit(this.savedXAConnectionAutoCommit);
				}
				catch (SQLException)
				{
				}
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			163,
			228,
			113
		})]
		protected internal virtual void enterGlobalTxnMode()
		{
			((oracle.jdbc.@internal.OracleConnection)this.connection).setTxnMode(1);
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			163,
			220,
			113
		})]
		protected internal virtual void exitGlobalTxnMode()
		{
			((oracle.jdbc.@internal.OracleConnection)this.connection).setTxnMode(0);
		}

		[MethodImpl(MethodImplOptions.Synchronized | MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			103,
			135,
			104,
			109
		}), Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		})]
		public virtual void setConnection(Connection connection)
		{
			// The field is assigned before the check, so a null argument is stored and then
			// rejected with XAException code -7.
			this.connection = connection;
			if (this.connection == null)
			{
				throw new XAException(-7);
			}
		}

		[LineNumberTable(new byte[]
		{
			65,
			232,
			159,
			182,
			103,
			231,
			103,
			103,
			103,
			104,
			167,
			231,
			72,
			171,
			203,
			235,
			69,
			235,
			69,
			231,
			160,
			77,
			103,
			103,
			231,
			159,
			184
		}), MethodImpl(MethodImplOptions.NoInlining)]
		public OracleXAResource()
		{
			this.savedConnectionAutoCommit = false;
			this.savedXAConnectionAutoCommit = false;
			this.connection = null;
			this.xaconnection = null;
			// Matches DEFAULT_XA_TIMEOUT.
			this.timeout = 60;
			this.dblink = null;
			this.logicalConnection = null;
			this.synchronizeBeforeRecoverNewCall = "BEGIN sys.dbms_xa.dist_txn_sync \n; END;";
			this.synchronizeBeforeRecoverOldCall = "BEGIN sys.dbms_system.dist_txn_sync(0) \n; END;";
			this.recoverySqlRows = "SELECT formatid, globalid, branchid FROM SYS.DBA_PENDING_TRANSACTIONS";
			this.locallySuspendedTransactions = new Vector();
			this.canBeMigratablySuspended = false;
			this.xidHeadEntry = null;
			this.xidTailEntry = null;
			this.currentEntry = null;
		}

		[Throws(new string[]
		{
			"javax.transaction.xa.XAException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			80,
			232,
			159,
			167,
			103,
			231,
			103,
			103,
			103,
			104,
			167,
			231,
			72,
			171,
			203,
			235,
			69,
			235,
			69,
			231,
			160,
			77,
			103,
			103,
			231,
			8,
			103,
			135,
			104,
			109
		})]
		public OracleXAResource(Connection c, OracleXAConnection oxac)
		{
			this.savedConnectionAutoCommit = false;
			this.savedXAConnectionAutoCommit = false;
			this.connection = null;
			this.xaconnection = null;
			this.timeout = 60;
			this.dblink = null;
			this.logicalConnection = null;
			this.synchronizeBeforeRecoverNewCall = "BEGIN sys.dbms_xa.dist_txn_sync \n; END;";
			this.synchronizeBeforeRecoverOldCall = "BEGIN sys.dbms_system.dist_txn_sync(0) \n; END;";
			this.recoverySqlRows = "SELECT formatid, globalid, branchid FROM SYS.DBA_PENDING_TRANSACTIONS";
			this.locallySuspendedTransactions = new Vector();
			this.canBeMigratablySuspended = false;
			this.xidHeadEntry = null;
			this.xidTailEntry = null;
			this.currentEntry = null;
			// The XA connection is stored before the null check, so a null connection leaves oxac
			// recorded and then throws XAException code -7.
			this.connection = c;
			this.xaconnection = oxac;
			if (this.connection == null)
			{
				throw new XAException(-7);
			}
		}
	}
}
