/*
 * Drives one database session over a network protocol stream: logon checks the credentials,
 * connect opens the transport and negotiates protocol and character sets, and logon then builds
 * message objects that share one marshalling engine before negotiating types, version and
 * authentication. Later calls check isLoggedOn, call needLine, then marshal a request and read the
 * reply through a message object. Queued cursor closes, end-to-end values and context namespaces
 * are flushed ahead of logoff, commit, rollback and proxy calls. An IOException passes through
 * handleIOException, which drops the transport and marks the session logged off, before it
 * surfaces as a SQLException.
 */
using System;

namespace oracle.jdbc.driver
{
	/// <summary>
	/// The connection acts as its own BFILE, BLOB and CLOB access object: the three create*DBAccess
	/// methods return this. So every LOB call shares the same transport, the same marshalling
	/// engine and the same synchronized monitor as statement traffic. Disposing the object through
	/// IDisposable goes through close.
	/// </summary>
	[global::IKVM.Attributes.Modifiers(global::IKVM.Attributes.Modifiers.Super)]
	[global::IKVM.Attributes.Implements(new string[] { "oracle.sql.BfileDBAccess", "oracle.sql.BlobDBAccess", "oracle.sql.ClobDBAccess" })]
	sealed class T4CConnection : oracle.jdbc.driver.PhysicalConnection, oracle.sql.BfileDBAccess, oracle.sql.BlobDBAccess, oracle.sql.ClobDBAccess, global::System.IDisposable
	{
		// The body is empty. Because the class declares an explicit static constructor, calling
		// this static method still forces that constructor to run if it has not run yet.
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[System.Runtime.CompilerServices.SpecialName]
		public static void ecj()
		{
		}
		
		// This guard runs at the start of nearly every round-trip method. It raises SQL error 430
		// whenever isLoggedOn is false, which happens before logon finishes, after logoff or
		// internalClose, and after handleIOException. The traceinfo argument has no effect on the
		// outcome.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 249, 232, 69, 138 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void assertLoggedOn(string traceinfo)
		{
			if (!isLoggedOn)
				DatabaseError.throwSqlException(430);
		}
		
		// Flushes queued work into the outgoing buffer so that it travels with the next request.
		// Callers marshal their own message right after this, so the queued items precede it on
		// the wire. It sends pending closes first, then changed end-to-end values, then
		// application-context namespaces.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 70, 230, 72, 181, 189, 102, 106, 9, 230, 69, 135, 141, 141, 113, 
			135, 19, 230, 69, 139 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void sendPiggyBackedMessages()
		{
			this.sendPiggyBackedClose();
			if (this.endToEndAnyChanged && this.versionNumber >= 10000)
			{
				this.oscid.marshal(this.endToEndHasChanged, this.endToEndValues, this.endToEndECIDSequenceNumber);
				// Clears all four per-entry change flags after they were marshalled, so the same
				// values are not sent again on the next round trip. The loop assumes
				// endToEndHasChanged holds at least 4 entries.
				int i = 0;
				while (i < 4)
				{
					if (this.endToEndHasChanged[i])
						this.endToEndHasChanged[i] = false;
					i++;
				}
			}
			this.endToEndAnyChanged = false;
			if (!this.namespaces.isEmpty())
			{
				if (this.versionNumber >= 10200)
				{
					// Takes a snapshot array of the map's values before marshalling. The map is
					// therefore not walked while okeyval runs, and each Namespace is sent once, in
					// whatever order the Hashtable yields.
					object[] array = this.namespaces.values().toArray();
					for (int j = 0; j < array.Length; j++)
					{
						this.okeyval.marshal((global::oracle.jdbc.driver.Namespace)array[j]);
					}
				}
				this.namespaces.clear();
			}
		}
		
		// Each queue is an int array plus an offset that counts the used slots. Example: with
		// queryToCloseOffset 3, the first three entries of queryToClose go out in one close
		// message and the offset returns to 0. Queries are sent before statements, and an empty
		// queue sends nothing.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 109, 137, 107, 151, 199, 137, 107, 151, 135 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException", "java.io.IOException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		private void sendPiggyBackedClose()
		{
			if (this.queryToCloseOffset > 0)
			{
				// initCloseQuery has to run before marshal, because it selects the kind of close
				// that the shared close8 object encodes. The same object is reused for statement
				// closes below.
				this.close8.initCloseQuery();
				this.close8.marshal(this.queryToClose, this.queryToCloseOffset);
				this.queryToCloseOffset = 0;
			}
			if (this.cursorToCloseOffset > 0)
			{
				this.close8.initCloseStatement();
				this.close8.marshal(this.cursorToClose, this.cursorToCloseOffset);
				this.cursorToCloseOffset = 0;
			}
		}
		
		// Raises a java.lang.NullPointerException with a fixed text, not a SQLException. A locator
		// whose shareBytes() is null therefore fails with an unchecked exception before any
		// network traffic. The methodName argument does not appear in the message.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 15, 227, 69, 240, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.lang.NullPointerException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void assertNotNull(byte[] bytes, string methodName)
		{
			if (bytes == null)
				throw new global::java.lang.NullPointerException("bytes are null");
		}
		
