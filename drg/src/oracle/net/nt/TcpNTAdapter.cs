/*
 * Opens and manages one TCP socket to a host and port taken from a name-value connect descriptor.
 * The constructor parses HOST and PORT and keeps the option table, while connect() creates the
 * socket and then applies the options through setSocketOptions(). When a connect timeout option is
 * present, connect() builds and connects the socket by reflection and reuses that timeout as the
 * read timeout. The stream accessors, setOption, disconnect and abort all work on the socket
 * field, so connect() must run before them.
 */
namespace oracle.net.nt {
	[global::IKVM.Attributes.ImplementsAttribute(new string[] {
		"oracle.net.nt.NTAdapter"
	})]
	[global::IKVM.Attributes.SourceFileAttribute(null)]
	public class TcpNTAdapter : global::java.lang.Object, global::oracle.net.nt.NTAdapter
	{
		internal const bool DEBUG = false;
		
		// Parsed from the descriptor's PORT value by the constructor, which accepts only 0 to
		// 65535.
		internal int port;
		
		// Taken as given from the descriptor's HOST atom, with no further checks.
		internal string host;
		
		// Set by connect() and cleared by disconnect(); the other methods dereference it, so they
		// need a prior connect().
		protected internal global::java.net.Socket socket;
		
		// Read timeout passed to setSoTimeout, in milliseconds. It is set from option key 3 or
		// through setOption(1, ...) and reported by getOption(1).
		protected internal int sockTimeout;
		
		// Keys are Integer and values are strings: 0 is no-delay, 1 is keep-alive, 2 is connect
		// timeout and 3 is read timeout. The table is stored as passed in and read later by
		// connect() and setSocketOptions().
		protected internal global::java.util.Properties socketOptions;
		
		// Class objects are loaded lazily on first use and then shared by all instances.
		internal static global::java.lang.Class socketClass;
		
		internal static global::java.lang.Class stringClass;
		
