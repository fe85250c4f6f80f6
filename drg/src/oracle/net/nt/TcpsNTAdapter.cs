/*
 * Opens an SSL client socket to a host and port, applies TLS version and cipher-suite settings
 * taken from the socket options, and answers queries about the negotiated session and the server
 * certificate. connect builds the socket through CustomSSLSocketFactory, connects it with an
 * optional timeout and only then calls setSSLSocketOptions. The TLS settings are therefore applied
 * to a socket that is already connected. setOption records how the server certificate's
 * distinguished name should be matched, and getOption case 6 later checks the peer's subject DN
 * against that stored value. Options not handled here go to the TcpNTAdapter base.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;

using java.io;
using javax.net;
using javax.net.ssl;
using java.util;
using oracle.net.ns;
using java.net;
using java.lang;
using ikvm.@internal;
using java.security.cert;
using java.security;

namespace oracle.net.nt{

[ SourceFile(null) ]
public class TcpsNTAdapter : TcpNTAdapter{

  /// <summary>
  /// Expected server DN, or a "CN=" value built from a host name. It is null until
  /// setServerDNMatchValue assigns it, and it is passed to TcpsConfigure.matchServerDN.
  /// </summary>
  internal string matchSSLServerCertDNWith;
  
  /// <summary>
  /// Matching mode passed to TcpsConfigure.matchServerDN. It is set to true when an explicit DN is
  /// supplied, and setOption key 7 can override it.
  /// </summary>
  internal bool fullDNMatch;
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "java.io.IOException" }) ]
  public virtual void setSSLSocketOptions()
  {
    // Plain TCP options are applied first. The cast below requires that connect created
    // this.socket from an SSL socket factory.
    base.setSocketOptions();
    SSLSocket sSLSocket = (SSLSocket) this.socket;
    sSLSocket.setUseClientMode(true);
    // The version string comes from socket option key 6 and the cipher-suite string from key 7.
    // Either may be null when unset; TcpsConfigure decides what happens then.
    TcpsConfigure.configureVersion(sSLSocket, (string) ((Hashtable) this.socketOptions).get((object) new java.lang.Integer(6)));
    TcpsConfigure.configureCipherSuites(sSLSocket, (string) ((Hashtable) this.socketOptions).get((object) new java.lang.Integer(7)));
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public virtual void setServerDNMatchValue(string[] strarr)
  {
    // strarr must have at least three elements. Element 0 wins, then element 1, then element 2. If
    // all three are null, the stored match value is left unchanged.
    string str = strarr[0];
    string str1 = strarr[1];
    string str2 = strarr[2];
    if (str != null)
    {
      this.matchSSLServerCertDNWith = str;
      this.fullDNMatch = true;
    }
    else
    {
      if (str1 != null)
      {
        // Only the part before the first dot becomes the CN, so "abc.def" gives "CN=abc".
        if (java.lang.String.instancehelper_indexOf(str1, '.') != -1)
        {
          this.matchSSLServerCertDNWith = new java.lang.StringBuffer().append("CN=").append(java.lang.String.instancehelper_substring(str1, 0, java.lang.String.instancehelper_indexOf(str1, '.'))).toString();
        }
        else
        {
          // With no dot, the whole trimmed value is used, so " abc " gives "CN=abc".
          this.matchSSLServerCertDNWith = new java.lang.StringBuffer().append("CN=").append(java.lang.String.instancehelper_trim(str1)).toString();
        }
      }
      else if (str2 != null)
      {
        // The third element is used, in the same way, only when the second one is null.
        if (java.lang.String.instancehelper_indexOf(str2, '.') != -1)
        {
          this.matchSSLServerCertDNWith = new java.lang.StringBuffer().append("CN=").append(java.lang.String.instancehelper_substring(str2, 0, java.lang.String.instancehelper_indexOf(str2, '.'))).toString();
        }
        else
        {
          this.matchSSLServerCertDNWith = new java.lang.StringBuffer().append("CN=").append(java.lang.String.instancehelper_trim(str2)).toString();
        }
      }
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.nl.NLException" }) ]
  public TcpsNTAdapter(string str, Properties p) : base(str, p){}
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "java.io.IOException" }) ]
  public override void connect()
  {
    // The SSL factory is derived from socketOptions. The socket it returns is not yet connected;
    // it is connected below.
    SSLSocketFactory sSLSocketFactory = CustomSSLSocketFactory.getSSLSocketFactory(this.socketOptions);
    this.socket = ((SocketFactory) sSLSocketFactory).createSocket();
    java.net.InetSocketAddress inetSocketAddress = new java.net.InetSocketAddress(this.host, this.port);
    // Connect timeout from option key 2. When the key is absent the timeout is 0, which
    // java.net.Socket treats as waiting without limit.
    string str = (string) ((Hashtable) this.socketOptions).get((object) new java.lang.Integer(2));
    try
    {
      int num = (str == null) ? 0 : java.lang.Integer.parseInt(str);
      this.socket.connect((SocketAddress) inetSocketAddress, num);
      // A handshake-related IOException from setSSLSocketOptions propagates to the caller
      // unchanged.
      this.setSSLSocketOptions();
    }
    catch (java.lang.NumberFormatException)
    {
      // A non-numeric timeout string is reported as a NetException with code 505 instead of a
      // NumberFormatException.
      int num1 = 505;
      throw new NetException(num1);
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "java.io.IOException", "oracle.net.ns.NetException" }) ]
  public override void setOption(int i, object obj)
  {
    SSLSocket sSLSocket = (SSLSocket) this.socket;
    switch (i)
    {
      case 7:
        // Any value other than a case-insensitive "TRUE" switches full DN matching off. obj is
        // expected to be a string.
        if (!java.lang.String.instancehelper_equalsIgnoreCase((string) obj, "TRUE"))
        {
          this.fullDNMatch = false;
        }
        else
        {
          this.fullDNMatch = true;
        }
        break;
      case 8:
        // obj must be a string array of at least three elements, as read by setServerDNMatchValue.
        this.setServerDNMatchValue((string[]) obj);
        break;
      default:
        base.setOption(i, obj);
        break;
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "java.io.IOException", "oracle.net.ns.NetException" }) ]
  public override object getOption(int i)
  {
    SSLSocket sSLSocket = (SSLSocket) this.socket;
    switch (i)
    {
      case 2:
        string cipherSuite = sSLSocket.getSession().getCipherSuite();
        // Returns "TRUE" only when a cipher suite was negotiated and its name does not contain
        // "NULL".
        if ((cipherSuite != null) && java.lang.String.instancehelper_indexOf(cipherSuite, "NULL") == -1)
        {
          return "TRUE";
        }
        return "FALSE";
      case 3:
        // Element 0 of the peer chain is the server's own certificate, and its subject DN string
        // is returned.
        java.security.cert.X509Certificate x509Certificate = (java.security.cert.X509Certificate) sSLSocket.getSession().getPeerCertificates()[0];
        return x509Certificate.getSubjectDN().getName();
      case 4:
        return sSLSocket.getSession().getPeerCertificateChain();
      case 5:
        return sSLSocket.getSession().getCipherSuite();
      case 6:
        // Option key 4 decides whether DN matching is enabled. When it is unset, the
        // oracle.net.ssl_server_dn_match system property is used, and then "false".
        string str = (string) ((Hashtable) this.socketOptions).get((object) new java.lang.Integer(4));
        if (str == null)
        {
          str = java.lang.System.getProperty("oracle.net.ssl_server_dn_match", "false");
        }
        // Unless matching is enabled by YES, ON or TRUE (in any case), the check passes without
        // reading the certificate.
        if (!java.lang.String.instancehelper_equalsIgnoreCase(str, "YES") && !java.lang.String.instancehelper_equalsIgnoreCase(str, "ON") && !java.lang.String.instancehelper_equalsIgnoreCase(str, "TRUE"))
        {
          return "TRUE";
        }
        else
        {
          java.security.cert.X509Certificate x509Certificate1 = (java.security.cert.X509Certificate) sSLSocket.getSession().getPeerCertificates()[0];
          string str1 = x509Certificate1.getSubjectDN().getName();
          // A DN mismatch produces "FALSE" rather than an exception, so the caller has to act on
          // the returned string.
          if (!TcpsConfigure.matchServerDN(str1, this.matchSSLServerCertDNWith, this.fullDNMatch))
          {
            return "FALSE";
          }
          else
          {
            return "TRUE";
          }
        }
      default:
        return base.getOption(i);
    }
  }
}
}
