/*
 * Supplies SSL sockets for JNDI connections by wrapping one shared SSLSocketFactory held in a
 * static field. getDefault tries to load and instantiate TrustManagerSSLSocketFactory by
 * reflection. If that throws a Java exception, it falls back to this class. It then calls
 * setDefaultFactory, which fills the shared factory only if it is still null. Every createSocket
 * overload delegates to that shared factory, then init sets client mode, limits the socket to one
 * anonymous Diffie-Hellman suite and completes the handshake before returning.
 */
using global::System;
using global::System.Runtime.CompilerServices;
using global::IKVM.Attributes;
using global::IKVM.Runtime;

namespace oracle.net.jndi
{
	[SourceFileAttribute(null)]
	public class CustomSSLSocketFactory : global::javax.net.ssl.SSLSocketFactory
	{
		private const bool DEBUG = false;
		/// <summary>
		/// Shared by all instances and null until setFactory first runs. createSocket and the
		/// cipher-suite queries need getDefault or setDefaultFactory to have run first.
		/// </summary>
		private static global::javax.net.ssl.SSLSocketFactory ossl;
		[SpecialName]
		private static global::ikvm.@internal.CallerID callerId;
		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static void ehc()
		{
		}
		/// <summary>
		/// First caller wins: later calls are ignored once a factory is stored.
		/// </summary>
		protected internal static void setFactory(global::javax.net.ssl.SSLSocketFactory sslsf)
		{
			if (null == ossl)
			{
				ossl = sslsf;
			}
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal CustomSSLSocketFactory()
		{
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void setDefaultFactory()
		{
			setFactory((global::javax.net.ssl.SSLSocketFactory)global::javax.net.ssl.SSLSocketFactory.getDefault());
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		private global::javax.net.ssl.SSLSocket init(global::javax.net.ssl.SSLSocket sslsock)
		{
			// Client mode is set before startHandshake. An IOException from the handshake reaches
			// the createSocket caller.
			sslsock.setUseClientMode(true);
			string[] array = new string[] { "SSL_DH_anon_WITH_3DES_EDE_CBC_SHA" };
			sslsock.setEnabledCipherSuites(array);
			sslsock.startHandshake();
			return sslsock;
		}
		protected internal static bool isFactorySet()
		{
			return null != ossl;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		public static global::javax.net.SocketFactory getDefault()
		{
			global::java.lang.Class class2;
			global::oracle.net.jndi.CustomSSLSocketFactory tmssf;
			try
			{
				class2 = global::java.lang.Class.forName("oracle.net.jndi.TrustManagerSSLSocketFactory", GetCallerId());
				// Loaded only to check it exists. If the lookup throws, the catch below switches
				// to the plain factory.
				global::java.lang.Class.forName("javax.net.ssl.TrustManagerFactory", GetCallerId());
				tmssf = (global::oracle.net.jndi.CustomSSLSocketFactory)class2.newInstance(GetCallerId());
			}
			catch (global::System.Exception ex)
			{
				// Exceptions that do not map to java.lang.Exception are rethrown. Any Java
				// exception from loading or instantiation selects this class instead.
				if (ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.Unused) == null)
				{
					throw;
				}
				tmssf = new global::oracle.net.jndi.CustomSSLSocketFactory();
			}
			// Called on whichever instance was chosen, so an override in the loaded class takes
			// effect. The base version installs the platform default SSL factory.
			tmssf.setDefaultFactory();
			return tmssf;
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		public override global::java.net.Socket createSocket(string str, int i)
		{
			global::javax.net.ssl.SSLSocket sslSocket = (global::javax.net.ssl.SSLSocket)((global::javax.net.SocketFactory)ossl).createSocket(str, i);
			return init(sslSocket);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		public override global::java.net.Socket createSocket(global::java.net.InetAddress ia, int i)
		{
			global::javax.net.ssl.SSLSocket sslSocket = (global::javax.net.ssl.SSLSocket)((global::javax.net.SocketFactory)ossl).createSocket(ia, i);
			return init(sslSocket);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		public override global::java.net.Socket createSocket(string str, int i, global::java.net.InetAddress ia, int i1)
		{
			global::javax.net.ssl.SSLSocket sslSocket = (global::javax.net.ssl.SSLSocket)((global::javax.net.SocketFactory)ossl).createSocket(str, i, ia, i1);
			return init(sslSocket);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		public override global::java.net.Socket createSocket(global::java.net.InetAddress ia, int i, global::java.net.InetAddress ia1, int i1)
		{
			global::javax.net.ssl.SSLSocket sslSocket = (global::javax.net.ssl.SSLSocket)((global::javax.net.SocketFactory)ossl).createSocket(ia, i, ia1, i1);
			return init(sslSocket);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		[ThrowsAttribute(new string[] { "java.io.IOException" })]
		public override global::java.net.Socket createSocket(global::java.net.Socket socket, string str, int i, bool flag)
		{
			global::javax.net.ssl.SSLSocket sslSocket = (global::javax.net.ssl.SSLSocket)ossl.createSocket(socket, str, i, flag);
			return init(sslSocket);
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string[] getDefaultCipherSuites()
		{
			return ossl.getDefaultCipherSuites();
		}
		[MethodImpl(MethodImplOptions.NoInlining)]
		public override string[] getSupportedCipherSuites()
		{
			return ossl.getSupportedCipherSuites();
		}
		static CustomSSLSocketFactory()
		{
			ossl = null;
		}
		[SpecialName]
		private static global::ikvm.@internal.CallerID GetCallerId()
		{
			// Created on first use and cached in the static field for later reflective calls.
			if (null == callerId)
			{
				callerId = new CallerIdStub();
			}
			return callerId;
		}
		private sealed class CallerIdStub : global::ikvm.@internal.CallerID
		{
			internal CallerIdStub()
			{
			}
		}
	}
}