		// Passed to every reflective call; GetCallerId creates it on first use.
		[global::System.Runtime.CompilerServices.SpecialName]
		private static global::ikvm.@internal.CallerID callerId;
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"oracle.net.nl.NLException"
		})]
		public TcpNTAdapter(string str, global::java.util.Properties p)
		{
			this.socketOptions = p;
			global::oracle.net.nl.NVNavigator navigator = new global::oracle.net.nl.NVNavigator();
			// Parses the descriptor text into a tree; findNVPair then looks up the HOST and PORT
			// entries in it.
			global::oracle.net.nl.NVPair descriptor = new global::oracle.net.nl.NVFactory().createNVPair(str);
			global::oracle.net.nl.NVPair hostPair = navigator.findNVPair(descriptor, "HOST");
			global::oracle.net.nl.NVPair portPair = navigator.findNVPair(descriptor, "PORT");
			// HOST is checked before PORT, so if both are missing the error names HOST.
			if (hostPair == null)
			{
				throw new global::oracle.net.nl.NLException("NoNVPair-04614", "HOST");
			}
			if (portPair == null)
			{
				throw new global::oracle.net.nl.NLException("NoNVPair-04614", "PORT");
			}
			this.host = hostPair.getAtom();
			try
			{
				// A non-numeric port such as "15x1" is reported as an NLException carrying the
				// text of NetException 116.
				this.port = global::java.lang.Integer.parseInt(portPair.getAtom());
			}
			catch (global::java.lang.Exception)
			{
				throw new global::oracle.net.nl.NLException(new global::oracle.net.ns.NetException(116).getMessage());
			}
			// For example, 70000 is rejected, while 0 and 65535 pass.
			if (this.port < 0 || this.port > 0xffff)
			{
				throw new global::oracle.net.nl.NLException(new global::oracle.net.ns.NetException(116).getMessage());
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		internal static global::java.lang.Class LoadClass(string name)
		{
			try
			{
				// ClassNotFoundException is turned into NoClassDefFoundError, so callers see an
				// Error, not a checked exception.
				return global::java.lang.Class.forName(name, GetCallerId());
			}
			catch (global::java.lang.ClassNotFoundException ex)
			{
				throw new global::java.lang.NoClassDefFoundError(ex.getMessage());
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		private void setSocketTimeout(int timeout)
		{
			// Does nothing before connect(), so a timeout set at that point is only stored in
			// sockTimeout.
			if (this.socket == null)
				return;
			try
			{
				if (socketClass == null)
					socketClass = LoadClass("java.net.Socket");
				global::java.lang.Class cls = socketClass;
				global::java.lang.Class[] parameterTypes = new global::java.lang.Class[] { global::java.lang.Integer.TYPE };
				// setSoTimeout is found by reflection. If it is missing, the timeout is skipped
				// silently; invocation and access failures are rethrown as IOException carrying
				// only the message.
				global::java.lang.reflect.Method method = cls.getMethod("setSoTimeout", parameterTypes, GetCallerId());
				if (method != null)
				{
					object[] args = new object[] { new global::java.lang.Integer(timeout) };
					method.invoke(this.socket, args, GetCallerId());
				}
			}
			catch (global::java.lang.NoSuchMethodException)
			{
			}
			catch (global::java.lang.reflect.InvocationTargetException ex)
			{
				throw new global::java.io.IOException(ex.getMessage());
			}
			catch (global::java.lang.IllegalAccessException ex)
			{
				throw new global::java.io.IOException(ex.getMessage());
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public virtual void setSocketOptions()
		{
			if (socketClass == null)
				socketClass = LoadClass("java.net.Socket");
			global::java.lang.Class cls = socketClass;
			global::java.lang.Class[] booleanParameter = new global::java.lang.Class[] { global::java.lang.Boolean.TYPE };
			object[] trueArgument = new object[] { global::java.lang.Boolean.TRUE };
			// Every key is cast to Integer, so a key of another type fails with a cast error. Key
			// 2 has no case here because connect() consumes it.
			global::java.util.Enumeration keys = this.socketOptions.keys();
			while (keys.hasMoreElements())
			{
				int option = ((global::java.lang.Integer)keys.nextElement()).intValue();
				string value;
				switch (option)
				{
					case 0:
						value = (string)this.socketOptions.get(new global::java.lang.Integer(0));
						try
						{
							// The match is exact and case-sensitive: "YES" turns no-delay on, and
							// any other value, including null, turns it off.
							if (global::java.lang.String.instancehelper_equals(value, "YES"))
								this.socket.setTcpNoDelay(true);
							else
								this.socket.setTcpNoDelay(false);
						}
						catch (global::java.net.SocketException ex)
						{
							throw new global::java.io.IOException(ex.getMessage());
						}
						break;
					
					case 1:
						value = (string)this.socketOptions.get(new global::java.lang.Integer(1));
						// Only "YES" turns keep-alive on; any other value leaves the socket's
						// setting unchanged.
						if (!global::java.lang.String.instancehelper_equals(value, "YES"))
							break;
						try
						{
							global::java.lang.reflect.Method method = cls.getMethod("setKeepAlive", booleanParameter, GetCallerId());
							if (method != null)
								method.invoke(this.socket, trueArgument, GetCallerId());
						}
						catch (global::java.lang.NoSuchMethodException)
						{
						}
						catch (global::java.lang.IllegalAccessException ex)
						{
							throw new global::java.io.IOException(ex.getMessage());
						}
						catch (global::java.lang.reflect.InvocationTargetException ex)
						{
							throw new global::java.io.IOException(ex.getMessage());
						}
						break;
					
					case 3:
						// When key 2 is present, connect() has already applied that value as the
						// read timeout, so key 3 is ignored.
						if (this.socketOptions.get(new global::java.lang.Integer(2)) != null)
							break;
						value = (string)this.socketOptions.get(new global::java.lang.Integer(3));
						try
						{
							// A non-numeric value such as "abc" is raised as NetException 506.
							this.sockTimeout = global::java.lang.Integer.parseInt(value);
						}
						catch (global::java.lang.NumberFormatException)
						{
							throw new global::oracle.net.ns.NetException(506);
						}
						this.setSocketTimeout(this.sockTimeout);
						break;
				}
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public virtual void connect()
		{
			// Connect timeout as a string of milliseconds, for example "5000"; null selects the
			// plain blocking connect below.
			string connectTimeout = (string)this.socketOptions.get(new global::java.lang.Integer(2));
			if (connectTimeout != null)
			{
				try
				{
					// Looks up Socket.connect(SocketAddress, int) by reflection.
					global::java.lang.Class[] connectParameters = new global::java.lang.Class[] { global::java.lang.Class.forName("java.net.SocketAddress", GetCallerId()), global::java.lang.Integer.TYPE };
					if (socketClass == null)
						socketClass = LoadClass("java.net.Socket");
					global::java.lang.reflect.Method connectMethod = socketClass.getMethod("connect", connectParameters, GetCallerId());
					if (connectMethod != null)
					{
						if (stringClass == null)
							stringClass = LoadClass("java.lang.String");
						global::java.lang.Class[] addressParameters = new global::java.lang.Class[] { stringClass, global::java.lang.Integer.TYPE };
						object[] addressArguments = new object[] { this.host, new global::java.lang.Integer(this.port) };
						// Builds an InetSocketAddress from host and port. new
						// Integer(connectTimeout) throws NumberFormatException for a non-numeric
						// value, which is reported below as NetException 505.
						object[] connectArguments = new object[] { global::java.lang.Class.forName("java.net.InetSocketAddress", GetCallerId()).getConstructor(addressParameters, GetCallerId()).newInstance(addressArguments, GetCallerId()), new global::java.lang.Integer(connectTimeout) };
						// Creates an unconnected socket so that the reflective connect can apply
						// the timeout.
						this.socket = (global::java.net.Socket)global::java.lang.Class.forName("java.net.Socket", GetCallerId()).newInstance(GetCallerId());
						connectMethod.invoke(this.socket, connectArguments, GetCallerId());
						// The same value, for example 5000, also becomes the read timeout.
						this.setSocketTimeout(global::java.lang.Integer.parseInt(connectTimeout));
					}
				}
				catch (global::java.lang.reflect.InvocationTargetException ex)
				{
					// The real cause is unwrapped: an interrupted or timed-out connect becomes
					// NetException 503, any other IOException is rethrown unchanged, and anything
					// else is wrapped in a new IOException.
					if (ex.getTargetException() is global::java.io.InterruptedIOException)
					{
						throw new global::oracle.net.ns.NetException(503);
					}
					if (ex.getTargetException() is global::java.io.IOException)
					{
						throw (global::java.io.IOException)ex.getTargetException();
					}
					throw new global::java.io.IOException(ex.getMessage());
				}
				catch (global::java.lang.NumberFormatException)
				{
					throw new global::oracle.net.ns.NetException(505);
				}
				catch (global::java.lang.Exception)
				{
				}
			}
			// Uses the blocking Socket(host, port) constructor whenever the reflective path left
			// socket unset.
			if (this.socket == null)
			{
				this.socket = new global::java.net.Socket(this.host, this.port);
			}
			// Runs after the socket exists, because setSocketOptions() dereferences it.
			this.setSocketOptions();
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public virtual void disconnect()
		{
			try
			{
				this.socket.close();
			}
			finally
			{
				// The finally block clears the field even when close() throws.
				this.socket = null;
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public virtual global::java.io.InputStream getInputStream()
		{
			return this.socket.getInputStream();
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException"
		})]
		public virtual global::java.io.OutputStream getOutputStream()
		{
			return this.socket.getOutputStream();
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException",
			"oracle.net.ns.NetException"
		})]
		public virtual void setOption(int i, object obj)
		{
			switch (i)
			{
				case 1:
					// Only option 1 is handled. Its value must be a numeric string, and a
					// NumberFormatException from parseInt propagates to the caller. Any other
					// option number is ignored.
					this.sockTimeout = global::java.lang.Integer.parseInt((string)obj);
					this.setSocketTimeout(this.sockTimeout);
					break;
			}
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"java.io.IOException",
			"oracle.net.ns.NetException"
		})]
		public virtual object getOption(int i)
		{
			switch (i)
			{
				case 1:
					// For example, a timeout of 3000 is returned as "3000". Any other option
					// number returns null.
					return new global::java.lang.StringBuffer().append("").append(this.sockTimeout).toString();
			}
			return null;
		}
		
		[global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
		[global::IKVM.Attributes.ThrowsAttribute(new string[] {
			"oracle.net.ns.NetException",
			"java.io.IOException"
		})]
		public virtual void abort()
		{
			try
			{
				// Linger on with a zero timeout makes close() reset the connection rather than
				// shut it down in order. A failure here is ignored so that close() still runs.
				this.socket.setSoLinger(true, 0);
			}
			catch (global::java.lang.Exception)
			{
			}
			this.socket.close();
		}
		
		[global::System.Runtime.CompilerServices.SpecialName]
		private static global::ikvm.@internal.CallerID GetCallerId()
		{
			// Created once on first use and reused after that.
			if (callerId == null)
				callerId = new CallerIdImpl();
			return callerId;
		}
		
		// An empty subclass whose instance is handed to the reflective Class and Method calls.
		private sealed class CallerIdImpl : global::ikvm.@internal.CallerID
		{
			internal CallerIdImpl()
			{
			}
		}
	}
}