		// Puts the connection into a dead state after a transport failure. It sets the engine's
		// pipeState to -1 and disconnects the transport, which makes a later doCancel return
		// without sending anything. It then clears isLoggedOn and sets lifecycle to 4. The io
		// argument is not rethrown here, so each caller raises it itself afterwards.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 51, 108, 255, 1, 71, 226, 59, 225, 71, 103, 103 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void handleIOException(global::java.io.IOException io)
		{
			try
			{
				this.mare.pipeState = -1;
				this.net.disconnect();
			}
			catch (global::System.Exception _chained_io_3)
			{
				// A failure during disconnect is ignored when it maps to a java.lang.Exception.
				// Anything that does not map, such as a Java Error, is rethrown. Either way, the
				// state changes below run only on the ignored path.
				if ((object)global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(_chained_io_3, global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
			this.isLoggedOn = false;
			this.lifecycle = 4;
		}
		
		// Opens the transport and runs the protocol negotiation. It also sets up character-set
		// conversion on the shared engine, and logon later builds every message object on that
		// engine. A null connect string or a null properties object raises error 433 before any
		// socket work starts.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 212, 230, 71, 234, 73, 203, 255, 0, 72, 226, 58, 225, 69, 241, 70, 
			113, 242, 70, 145, 107, 235, 70, 108, 108, 169, 185, 217, 209, 240, 70, 121, 147, 179, 156, 209 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.io.IOException", "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void connect(string connectString, global::java.util.Properties connectionProperties)
		{
			if (connectString == null || connectionProperties == null)
				DatabaseError.throwSqlException(433);
			this.net = new global::oracle.net.ns.NSProtocol();
			try
			{
				this.net.connect(connectString, connectionProperties);
			}
			catch (global::oracle.net.ns.NetException _ex)
			{
				// A NetException from the transport is rethrown as a plain IOException that keeps
				// only its message. In logon, that IOException lands in the IOException handler,
				// which calls handleIOException and raises a SQLException.
				global::oracle.net.ns.NetException ne = global::IKVM.Runtime.ByteCodeHelper.MapException<global::oracle.net.ns.NetException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				string message = ne.getMessage();
				throw new global::java.io.IOException(message);
			}
			// The engine wraps the new transport. oer and pro are built on it, so it must exist
			// before any of them is marshalled. The pro exchange on the next lines is the first
			// request and reply of the session.
			this.mare = new oracle.jdbc.driver.T4CMAREngine(this.net);
			this.oer = new oracle.jdbc.driver.T4CTTIoer(this.mare, this);
			this.pro = new oracle.jdbc.driver.T4C8TTIpro(this.mare);
			this.pro.marshal();
			this.pro.receive();
			int serverVersion = this.pro.getOracleVersion();
			int serverCharSet = this.pro.getCharacterSet();
			// The driver character set comes from the server's character set and version. The cast
			// keeps only the low 16 bits of each value.
			int driverCharSet = DBConversion.findDriverCharSet((short)serverCharSet, (short)serverVersion);
			this.conversion = new oracle.jdbc.driver.DBConversion((short)serverCharSet, (short)driverCharSet, this.pro.getncharCHARSET());
			// Server-side conversion is turned on only when the driver charset differs from the
			// server charset. For example, if findDriverCharSet returns the server's own value, no
			// conversion flag is set.
			this.mare.types.setServerConversion(driverCharSet != serverCharSet);
			this.mare.types.setVersion((short)serverVersion);
			// When the driver charset is multibyte, the type flags become 1 if the server charset
			// is also multibyte and 2 otherwise. For a single-byte driver charset, the flags
			// reported by the server are used as they are.
			if (DBConversion.isCharSetMultibyte((short)driverCharSet))
			{
				if (DBConversion.isCharSetMultibyte(this.pro.getCharacterSet()))
					this.mare.types.setFlags(1);
				else
					this.mare.types.setFlags(2);
			}
			else
				this.mare.types.setFlags((byte)this.pro.getFlags());
			// The engine gets the conversion object last, after types are configured. Later
			// unmarshalling of character data on this engine reads it from mare.conv.
			this.mare.conv = this.conversion;
		}
		
		// Ends the session on the server and closes the transport, under the connection monitor.
		// assertLoggedOn throws on a session that is not logged on, and the finally block still
		// clears isLoggedOn. When lifecycle is 8, the method returns without sending anything, but
		// the finally block still runs.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 88, 107, 248, 94, 79, 232, 37, 102, 109, 107, 139, 248, 86, 77, 199, 
			228, 40, 225, 72, 135, 137, 234, 72, 74, 194, 194 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override void logoff()
		{
			try
			{
				this.assertLoggedOn("T4CConnection.logoff");
				if (this.lifecycle == 8)
					return;
				// Queued closes and context changes are flushed first, so they reach the server
				// before function code 9 ends the session. disconnect is called only after the
				// reply has been received.
				this.sendPiggyBackedMessages();
				this.commoncall.init(9);
				this.commoncall.marshal();
				this.commoncall.receive();
				this.net.disconnect();
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				// handleIOException has already set lifecycle to 4 and disconnected the transport.
				// The test that follows therefore lets the IOException surface as a SQLException.
				this.handleIOException(io);
				if (this.lifecycle != 8)
				{
					DatabaseError.throwSqlException(io);
				}
			}
			finally
			{
				this.isLoggedOn = false;
			}
		}
		
		// Commits under the connection monitor. It first flushes the queued messages, then sends
		// commoncall with function code 14 and waits for the reply. A transport failure leaves the
		// session logged off and raises a SQLException.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 150, 107, 102, 109, 107, 253, 78, 226, 52, 225, 71, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override void doCommit()
		{
			try
			{
				this.assertLoggedOn("T4CConnection.do_commit");
				this.sendPiggyBackedMessages();
				this.commoncall.init(14);
				this.commoncall.marshal();
				this.commoncall.receive();
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Same sequence as doCommit, but commoncall is sent with function code 15. Pending closes
		// and namespaces still go out first, because sendPiggyBackedMessages runs before the call
		// is marshalled.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 161, 194, 107, 102, 109, 107, 253, 78, 226, 52, 225, 71, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override void doRollback()
		{
			try
			{
				this.assertLoggedOn("T4CConnection.do_rollback");
				this.sendPiggyBackedMessages();
				this.commoncall.init(15);
				this.commoncall.marshal();
				this.commoncall.receive();
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// No message is sent and no field changes, so nothing reaches the server here.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override void doSetAutoCommit(bool autoCommit)
		{
		}
		
		// No round trip is made. The statement only gets cursor id 0, and the method still throws
		// if the session is not logged on.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 18, 203, 199 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public override void open(oracle.jdbc.driver.OracleStatement statement)
		{
			this.assertLoggedOn("T4CConnection.open");
			statement.setCursorId(0);
		}
		
		// Decodes the version bytes that ver received during logon as UTF-8. An
		// UnsupportedEncodingException is raised as a SQLException, and then s stays null only on
		// that thrown path.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 37, 139, 98, 204, 254, 77, 226, 53, 225, 71, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override string doGetDatabaseProductVersion()
		{
			this.assertLoggedOn("T4CConnection.do_getDatabaseProductVersion");
			string s = null;
			byte[] bytes = this.ver.getVersion();
			try
			{
				s = global::java.lang.String.newhelper(bytes, "UTF8");
			}
			catch (global::java.io.UnsupportedEncodingException _ex)
			{
				global::java.io.UnsupportedEncodingException uee = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.UnsupportedEncodingException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				DatabaseError.throwSqlException(uee);
			}
			return s;
		}
		
		// Returns the version number that ver read at logon, narrowed to a short. Values such as
		// 10200 fit without change, and no round trip is made.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 72, 139, 204 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		internal override short doGetVersionNumber()
		{
			this.assertLoggedOn("T4CConnection.do_getVersionNumber");
			int version = this.ver.getVersionNumber();
			return (short)version;
		}
		
		// Wraps a ref-cursor value received in row data as a new child statement. The cursor id is
		// unmarshalled from data. The child is marked open and server-side, shares the parent's
		// sqlObject, and is registered with cursor through addChild.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 84, 201, 141, 135, 199, 108, 103, 249, 76, 226, 54, 225, 69, 103, 230, 
			70, 103, 135 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override oracle.jdbc.driver.OracleStatement RefCursorBytesToStatement(byte[] data, oracle.jdbc.driver.OracleStatement cursor)
		{
			// The statement is built with -1 for both numeric constructor arguments. Its cursor id
			// is then set from the unmarshalled value rather than through open().
			oracle.jdbc.driver.T4CStatement sc = new oracle.jdbc.driver.T4CStatement(this, -1, -1);
			int cursorId;
			try
			{
				cursorId = this.mare.unmarshalRefCursor(data);
				sc.setCursorId(cursorId);
				sc.isOpen = true;
				sc.sqlObject = cursor.sqlObject;
				sc.serverCursor = true;
				cursor.addChild(sc);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			// These flags are cleared so the child is not parsed again: its SQL belongs to a
			// cursor the server already holds. They are set only on the success path, because the
			// catch block always ends by raising.
			sc.sqlStringChanged = false;
			sc.needToParse = false;
			return sc;
		}
		
		// Interrupts a running request. The method is not synchronized, so it can run while
		// another thread holds the monitor inside a round trip. The action depends on the engine's
		// pipeState.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 162, 132, 191, 54, 129, 107, 159, 5, 191, 14, 255, 15, 90, 226, 40, 226, 
			71, 231, 81, 226, 52, 226, 71, 104, 231, 70 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void doCancel()
		{
			try
			{
				switch (this.mare.pipeState)
				{
				// pipeState -1, which handleIOException sets after a transport failure, returns at
				// once without setting sentCancel.
				case -1:
					return;
				// State 1 sends a break and state 2 sends an interrupt. Any other state sends
				// nothing but still falls through and sets sentCancel to true.
				case 1:
					this.net.sendBreak();
					break;
				case 2:
					this.net.sendInterrupt();
					break;
				}
				this.mare.sentCancel = true;
			}
			catch (global::oracle.net.ns.NetException _ex)
			{
				// A NetException is raised as a SQLException without handleIOException, so the
				// session stays marked logged on. The general IOException below does drop the
				// connection.
				global::oracle.net.ns.NetException ne = global::IKVM.Runtime.ByteCodeHelper.MapException<global::oracle.net.ns.NetException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				DatabaseError.throwSqlException(ne);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Opens a proxy session on top of the current one. It authenticates with the given type
		// and properties against the current sessionId and serialNumber, reads the new session's
		// ids, and switches to it through oses. The user in place before the switch is kept in
		// savedUser.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 131, 198, 121, 139, 108, 172, 142, 140, 100, 147, 135, 249, 75, 226, 55, 
			225, 69, 230, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void doProxySession(int type, global::java.util.Properties pxyclient)
		{
			try
			{
				this.sendPiggyBackedMessages();
				this.auth.marshalOauth(type, pxyclient, this.sessionId, this.serialNumber);
				this.auth.receiveOauth();
				int pxysessionId = this.auth.getSessionId();
				int pxyserialNumber = this.auth.getSerialNumber();
				this.oses.marshal(pxysessionId, pxyserialNumber, 1);
				this.savedUser = this.user;
				// Type 1 takes the user name from the PROXY_USER_NAME property, and a missing key
				// yields null. Every other type sets user to null.
				if (type == 1)
					this.user = pxyclient.getProperty("PROXY_USER_NAME");
				else
					this.user = null;
				this.isProxy = true;
			}
			catch (global::java.io.IOException _ex)
			{
				// Transport failures here skip handleIOException, so isLoggedOn and lifecycle stay
				// unchanged and only a SQLException is raised.
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Ends the proxy session with function code 9, the same code logoff uses. It then marshals
		// oses with the original sessionId and serialNumber to switch back, and restores the user
		// saved by doProxySession.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 169, 102, 109, 107, 171, 152, 254, 75, 226, 55, 225, 69, 230, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void closeProxySession()
		{
			try
			{
				this.sendPiggyBackedMessages();
				this.commoncall.init(9);
				this.commoncall.marshal();
				this.commoncall.receive();
				this.oses.marshal(this.sessionId, this.serialNumber, 1);
				this.user = this.savedUser;
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// The returned Properties object is created once and reused. Each call refreshes it and
		// hands back the same instance, so callers that keep it see later updates.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 163, 193, 104, 171, 109, 209, 223, 12, 223, 12, 223, 12, 255, 12, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public override global::java.util.Properties getServerSessionInfo()
		{
			if (this.sessionProperties == null)
				this.sessionProperties = new global::java.util.Properties();
			// For versions below 10200, the values come from queryFCFProperties. Otherwise four
			// keys are copied from the connection values that auth received at logon. Each missing
			// source key is stored as an empty string rather than being left out.
			if (this.getVersionNumber() < 10200)
			{
				this.queryFCFProperties(this.sessionProperties);
			}
			else
			{
				this.sessionProperties.setProperty(SERVER_HOST, this.auth.connectionValues.getProperty("AUTH_SC_SERVER_HOST", ""));
				this.sessionProperties.setProperty(INSTANCE_NAME, this.auth.connectionValues.getProperty("AUTH_SC_INSTANCE_NAME", ""));
				this.sessionProperties.setProperty(DATABASE_NAME, this.auth.connectionValues.getProperty("AUTH_SC_DBUNIQUE_NAME", ""));
				this.sessionProperties.setProperty(SERVICE_NAME, this.auth.connectionValues.getProperty("AUTH_SC_SERVICE_NAME", ""));
			}
			return this.sessionProperties;
		}
		
		// Returns this connection, so BLOB operations run through the methods below and share this
		// monitor and transport.
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public override global::oracle.sql.BlobDBAccess createBlobDBAccess()
		{
			return this;
		}
		
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public override global::oracle.sql.ClobDBAccess createClobDBAccess()
		{
			return this;
		}
		
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		public override global::oracle.sql.BfileDBAccess createBfileDBAccess()
		{
			return this;
		}
		
		// Asks the server for a BFILE's length. The locator bytes are checked for null, then
		// needLine runs before bfileMsg marshals the request. On an IOException the connection is
		// dropped and a SQLException is raised, so 0 is never returned from a failed read.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 15, 107, 145, 134, 195, 255, 5, 78, 226, 52, 225, 71, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public long length(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("length");
			this.assertNotNull(bfile.shareBytes(), "length");
			this.needLine();
			long retVal = 0L;
			try
			{
				retVal = this.bfileMsg.getLength(bfile.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal;
		}
		
		// Positions are 1-based: a start below 1 raises error 68. The search runs through
		// LobPlsqlUtil.hasPattern, and a result of 0 is mapped to -1. Example: 0 becomes -1, and 5
		// stays 5.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 64, 133, 236, 71, 137, 235, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public long position(oracle.sql.BFILE father, byte[] pattern, long start)
		{
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			long retVal = oracle.sql.LobPlsqlUtil.hasPattern(father, pattern, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// Same 1-based start check and 0-to-minus-one mapping as the byte-array overload. Here the
		// pattern is another BFILE, searched for with LobPlsqlUtil.isSubLob.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 102, 133, 236, 71, 137, 235, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public long position(oracle.sql.BFILE father, oracle.sql.BFILE pattern, long start)
		{
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			long retVal = oracle.sql.LobPlsqlUtil.isSubLob(father, pattern, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// Reads up to retBytes bytes, starting at the 1-based retStart, into buf. A retStart below
		// 1 raises error 68. A retBytes of zero or less, or a null buf, returns 0 without any
		// round trip. The count returned by bfileMsg.read is narrowed to int.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 136, 235, 69, 133, 236, 72, 104, 130, 134, 131, 195, 255, 10, 79, 226, 
			51, 225, 72, 103, 230, 73 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int getBytes(oracle.sql.BFILE bfile, long retStart, int retBytes, byte[] buf)
		{
			this.assertLoggedOn("getBytes");
			if (retStart < 1L)
				DatabaseError.throwSqlException(68, "getBytes()");
			if (retBytes <= 0 || buf == null)
				return 0;
			this.needLine();
			long retVal = 0L;
			if (retBytes != 0)
			{
				try
				{
					retVal = this.bfileMsg.read(bfile.shareBytes(), retStart, retBytes, buf);
				}
				catch (global::java.io.IOException _ex)
				{
					global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					this.handleIOException(io);
					DatabaseError.throwSqlException(io);
				}
			}
			return (int)retVal;
		}
		
		// Reads the file name through LobPlsqlUtil once the session and locator checks pass. The
		// method is not synchronized, unlike most of the BFILE calls here.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 198, 107, 145, 199 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public string getName(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("getName");
			this.assertNotNull(bfile.shareBytes(), "getName");
			string name = oracle.sql.LobPlsqlUtil.fileGetName(bfile);
			return name;
		}
		
		// Same checks as getName; the directory alias comes from LobPlsqlUtil.fileGetDirAlias.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 221, 107, 145, 199 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public string getDirAlias(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("getDirAlias");
			this.assertNotNull(bfile.shareBytes(), "getDirAlias");
			string dir = oracle.sql.LobPlsqlUtil.fileGetDirAlias(bfile);
			return dir;
		}
		
		// Opens the file with the fixed mode value 11. open(BFILE, int) below sends the caller's
		// mode instead.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 164, 243, 107, 145, 198, 255, 7, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void openFile(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("openFile");
			this.assertNotNull(bfile.shareBytes(), "openFile");
			this.needLine();
			try
			{
				this.bfileMsg.open(bfile.shareBytes(), 11);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Uses the same bfileMsg.isOpen request as isOpen(BFILE). The boolean passes through an
		// int so the value before the try can serve as a default.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 29, 107, 145, 134, 194, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public bool isFileOpen(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("openFile");
			this.assertNotNull(bfile.shareBytes(), "openFile");
			this.needLine();
			int retVal = 0;
			try
			{
				retVal = (this.bfileMsg.isOpen(bfile.shareBytes()) ? 1 : 0);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal != 0;
		}
		
		// Sends an existence check for the file behind the locator. It follows the same guard,
		// needLine and error path as the other BFILE calls.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 75, 107, 145, 134, 194, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public bool fileExists(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("fileExists");
			this.assertNotNull(bfile.shareBytes(), "fileExists");
			this.needLine();
			int retVal = 0;
			try
			{
				retVal = (this.bfileMsg.doesExist(bfile.shareBytes()) ? 1 : 0);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal != 0;
		}
		
		// Sends the same bfileMsg.close request as close(BFILE), under the same checks.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 118, 107, 145, 198, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void closeFile(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("closeFile");
			this.assertNotNull(bfile.shareBytes(), "closeFile");
			this.needLine();
			try
			{
				this.bfileMsg.close(bfile.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 159, 107, 145, 198, 255, 6, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void open(oracle.sql.BFILE bfile, int mode)
		{
			this.assertLoggedOn("open");
			this.assertNotNull(bfile.shareBytes(), "open");
			this.needLine();
			try
			{
				this.bfileMsg.open(bfile.shareBytes(), mode);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 197, 107, 145, 198, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void close(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("close");
			this.assertNotNull(bfile.shareBytes(), "close");
			this.needLine();
			try
			{
				this.bfileMsg.close(bfile.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Asks the server whether the file is open. A transport failure drops the connection and
		// raises, so false comes back only from a reply.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 165, 236, 107, 145, 134, 194, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public bool isOpen(oracle.sql.BFILE bfile)
		{
			this.assertLoggedOn("isOpen");
			this.assertNotNull(bfile.shareBytes(), "isOpen");
			this.needLine();
			int retVal = 0;
			try
			{
				retVal = (this.bfileMsg.isOpen(bfile.shareBytes()) ? 1 : 0);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal != 0;
		}
		
		// An offset of 0 chooses the stream constructor without an offset, and any other value is
		// passed through. Example: offset 0 uses the two-argument form, and offset 10 uses the
		// three-argument form with 10.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 28, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.InputStream newInputStream(oracle.sql.BFILE bfile, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleBlobInputStream(bfile, format);
			return new oracle.jdbc.driver.OracleBlobInputStream(bfile, format, offset);
		}
		
		// Wraps the BFILE's binary stream in a converter that uses the DBConversion built in
		// connect. The format value is passed through unchanged.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 55, 145, 243, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.InputStream newConversionInputStream(oracle.sql.BFILE bfile, int format)
		{
			this.assertNotNull(bfile.shareBytes(), "newConversionInputStream");
			oracle.jdbc.driver.OracleConversionInputStream ocis = new oracle.jdbc.driver.OracleConversionInputStream(this.conversion, bfile.getBinaryStream(), format);
			return ocis;
		}
		
		// Same as newConversionInputStream but yields a Reader over the binary stream, using the
		// same connection-wide DBConversion.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 82, 145, 243, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.Reader newConversionReader(oracle.sql.BFILE bfile, int format)
		{
			this.assertNotNull(bfile.shareBytes(), "newConversionReader");
			oracle.jdbc.driver.OracleConversionReader ocr = new oracle.jdbc.driver.OracleConversionReader(this.conversion, bfile.getBinaryStream(), format);
			return ocr;
		}
		
		// BLOB length through blobMsg, under the same guard, needLine and error path as the BFILE
		// version.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 113, 107, 145, 134, 195, 255, 5, 78, 226, 52, 225, 71, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public long length(oracle.sql.BLOB blob)
		{
			this.assertLoggedOn("length");
			this.assertNotNull(blob.shareBytes(), "length");
			this.needLine();
			long retVal = 0L;
			try
			{
				retVal = this.blobMsg.getLength(blob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal;
		}
		
		// Unlike the BFILE overloads, this checks the session and the locator before the 1-based
		// start check. A result of 0 from hasPattern is reported as -1.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 159, 107, 241, 69, 133, 236, 71, 137, 203 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public long position(oracle.sql.BLOB blob, byte[] pattern, long start)
		{
			this.assertLoggedOn("position");
			this.assertNotNull(blob.shareBytes(), "position");
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			long retVal = oracle.sql.LobPlsqlUtil.hasPattern(blob, pattern, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// Both locators, the searched BLOB and the pattern BLOB, must have non-null bytes. A
		// missing pattern locator raises NullPointerException before the start is checked.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 198, 107, 113, 241, 69, 133, 236, 71, 137, 203 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public long position(oracle.sql.BLOB blob, oracle.sql.BLOB pattern, long start)
		{
			this.assertLoggedOn("position");
			this.assertNotNull(blob.shareBytes(), "position");
			this.assertNotNull(pattern.shareBytes(), "position");
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			long retVal = oracle.sql.LobPlsqlUtil.isSubLob(blob, pattern, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// Reads up to length bytes from the 1-based offset into buf. The locator check runs before
		// the offset check. A non-positive length or a null buf returns 0 without a round trip,
		// and the long count from blobMsg.read is narrowed to int.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 166, 239, 107, 241, 69, 133, 236, 71, 104, 130, 134, 131, 195, 255, 10, 79, 
			226, 51, 225, 72, 103, 230, 73 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int getBytes(oracle.sql.BLOB blob, long offset, int length, byte[] buf)
		{
			this.assertLoggedOn("getBytes");
			this.assertNotNull(blob.shareBytes(), "getBytes");
			if (offset < 1L)
				DatabaseError.throwSqlException(68, "getBytes()");
			if (length <= 0 || buf == null)
				return 0;
			this.needLine();
			long retVal = 0L;
			if (length != 0)
			{
				try
				{
					retVal = this.blobMsg.read(blob.shareBytes(), offset, length, buf);
				}
				catch (global::java.io.IOException _ex)
				{
					global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					this.handleIOException(io);
					DatabaseError.throwSqlException(io);
				}
			}
			return (int)retVal;
		}
		
		// Writes length bytes from buf, beginning at index start, to the BLOB at the 1-based
		// offset. A null buf or a non-positive length returns 0 with nothing sent. The return
		// value is the count blobMsg.write reports, narrowed to int.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 167, 50, 107, 241, 69, 133, 236, 71, 104, 130, 134, 131, 196, 255, 13, 80, 
			226, 51, 225, 72, 103, 230, 73 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int putBytes(oracle.sql.BLOB blob, long offset, byte[] buf, int start, int length)
		{
			this.assertLoggedOn("putBytes");
			this.assertNotNull(blob.shareBytes(), "putBytes");
			if (offset < 1L)
				DatabaseError.throwSqlException(68, "putBytes()");
			if (buf == null || length <= 0)
				return 0;
			this.needLine();
			long retVal = 0L;
			if (length != 0)
			{
				try
				{
					retVal = this.blobMsg.write(blob.shareBytes(), offset, buf, start, length);
				}
				catch (global::java.io.IOException _ex)
				{
					global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					this.handleIOException(io);
					DatabaseError.throwSqlException(io);
				}
			}
			return (int)retVal;
		}
		
		// The chunk size arrives as a long from blobMsg and is narrowed to int on return.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 167, 111, 107, 145, 134, 195, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int getChunkSize(oracle.sql.BLOB blob)
		{
			this.assertLoggedOn("getChunkSize");
			this.assertNotNull(blob.shareBytes(), "getChunkSize");
			this.needLine();
			long retVal = 0L;
			try
			{
				retVal = this.blobMsg.getChunkSize(blob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return (int)retVal;
		}
		
		// A newlen of 0 is allowed and only negative lengths raise error 68. The server performs
		// the actual trim.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 167, 155, 107, 241, 69, 133, 236, 71, 198, 255, 6, 79, 226, 51, 225, 72, 
			103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void trim(oracle.sql.BLOB blob, long newlen)
		{
			this.assertLoggedOn("trim");
			this.assertNotNull(blob.shareBytes(), "trim");
			if (newlen < 0L)
				DatabaseError.throwSqlException(68, "trim()");
			this.needLine();
			try
			{
				this.blobMsg.trim(blob.shareBytes(), newlen);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Creates a server-side temporary BLOB bound to this connection. The cache flag goes
		// through an int and back to bool unchanged, and duration is passed through. On failure
		// the connection is dropped and retVal is never returned as null from a reply.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 157, 125, 99, 139, 134, 194, 255, 7, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public oracle.sql.BLOB createTemporaryBlob(global::java.sql.Connection conn, bool cache, int duration)
		{
			int cacheInt = (cache ? 1 : 0);
			this.assertLoggedOn("createTemporaryBlob");
			this.needLine();
			oracle.sql.BLOB retVal = null;
			try
			{
				retVal = (oracle.sql.BLOB)this.blobMsg.createTemporaryLob(this, cacheInt != 0, duration);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal;
		}
		
		// Frees a temporary BLOB on the server through blobMsg, after the session and locator
		// checks.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 167, 254, 107, 145, 198, 255, 4, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void freeTemporary(oracle.sql.BLOB blob)
		{
			this.assertLoggedOn("freeTemporary");
			this.assertNotNull(blob.shareBytes(), "freeTemporary");
			this.needLine();
			try
			{
				this.blobMsg.freeTemporaryLob(blob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Decides locally from two bits of the locator, with no session check and no round trip.
		// The result is true if bit 0 of byte 7 or bit 6 of byte 4 is set. Example: byte 7 equal
		// to 3 gives 3 AND 1 = 1, so the result is true. The locator must hold at least 8 bytes.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 46, 98, 135, 113, 226, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool isTemporary(oracle.sql.BLOB blob)
		{
			int retVal = 0;
			byte[] lobBytes = blob.shareBytes();
			if (((sbyte)lobBytes[7] & 1) > 0 || ((sbyte)lobBytes[4] & 64) > 0)
				retVal = 1;
			return retVal != 0;
		}
		
		// Opens the BLOB with the caller's mode value, which is passed through unchanged.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 70, 107, 145, 198, 255, 6, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void open(oracle.sql.BLOB blob, int mode)
		{
			this.assertLoggedOn("open");
			this.assertNotNull(blob.shareBytes(), "open");
			this.needLine();
			try
			{
				this.blobMsg.open(blob.shareBytes(), mode);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Closes the BLOB on the server under the same guard, needLine and error path as the other
		// BLOB calls.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 108, 107, 145, 198, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void close(oracle.sql.BLOB blob)
		{
			this.assertLoggedOn("close");
			this.assertNotNull(blob.shareBytes(), "close");
			this.needLine();
			try
			{
				this.blobMsg.close(blob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Asks the server whether the BLOB is open. Failures drop the connection and raise instead
		// of returning false.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 147, 107, 145, 134, 194, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public bool isOpen(oracle.sql.BLOB blob)
		{
			this.assertLoggedOn("isOpen");
			this.assertNotNull(blob.shareBytes(), "isOpen");
			this.needLine();
			int retVal = 0;
			try
			{
				retVal = (this.blobMsg.isOpen(blob.shareBytes()) ? 1 : 0);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal != 0;
		}
		
		// An offset of 0 selects the BLOB input stream constructor without an offset. Any other
		// offset is passed to the three-argument form.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 195, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.InputStream newInputStream(oracle.sql.BLOB blob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleBlobInputStream(blob, format);
			return new oracle.jdbc.driver.OracleBlobInputStream(blob, format, offset);
		}
		
		// Same offset rule as newInputStream, here for an output stream that writes into the BLOB.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 222, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.OutputStream newOutputStream(oracle.sql.BLOB blob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleBlobOutputStream(blob, format);
			return new oracle.jdbc.driver.OracleBlobOutputStream(blob, format, offset);
		}
		
		// Wraps the BLOB's binary stream with the connection's DBConversion and the given format.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 168, 249, 145, 243, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.InputStream newConversionInputStream(oracle.sql.BLOB blob, int format)
		{
			this.assertNotNull(blob.shareBytes(), "newConversionInputStream");
			oracle.jdbc.driver.OracleConversionInputStream ocis = new oracle.jdbc.driver.OracleConversionInputStream(this.conversion, blob.getBinaryStream(), format);
			return ocis;
		}
		
		// Reader form of the BLOB conversion wrapper, using the same DBConversion set up in
		// connect.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 20, 145, 243, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.Reader newConversionReader(oracle.sql.BLOB blob, int format)
		{
			this.assertNotNull(blob.shareBytes(), "newConversionReader");
			oracle.jdbc.driver.OracleConversionReader ocr = new oracle.jdbc.driver.OracleConversionReader(this.conversion, blob.getBinaryStream(), format);
			return ocr;
		}
		
		// CLOB length through clobMsg, with the same guard, needLine and error handling as the
		// BLOB version.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 54, 107, 145, 134, 195, 255, 5, 78, 226, 52, 225, 71, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public long length(oracle.sql.CLOB clob)
		{
			this.assertLoggedOn("length");
			this.assertNotNull(clob.shareBytes(), "length");
			this.needLine();
			long retVal = 0L;
			try
			{
				retVal = this.clobMsg.getLength(clob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal;
		}
		
		// A null pattern raises error 68 even before the logon check. The string is copied into a
		// char array of the same length for LobPlsqlUtil.hasPattern. A start below 1 also raises
		// error 68, and a 0 result becomes -1.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 100, 99, 172, 107, 241, 69, 133, 236, 71, 140, 139, 137, 203 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public long position(oracle.sql.CLOB clob, string pattern, long start)
		{
			if (ReferenceEquals(pattern, null))
				DatabaseError.throwSqlException(68, "position()");
			this.assertLoggedOn("position");
			this.assertNotNull(clob.shareBytes(), "position");
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			char[] patternArray = new char[global::java.lang.String.instancehelper_length(pattern)];
			global::java.lang.String.instancehelper_getChars(pattern, 0, patternArray.Length, patternArray, 0);
			long retVal = oracle.sql.LobPlsqlUtil.hasPattern(clob, patternArray, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// A null pattern CLOB raises error 68 first. Both locators must be non-null, and the
		// search runs through isSubLob with the same 1-based start rule.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 146, 99, 172, 107, 113, 145, 133, 204, 137, 203 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public long position(oracle.sql.CLOB clob, oracle.sql.CLOB pattern, long start)
		{
			if (ReferenceEquals(pattern, null))
				DatabaseError.throwSqlException(68, "position()");
			this.assertLoggedOn("position");
			this.assertNotNull(clob.shareBytes(), "position");
			this.assertNotNull(pattern.shareBytes(), "position");
			if (start < 1L)
				DatabaseError.throwSqlException(68, "position()");
			long retVal = oracle.sql.LobPlsqlUtil.isSubLob(clob, pattern, start);
			retVal = retVal != 0L ? retVal : -1L;
			return retVal;
		}
		
		// Reads up to length characters from the 1-based offset into cbuf. clob.isNCLOB() is
		// forwarded with the locator. A non-positive length or a null cbuf returns 0 without a
		// round trip.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 185, 107, 145, 133, 204, 104, 130, 134, 131, 195, 135, 255, 11, 79, 
			226, 51, 225, 72, 103, 230, 73 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int getChars(oracle.sql.CLOB clob, long offset, int length, char[] cbuf)
		{
			this.assertLoggedOn("getChars");
			this.assertNotNull(clob.shareBytes(), "getChars");
			if (offset < 1L)
				DatabaseError.throwSqlException(68, "getChars()");
			if (length <= 0 || cbuf == null)
				return 0;
			this.needLine();
			long retVal = 0L;
			if (length != 0)
			{
				try
				{
					retVal = this.clobMsg.read(clob.shareBytes(), offset, length, clob.isNCLOB(), cbuf);
				}
				catch (global::java.io.IOException _ex)
				{
					global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					this.handleIOException(io);
					DatabaseError.throwSqlException(io);
				}
			}
			return (int)retVal;
		}
		
		// Writes length characters from cbuf, beginning at index start, at the 1-based offset. The
		// NCLOB flag is forwarded to clobMsg.write. A null cbuf or a non-positive length returns 0
		// and sends nothing.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 169, 249, 107, 145, 133, 204, 104, 130, 134, 131, 196, 135, 255, 14, 80, 
			226, 51, 225, 72, 103, 230, 73 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int putChars(oracle.sql.CLOB clob, long offset, char[] cbuf, int start, int length)
		{
			this.assertLoggedOn("putChars");
			this.assertNotNull(clob.shareBytes(), "putChars");
			if (offset < 1L)
				DatabaseError.throwSqlException(68, "putChars()");
			if (cbuf == null || length <= 0)
				return 0;
			this.needLine();
			long retVal = 0L;
			if (length != 0)
			{
				try
				{
					retVal = this.clobMsg.write(clob.shareBytes(), offset, clob.isNCLOB(), cbuf, start, length);
				}
				catch (global::java.io.IOException _ex)
				{
					global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
					this.handleIOException(io);
					DatabaseError.throwSqlException(io);
				}
			}
			return (int)retVal;
		}
		
		// The chunk size arrives as a long from clobMsg and is narrowed to int.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 170, 50, 107, 145, 134, 195, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public int getChunkSize(oracle.sql.CLOB clob)
		{
			this.assertLoggedOn("getChunkSize");
			this.assertNotNull(clob.shareBytes(), "getChunkSize");
			this.needLine();
			long retVal = 0L;
			try
			{
				retVal = this.clobMsg.getChunkSize(clob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return (int)retVal;
		}
		
		// Zero is a valid new length and only negative values raise error 68 before anything is
		// sent.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 170, 94, 107, 241, 69, 133, 236, 71, 198, 255, 6, 79, 226, 51, 225, 72, 
			103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void trim(oracle.sql.CLOB clob, long newlen)
		{
			this.assertLoggedOn("trim");
			this.assertNotNull(clob.shareBytes(), "trim");
			if (newlen < 0L)
				DatabaseError.throwSqlException(68, "trim()");
			this.needLine();
			try
			{
				this.clobMsg.trim(clob.shareBytes(), newlen);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Creates a temporary CLOB. csfrm goes through an int and back to short unchanged and is
		// passed with the cache flag and duration to clobMsg.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 156, 204, 134, 139, 134, 194, 255, 8, 80, 226, 51, 226, 72, 104, 231, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public oracle.sql.CLOB createTemporaryClob(global::java.sql.Connection conn, bool cache, int duration, short csfrm)
		{
			int cacheInt = (cache ? 1 : 0);
			int formInt = csfrm;
			this.assertLoggedOn("createTemporaryClob");
			this.needLine();
			oracle.sql.CLOB retVal = null;
			try
			{
				retVal = (oracle.sql.CLOB)this.clobMsg.createTemporaryLob(this, cacheInt != 0, duration, (short)formInt);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal;
		}
		
		// Frees a temporary CLOB on the server after the session and locator checks.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 170, 196, 107, 145, 198, 255, 4, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void freeTemporary(oracle.sql.CLOB clob)
		{
			this.assertLoggedOn("freeTemporary");
			this.assertNotNull(clob.shareBytes(), "freeTemporary");
			this.needLine();
			try
			{
				this.clobMsg.freeTemporaryLob(clob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Same local two-bit test on the locator as isTemporary(BLOB), with no session check and
		// no round trip. The locator needs at least 8 bytes.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 170, 244, 98, 135, 113, 226, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public bool isTemporary(oracle.sql.CLOB clob)
		{
			int retVal = 0;
			byte[] lobBytes = clob.shareBytes();
			if (((sbyte)lobBytes[7] & 1) > 0 || ((sbyte)lobBytes[4] & 64) > 0)
				retVal = 1;
			return retVal != 0;
		}
		
		// Opens the CLOB with the caller's mode value.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 12, 107, 145, 198, 255, 6, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void open(oracle.sql.CLOB clob, int mode)
		{
			this.assertLoggedOn("open");
			this.assertNotNull(clob.shareBytes(), "open");
			this.needLine();
			try
			{
				this.clobMsg.open(clob.shareBytes(), mode);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Closes the CLOB on the server under the usual guard and error path.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 50, 107, 145, 198, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public void close(oracle.sql.CLOB clob)
		{
			this.assertLoggedOn("close");
			this.assertNotNull(clob.shareBytes(), "close");
			this.needLine();
			try
			{
				this.clobMsg.close(clob.shareBytes());
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// needLine runs after retVal is initialised here, unlike the other isOpen variants. The
		// request and the error handling are otherwise the same.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 89, 107, 145, 130, 198, 255, 5, 79, 226, 51, 225, 72, 103, 230, 72 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining | System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
		public bool isOpen(oracle.sql.CLOB clob)
		{
			this.assertLoggedOn("isOpen");
			this.assertNotNull(clob.shareBytes(), "isOpen");
			int retVal = 0;
			this.needLine();
			try
			{
				retVal = (this.clobMsg.isOpen(clob.shareBytes()) ? 1 : 0);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			return retVal != 0;
		}
		
		// An offset of 0 selects the CLOB input stream constructor without an offset. Any other
		// offset is passed through.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 138, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.InputStream newInputStream(oracle.sql.CLOB clob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleClobInputStream(clob, format);
			return new oracle.jdbc.driver.OracleClobInputStream(clob, format, offset);
		}
		
		// Same offset rule for the CLOB output stream.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 165, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.OutputStream newOutputStream(oracle.sql.CLOB clob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleClobOutputStream(clob, format);
			return new oracle.jdbc.driver.OracleClobOutputStream(clob, format, offset);
		}
		
		// Same offset rule for the character Reader over the CLOB.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 192, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.Reader newReader(oracle.sql.CLOB clob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleClobReader(clob, format);
			return new oracle.jdbc.driver.OracleClobReader(clob, format, offset);
		}
		
		// Same offset rule for the character Writer into the CLOB.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 171, 219, 137, 202 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public global::java.io.Writer newWriter(oracle.sql.CLOB clob, int format, long offset)
		{
			if (offset == 0L)
				return new oracle.jdbc.driver.OracleClobWriter(clob, format);
			return new oracle.jdbc.driver.OracleClobWriter(clob, format, offset);
		}
		
		// The base class closes first. Then isLoggedOn is cleared and the transport is
		// disconnected. net is null if connect never ran, so the null test avoids the call in that
		// case.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 29, 134, 167, 104, 255, 1, 75, 226, 55, 225, 75 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void internalClose()
		{
			base.internalClose();
			this.isLoggedOn = false;
			try
			{
				if (this.net != null)
				{
					this.net.disconnect();
				}
			}
			catch (global::System.Exception _ex)
			{
				// A disconnect failure that maps to a java.lang.Exception is swallowed so that
				// closing finishes. Anything that does not map is rethrown.
				if ((object)global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
			}
		}
		
		// Tears the transport down through abort, without sending a logoff. The method is not
		// synchronized. A NetException is raised directly, while any other IOException first marks
		// the connection dead through handleIOException.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 54, 255, 10, 90, 226, 40, 225, 71, 230, 81, 226, 52, 225, 71, 103, 
			230, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void doAbort()
		{
			try
			{
				this.net.abort();
			}
			catch (global::oracle.net.ns.NetException _ex)
			{
				global::oracle.net.ns.NetException ne = global::IKVM.Runtime.ByteCodeHelper.MapException<global::oracle.net.ns.NetException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				DatabaseError.throwSqlException(ne);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
		}
		
		// Fills autoKeyInfo with column metadata for a table. A temporary statement carries SELECT
		// * FROM followed by the table name, and describe sends that SQL text and returns one
		// accessor per column. describe.numuds gives the column count.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 86, 105, 134, 103, 155, 140, 194, 109, 120, 107, 255, 2, 70, 226, 60, 
			130, 104, 167, 237, 75, 136, 140, 102, 105, 105, 105, 105, 105, 105, 105, 105, 137, 248, 52, 235, 80, 102 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		protected internal override void doDescribeTable(oracle.jdbc.driver.AutoKeyInfo autoKeyInfo)
		{
			oracle.jdbc.driver.T4CStatement lst1 = new oracle.jdbc.driver.T4CStatement(this, -1, -1);
			lst1.open();
			string tableName = autoKeyInfo.getTableName();
			string sql = new global::java.lang.StringBuffer().append("SELECT * FROM ").append(tableName).toString();
			// The SQL text is loaded into the statement's sqlObject, because describe reads its
			// bytes from there on the next lines.
			lst1.sqlObject.initialize(sql);
			oracle.jdbc.driver.Accessor[] accessors = null;
			try
			{
				this.describe.init(lst1, 0);
				this.describe.sqltext = lst1.sqlObject.getSqlBytes(false, false);
				this.describe.marshal();
				accessors = this.describe.receive((oracle.jdbc.driver.Accessor[])null);
			}
			catch (global::java.io.IOException _ex)
			{
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			int numuds = this.describe.numuds;
			autoKeyInfo.allocateSpaceForDescribedData(numuds);
			// Copies each described column into slot i. Example: with numuds 3, slots 0 to 2
			// receive the name, type, maximum length, nullability, form of use, precision, scale
			// and type name of accessors 0 to 2. Nullability passes through an int and back
			// unchanged.
			for (int i = 0; i < numuds; i++)
			{
				oracle.jdbc.driver.Accessor ac = accessors[i];
				string columnName = ac.columnName;
				int dataType = ac.describeType;
				int maxLength = ac.describeMaxLength;
				int nullable = (ac.nullable ? 1 : 0);
				short formOfUse = (short)ac.formOfUse;
				int precision = ac.precision;
				int scale = ac.scale;
				string columnTypeName = ac.describeTypeName;
				autoKeyInfo.fillDescribedData(i, columnName, dataType, maxLength, nullable != 0, formOfUse, precision, scale, columnTypeName);
			}
			// The temporary statement is closed only after every column has been copied. On the
			// IOException path the method raises before it reaches this call.
			lst1.close();
		}
		
		// Records one attribute for a namespace. Nothing is sent here; the namespace goes out with
		// the next sendPiggyBackedMessages. Example: two calls for namespace A with different
		// attributes share one Namespace object, so both attributes travel together.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 147, 114, 131, 103, 142, 104 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void doSetApplicationContext(string ns, string attrib, string value_x)
		{
			oracle.jdbc.driver.Namespace namec = (oracle.jdbc.driver.Namespace)this.namespaces.@get(ns);
			if (ReferenceEquals(namec, null))
			{
				namec = new oracle.jdbc.driver.Namespace(ns);
				this.namespaces.put(ns, namec);
			}
			namec.setAttribute(attrib, value_x);
		}
		
		// Replaces any queued Namespace for ns with a new, cleared one. Attributes set earlier for
		// ns are dropped, and the cleared namespace is sent with the next piggy-backed flush.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 160, 103, 102, 110 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void doClearAllApplicationContext(string ns)
		{
			oracle.jdbc.driver.Namespace namec = new oracle.jdbc.driver.Namespace(ns);
			namec.clear();
			this.namespaces.put(ns, namec);
		}
		
		// Delegates to the two-argument overload, passing the password stored by
		// initializePassword.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 168, 109 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		public override void getPropertyForPooledConnection(oracle.jdbc.pool.OraclePooledConnection pc)
		{
			this.getPropertyForPooledConnection(pc, this.password);
		}
		
		// Hands the stored password to the XA resource.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 172, 174, 108 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal void getPasswordInternal(oracle.jdbc.driver.T4CXAResource res)
		{
			res.setPasswordInternal(this.password);
		}
		
		// The base constructor runs first with the connection details. The fields are then set to
		// empty queues, with room for 4 cursor ids and 10 query ids, and an empty namespace map
		// with initial capacity 5.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 115, 241, 159, 169, 232, 108, 236, 108, 114, 154, 108, 167, 109, 103, 103, 139, 108 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal T4CConnection(string url, string userName, string passwordValue, string databaseName, global::java.util.Properties properties, oracle.jdbc.driver.OracleDriverExtension extension) : base(url, userName, passwordValue, databaseName, properties, extension)
		{
			this.LOGON_MODE = 0L;
			this.EMPTY_BYTE = new byte[0];
			// Read through get, not getProperty, so only an entry held in the table itself counts,
			// not one from defaults. Example: "TRUE" gives true; a missing key or "yes" gives
			// false.
			string str = (string)properties.get("oracle.jdbc.RetainV9LongBindBehavior");
			this.retainV9BehaviorForLong = (str != null && global::java.lang.String.instancehelper_equalsIgnoreCase(str, "true") ? 1 : 0) != 0;
			this.cursorToClose = new int[4];
			this.cursorToCloseOffset = 0;
			this.queryToClose = new int[10];
			this.queryToCloseOffset = 0;
			this.minVcsBindSize = 0;
			// Each connection starts from the class-wide STREAM_CHUNK_SIZE value.
			this.streamChunkSize = oracle.jdbc.driver.T4CConnection.STREAM_CHUNK_SIZE;
			this.namespaces = new global::java.util.Hashtable(5);
		}
		
		// Runs once, before the first use of the type.
		static T4CConnection()
		{
			PhysicalConnection.dvx();
			_Copyright_2004_Oracle_All_Rights_Reserved_ = null;
		}
		
		// The stored password is read by logon, getPropertyForPooledConnection and
		// getPasswordInternal.
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		internal sealed override void initializePassword(string passwdP)
		{
			this.password = passwdP;
		}
		
		// Establishes the session in a fixed order: argument checks, transport and protocol
		// negotiation, message objects, data-type exchange, version check, logon mode, then
		// session-key and authentication exchanges. isLoggedOn becomes true only after all of them
		// succeed.
		[global::IKVM.Attributes.LineNumberTable(new byte[] { 160, 105, 232, 69, 234, 71, 240, 69, 202, 250, 69, 234, 71, 136, 235, 78, 
			146, 125, 145, 119, 120, 119, 119, 119, 119, 120, 120, 120, 113, 177, 209, 145, 235, 69, 203, 152, 107, 171, 
			113, 241, 69, 205, 234, 73, 182, 150, 195, 141, 203, 141, 235, 70, 168, 223, 23, 107, 203, 107, 139, 113, 241, 75, 
			255, 6, 99, 226, 34, 129, 199, 230, 88, 226, 42, 226, 72, 255, 1, 71, 226, 59, 225, 71, 199, 232, 69 })]
		[global::IKVM.Attributes.Throws(new string[] { "java.sql.SQLException" })]
		[global::System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal override void logon()
		{
			try
			{
				// A second logon raises error 428. A null user or password raises 433, and an
				// empty one raises 443. All of these are SQLExceptions, so they pass through the
				// SQLException handler below.
				if (this.isLoggedOn)
					DatabaseError.throwSqlException(428);
				if (this.user == null || this.password == null)
					DatabaseError.throwSqlException(433);
				if (global::java.lang.String.instancehelper_length(this.user) == 0 || global::java.lang.String.instancehelper_length(this.password) == 0)
					DatabaseError.throwSqlException(443);
				if (this.database == null)
					this.database = DEFAULT_CONNECT_STRING;
				// When no database string was given, DEFAULT_CONNECT_STRING is used. The
				// connection properties go to connect unchanged.
				this.connect(this.database, this.connectionProperties);
				oracle.jdbc.driver.T4C8Oall.ecm();
				// Every message object shares the same engine and error reader. Each one must be
				// created after connect, because mare and oer do not exist before it.
				this.all8 = new oracle.jdbc.driver.T4C8Oall(this.mare, this, this.oer);
				this.close8 = new oracle.jdbc.driver.T4C8Oclose(this.mare);
				this.sto = new oracle.jdbc.driver.T4CTTIsto(this.mare, this.oer);
				this.commoncall = new oracle.jdbc.driver.T4C7Ocommoncall(this.mare, this.oer, this);
				this.describe = new oracle.jdbc.driver.T4C8Odscrarr(this.mare, this.oer);
				this.bfileMsg = new oracle.jdbc.driver.T4C8TTIBfile(this.mare, this.oer);
				this.blobMsg = new oracle.jdbc.driver.T4C8TTIBlob(this.mare, this.oer);
				this.clobMsg = new oracle.jdbc.driver.T4C8TTIClob(this.mare, this.oer);
				this.otxen = new oracle.jdbc.driver.T4CTTIOtxen(this.mare, this.oer, this);
				this.otxse = new oracle.jdbc.driver.T4CTTIOtxse(this.mare, this.oer, this);
				this.k2rpc = new oracle.jdbc.driver.T4CTTIk2rpc(this.mare, this.oer, this);
				this.oses = new oracle.jdbc.driver.T4CTTIoses(this.mare);
				this.okeyval = new oracle.jdbc.driver.T4CTTIokeyval(this.mare);
				this.oscid = new oracle.jdbc.driver.T4CTTIoscid(this.mare);
				this.dty = new oracle.jdbc.driver.T4C8TTIdty(this.mare);
				// The data-type exchange has to complete before the version request, since both
				// use the shared engine in sequence.
				this.dty.marshal();
				this.dty.receive();
				this.ver = new oracle.jdbc.driver.T4C7Oversion(this.mare, this.oer, this);
				this.ver.marshal();
				this.ver.receive();
				// The version is copied into the engine and its type settings. Servers reporting
				// below 7230 raise error 441, and that SQLException reaches the handler that
				// disconnects.
				this.versionNumber = this.ver.getVersionNumber();
				this.mare.versionNumber = this.versionNumber;
				if (this.versionNumber < 7230)
					DatabaseError.throwSqlException(441);
				this.mare.types.setVersion(this.versionNumber);
				// "sysoper" maps to LOGON_MODE 64 and "sysdba" to 32, compared without regard to
				// case. A missing property gives 0, and any other value leaves LOGON_MODE as the
				// constructor set it.
				string internalLogon = (string)this.connectionProperties.get("internal_logon");
				if (internalLogon != null)
				{
					if (global::java.lang.String.instancehelper_equalsIgnoreCase(internalLogon, "sysoper"))
						this.LOGON_MODE = 64L;
					else if (global::java.lang.String.instancehelper_equalsIgnoreCase(internalLogon, "sysdba"))
						this.LOGON_MODE = 32L;
				}
				else
					this.LOGON_MODE = 0L;
				// Authentication runs in two exchanges, the session key first and then the logon
				// itself. The session id and serial number read afterwards are the ones that
				// doProxySession and closeProxySession send back later.
				this.auth = new oracle.jdbc.driver.T4CTTIoauthenticate(this.mare, this.user, this.password, this.connectionProperties, this.LOGON_MODE, this.ressourceManagerId, this.oer, this);
				this.auth.marshalOsesskey();
				this.auth.receiveOsesskey();
				this.auth.marshalOauth();
				this.auth.receiveOauth();
				this.sessionId = this.auth.getSessionId();
				this.serialNumber = this.auth.getSerialNumber();
				this.isLoggedOn = true;
			}
			catch (global::java.io.IOException _ex)
			{
				// Transport failures drop the connection through handleIOException and are raised
				// as a SQLException. A SQLException raised inside a catch block does not reach the
				// sibling SQLException clause below.
				global::java.io.IOException io = global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.io.IOException>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.NoRemapping);
				this.handleIOException(io);
				DatabaseError.throwSqlException(io);
			}
			catch (global::java.sql.SQLException)
			{
				// Any SQLException raised in the try block, including the argument checks,
				// triggers a disconnect attempt. Failures that map to Java exceptions are ignored.
				// isLoggedOn is then cleared and the original exception is rethrown.
				try
				{
					this.net.disconnect();
				}
				catch (global::System.Exception _ex)
				{
					if ((object)global::IKVM.Runtime.ByteCodeHelper.MapException<global::java.lang.Exception>(_ex, global::IKVM.Runtime.ByteCodeHelper.MapFlags.Unused) == null)
					{
						throw;
					}
				}
				this.isLoggedOn = false;
				throw;
			}
		}
		
		// From here on, each hidden override throws AbstractMethodError naming its own signature.
		// A caller reaching any of them gets that error instead of a result.
		[global::IKVM.Attributes.HideFromJava]
		public override object unwrap(global::java.lang.Class iface)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.unwrap(Ljava.lang.Class;)Ljava.lang.Object;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override bool isWrapperFor(global::java.lang.Class iface)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.isWrapperFor(Ljava.lang.Class;)Z");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.Clob createClob()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createClob()Ljava.sql.Clob;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.Blob createBlob()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createBlob()Ljava.sql.Blob;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.NClob createNClob()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createNClob()Ljava.sql.NClob;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.SQLXML createSQLXML()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createSQLXML()Ljava.sql.SQLXML;");
		}
		
		// Connection validity cannot be checked through this method: every call throws
		// AbstractMethodError.
		[global::IKVM.Attributes.HideFromJava]
		public override bool isValid(int timeout)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.isValid(I)Z");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override void setClientInfo(string name, string value)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setClientInfo(Ljava.lang.String;Ljava.lang.String;)V");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override void setClientInfo(global::java.util.Properties properties)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setClientInfo(Ljava.util.Properties;)V");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override string getClientInfo(string name)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getClientInfo(Ljava.lang.String;)Ljava.lang.String;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.util.Properties getClientInfo()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getClientInfo()Ljava.util.Properties;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.Array createArrayOf(string typeName, object[] elements)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createArrayOf(Ljava.lang.String;[Ljava.lang.Object;)Ljava.sql.Array;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override global::java.sql.Struct createStruct(string typeName, object[] attributes)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.createStruct(Ljava.lang.String;[Ljava.lang.Object;)Ljava.sql.Struct;");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override void setSchema(string schema)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setSchema(Ljava.lang.String;)V");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override string getSchema()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getSchema()Ljava.lang.String;");
		}
		
		// This executor-based abort throws AbstractMethodError. Transport teardown is done only by
		// doAbort above.
		[global::IKVM.Attributes.HideFromJava]
		public override void abort(global::java.util.concurrent.Executor executor)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.abort(Ljava.util.concurrent.Executor;)V");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override void setNetworkTimeout(global::java.util.concurrent.Executor executor, int milliseconds)
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.setNetworkTimeout(Ljava.util.concurrent.Executor;I)V");
		}
		
		[global::IKVM.Attributes.HideFromJava]
		public override int getNetworkTimeout()
		{
			throw new global::java.lang.AbstractMethodError("oracle.jdbc.driver.OracleConnection.getNetworkTimeout()I");
		}
		
		// A using block on this object ends by calling close.
		[global::IKVM.Attributes.HideFromJava]
		void System.IDisposable.Dispose()
		{
			this.close();
		}
		
		// Cursor ids queued to be closed with the next request. Only the first cursorToCloseOffset
		// slots are valid, and sendPiggyBackedClose sends them and resets the count to 0.
		internal int[] cursorToClose;
		
		internal int cursorToCloseOffset;
		
		// Query ids queued for closing on the same terms as cursorToClose. The constructor gives
		// it room for 10 entries.
		internal int[] queryToClose;
		
		internal int queryToCloseOffset;
		
		// Set once in the constructor from the RetainV9LongBindBehavior property.
		internal bool retainV9BehaviorForLong;
		
		// 0 for a normal logon, 32 for "sysdba" and 64 for "sysoper". It is set in logon and
		// passed to the authentication object.
		internal long LOGON_MODE;
		
		internal byte[] EMPTY_BYTE;
		
		// Maps a namespace name to its Namespace object. Entries are added by the
		// application-context methods and cleared on every flush that finds the map non-empty.
		internal global::java.util.Hashtable namespaces;
		
		internal int minVcsBindSize;
		
		internal int streamChunkSize;
		
		internal static sbyte[] _Copyright_2004_Oracle_All_Rights_Reserved_;
		
	}
}
