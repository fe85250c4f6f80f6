/*
 * Holds compile-time constants for the network session layer: int and byte values grouped by name
 * prefix, the names of system and Java security properties, offsets numbered 0 to 15, and int keys
 * for querying connection information. It declares no methods. C# inlines every const into each
 * assembly that uses it, so a changed value only takes effect after those callers are rebuilt.
 */
namespace oracle.net.ns
{
    /// <summary>
    /// SQLNetDef contains all definitions used by NS layer.
    /// 
    /// </summary>
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface SQLnetDef
    {
        /// <summary>
        /// DEBUG and ASSERT are false constants, so the C# compiler drops any if (DEBUG) or if
        /// (ASSERT) body as unreachable; turning one on means rebuilding every assembly that tests
        /// it.
        /// </summary>
        public const bool DEBUG = false;
        public const bool ASSERT = false;
        /// <summary>
        /// The NSPT group uses 1 to 7, 9, 11 to 14 and 19 with no repeats, so each value can be
        /// told apart by equality; 8, 10 and 15 to 18 have no name here.
        /// </summary>
        public const int NSPTCN = 1;
        public const int NSPTAC = 2;
        public const int NSPTAK = 3;
        public const int NSPTRF = 4;
        public const int NSPTRD = 5;
        public const int NSPTDA = 6;
        public const int NSPTNL = 7;
        public const int NSPTAB = 9;
        public const int NSPTRS = 11;
        public const int NSPTMK = 12;
        public const int NSPTAT = 13;
        public const int NSPTCNL = 14;
        public const int NSPTHI = 19;
        /// <summary>
        /// The NSPHD values 0, 2, 4, 5 and 6 all lie below NSPSIZHD, which is 8; they are declared
        /// as byte and widen to int implicitly wherever an int is expected.
        /// </summary>
        public const byte NSPHDLEN = 0;
        public const byte NSPHDPSM = 2;
        public const byte NSPHDTYP = 4;
        public const byte NSPHDFLGS = 5;
        public const byte NSPHDHSM = 6;
        public const byte NSPSIZHD = 8;
        /// <summary>
        /// NO_HEADER_FLAGS is 0, so OR-ing it into any value leaves that value unchanged.
        /// </summary>
        public const byte NO_HEADER_FLAGS = 0;
        /// <summary>
        /// NSPFSRN, NSPSIZHD, NSPCNVSN, NSPACVSN, NSPRFURS, NSPRDLEN, NSPDAFLG and NSPMKTYP all
        /// equal 8, and C# rejects two case labels with the same value in one switch, so a switch
        /// can hold at most one of them.
        /// </summary>
        public const byte NSPFSRN = 8;
        /// <summary>
        /// The NSPCN values climb by 2 from 8 to 28, then jump to 32, 33 and 34, leaving 30 and 31
        /// unnamed; NSPCNDAT, at 34, is the largest.
        /// </summary>
        public const byte NSPCNVSN = 8;
        public const byte NSPCNLOV = 10;
        public const byte NSPCNOPT = 12;
        public const byte NSPCNSDU = 14;
        public const byte NSPCNTDU = 16;
        public const byte NSPCNNTC = 18;
        public const byte NSPCNTNA = 20;
        public const byte NSPCNONE = 22;
        public const byte NSPCNLEN = 24;
        public const byte NSPCNOFF = 26;
        public const byte NSPCNMXC = 28;
        public const byte NSPCNFL0 = 32;
        public const byte NSPCNFL1 = 33;
        public const byte NSPCNDAT = 34;
        public const int NSPMXCDATA = 230;
        /// <summary>
        /// The NSINA values are the powers of two from 1 to 32, so they combine with | and are
        /// tested with &amp;: NSINAWANTED | NSINAREQUIRED is 17, and 17 &amp; NSINAREQUIRED is 16,
        /// which is nonzero.
        /// </summary>
        public const int NSINAWANTED = 1;
        public const int NSINAINTCHG = 2;
        public const int NSINADISABLEFORCONNECTION = 4;
        public const int NSINANOSERVICES = 8;
        public const int NSINAREQUIRED = 16;
        public const int NSINAAUTHWANTED = 32;
        /// <summary>
        /// The NSPAC values climb by 2 from 8 to 20, then continue at 22 and 23.
        /// </summary>
        public const byte NSPACVSN = 8;
        public const byte NSPACOPT = 10;
        public const byte NSPACSDU = 12;
        public const byte NSPACTDU = 14;
        public const byte NSPACONE = 16;
        public const byte NSPACLEN = 18;
        public const byte NSPACOFF = 20;
        public const byte NSPACFL0 = 22;
        public const byte NSPACFL1 = 23;
        /// <summary>
        /// NSPRF uses 8, 9, 10 and 12 and NSPRD uses 8 and 10, so the two groups overlap at 8 and
        /// 10.
        /// </summary>
        public const byte NSPRFURS = 8;
        public const byte NSPRFSRS = 9;
        public const byte NSPRFLEN = 10;
        public const byte NSPRFDAT = 12;
        public const byte NSPRDLEN = 8;
        public const byte NSPRDDAT = 10;
        public const int NSPDAFLG = 8;
        public const int NSPDADAT = 10;
        /// <summary>
        /// Apart from NSPDAFZER at 0, the NSPDAF values are distinct powers of two (1, 2, 4, 8, 32,
        /// 64, 128, 256 and 512, with 16 unused), so they combine with |: NSPDAFMOR | NSPDAFEOF
        /// gives 96. NSPDAFRTS and NSPDAFRNT exceed 255, so a combined value holding either needs
        /// more than eight bits.
        /// </summary>
        public const int NSPDAFZER = 0;
        public const int NSPDAFTKN = 1;
        public const int NSPDAFRCF = 2;
        public const int NSPDAFCFM = 4;
        public const int NSPDAFRSV = 8;
        public const int NSPDAFMOR = 32;
        public const int NSPDAFEOF = 64;
        public const int NSPDAFIMM = 128;
        public const int NSPDAFRTS = 256;
        public const int NSPDAFRNT = 512;
        /// <summary>
        /// NSPMKTYP, NSPMKODT and NSPMKDAT are consecutive, 8 to 10, and NSPMKTD0 and NSPMKTD1 are
        /// 0 and 1.
        /// </summary>
        public const int NSPMKTYP = 8;
        public const int NSPMKODT = 9;
        public const int NSPMKDAT = 10;
        public const int NSPMKTD0 = 0;
        public const int NSPMKTD1 = 1;
        /// <summary>
        /// The NIQ marks 1, 2 and 3 are consecutive rather than powers of two, so they must be
        /// compared by equality: NIQBMARK | NIQRMARK equals 3, the same as NIQIMARK.
        /// </summary>
        public const byte NIQBMARK = 1;
        public const byte NIQRMARK = 2;
        public const byte NIQIMARK = 3;
        /// <summary>
        /// The SDU values order as 512 (NSPMNSDULN), 2048 (NSPDFSDULN) and 32767 (NSPMXSDULN);
        /// 32767 is short.MaxValue, so all three fit a signed 16-bit field.
        /// </summary>
        public const int NSPDFSDULN = 2048;
        public const int NSPMXSDULN = 32767;
        public const int NSPMNSDULN = 512;
        /// <summary>
        /// Among the TDU values, NSPDFTDULN equals NSPMXTDULN at 32767, and NSPMNTDULN and
        /// NSPINSDULN are both 255, which is also byte.MaxValue.
        /// </summary>
        public const int NSPDFTDULN = 32767;
        public const int NSPMXTDULN = 32767;
        public const int NSPMNTDULN = 255;
        public const int NSPINSDULN = 255;
        // system properties
        public const string TCP_NODELAY_STR = "TCP.NODELAY";
        public const string TCP_CONNTIMEOUT_STR = "oracle.net.CONNECT_TIMEOUT";
        public const string TCP_READTIMEOUT_STR = "oracle.net.READ_TIMEOUT";
        public const string SSL_SERVER_DN_MATCH = "oracle.net.ssl_server_dn_match";
        public const string ORACLE_NET_WALLET_LOCATION = "oracle.net.wallet_location";
        public const string SSL_VERSION = "oracle.net.ssl_version";
        public const string SSL_CIPHER_SUITES = "oracle.net.ssl_cipher_suites";
        // javax.net.ssl.* properties for jsse
        public const string JAVAX_NET_SSL_KEYSTORE = "javax.net.ssl.keyStore";
        public const string JAVAX_NET_SSL_KEYSTORETYPE = "javax.net.ssl.keyStoreType";
        public const string JAVAX_NET_SSL_KEYSTOREPASSWORD = "javax.net.ssl.keyStorePassword";
        public const string JAVAX_NET_SSL_TRUSTSTORE = "javax.net.ssl.trustStore";
        public const string JAVAX_NET_SSL_TRUSTSTORETYPE = "javax.net.ssl.trustStoreType";
        public const string JAVAX_NET_SSL_TRUSTSTOREPASSWORD = "javax.net.ssl.trustStorePassword";
        /// <summary>
        /// These two are Java security properties rather than system properties;
        /// KeyManagerFactory.getDefaultAlgorithm and TrustManagerFactory.getDefaultAlgorithm read
        /// them through Security.getProperty.
        /// </summary>
        public const string SSL_KEYMANAGERFACTORY_ALGORITHM = "ssl.keyManagerFactory.algorithm";
        public const string SSL_TRUSTMANAGERFACTORY_ALGORITHM = "ssl.trustManagerFactory.algorithm";
        // offsets in options range
        public const int TCP_NODELAY_OFF = 0;
        public const int TCP_KEEPALIVE_OFF = 1;
        public const int TCP_CONNTIMEOUT_OFF = 2;
        public const int TCP_READTIMEOUT_OFF = 3;
        /// <summary>
        /// Offsets 4 to 7 follow the order of the four oracle.net SSL and wallet names above, and 8
        /// to 15 follow the order of the eight JSSE and factory names.
        /// </summary>
        public const int SSL_SERVER_DN_MATCH_OFF = 4;
        public const int ORACLE_NET_WALLET_LOCATION_OFF = 5;
        public const int SSL_VERSION_OFF = 6;
        public const int SSL_CIPHER_SUITES_OFF = 7;
        public const int JAVAX_NET_SSL_KEYSTORE_OFF = 8;
        public const int JAVAX_NET_SSL_KEYSTORETYPE_OFF = 9;
        public const int JAVAX_NET_SSL_KEYSTOREPASSWORD_OFF = 10;
        public const int JAVAX_NET_SSL_TRUSTSTORE_OFF = 11;
        public const int JAVAX_NET_SSL_TRUSTSTORETYPE_OFF = 12;
        public const int JAVAX_NET_SSL_TRUSTSTOREPASSWORD_OFF = 13;
        public const int SSL_KEYMANAGERFACTORY_ALGORITHM_OFF = 14;
        public const int SSL_TRUSTMANAGERFACTORY_ALGORITHM_OFF = 15;
        // min/max for options
        public const int ORACLE_NET_NTMINOPT = 0;
        // Values that can be used in accessing the connection information.
        public const int ORACLE_NET_READ_TIMEOUT = 1;
        /// <summary>
        /// These keys are numbered separately from the _OFF offsets: ORACLE_NET_READ_TIMEOUT is 1
        /// while TCP_READTIMEOUT_OFF is 3, so one cannot stand in for the other.
        /// </summary>
        public const int ORACLE_NET_SSL_ENCRYPTION_ENABLED = 2;
        public const int ORACLE_NET_SSL_PEER_CERT_DN = 3;
        public const int ORACLE_NET_SSL_PEER_CERT_CHAIN = 4;
        public const int ORACLE_NET_SSL_CIPHER_SUITE = 5;
        public const int ORACLE_NET_SSL_MATCH_SERVER_DN = 6;
        public const int ORACLE_NET_SSL_FULL_DN_MATCH = 7;
        public const int ORACLE_NET_SSL_MATCH_SERVER_DN_WITH = 8;
        /// <summary>
        /// ORACLE_NET_NTMAXOPT is 10, above the highest named key, 8, with 9 left unnamed;
        /// ORACLE_NET_NTMINOPT is 0, below the lowest key, 1.
        /// </summary>
        public const int ORACLE_NET_NTMAXOPT = 10;

        /// <summary>
        /// HideFromJava keeps this class out of the Java view. It repeats every outer constant with
        /// the same name and value, and C# does not link the two copies, so an edit to one must
        /// also be made to the other or the two views will disagree.
        /// </summary>
        [global::IKVM.Attributes.HideFromJava()]
        public static class __Fields
        {
            public const bool DEBUG = false;
            public const bool ASSERT = false;
            public const int NSPTCN = 1;
            public const int NSPTAC = 2;
            public const int NSPTAK = 3;
            public const int NSPTRF = 4;
            public const int NSPTRD = 5;
            public const int NSPTDA = 6;
            public const int NSPTNL = 7;
            public const int NSPTAB = 9;
            public const int NSPTRS = 11;
            public const int NSPTMK = 12;
            public const int NSPTAT = 13;
            public const int NSPTCNL = 14;
            public const int NSPTHI = 19;
            public const byte NSPHDLEN = 0;
            public const byte NSPHDPSM = 2;
            public const byte NSPHDTYP = 4;
            public const byte NSPHDFLGS = 5;
            public const byte NSPHDHSM = 6;
            public const byte NSPSIZHD = 8;
            public const byte NO_HEADER_FLAGS = 0;
            public const byte NSPFSRN = 8;
            public const byte NSPCNVSN = 8;
            public const byte NSPCNLOV = 10;
            public const byte NSPCNOPT = 12;
            public const byte NSPCNSDU = 14;
            public const byte NSPCNTDU = 16;
            public const byte NSPCNNTC = 18;
            public const byte NSPCNTNA = 20;
            public const byte NSPCNONE = 22;
            public const byte NSPCNLEN = 24;
            public const byte NSPCNOFF = 26;
            public const byte NSPCNMXC = 28;
            public const byte NSPCNFL0 = 32;
            public const byte NSPCNFL1 = 33;
            public const byte NSPCNDAT = 34;
            public const int NSPMXCDATA = 230;
            public const int NSINAWANTED = 1;
            public const int NSINAINTCHG = 2;
            public const int NSINADISABLEFORCONNECTION = 4;
            public const int NSINANOSERVICES = 8;
            public const int NSINAREQUIRED = 16;
            public const int NSINAAUTHWANTED = 32;
            public const byte NSPACVSN = 8;
            public const byte NSPACOPT = 10;
            public const byte NSPACSDU = 12;
            public const byte NSPACTDU = 14;
            public const byte NSPACONE = 16;
            public const byte NSPACLEN = 18;
            public const byte NSPACOFF = 20;
            public const byte NSPACFL0 = 22;
            public const byte NSPACFL1 = 23;
            public const byte NSPRFURS = 8;
            public const byte NSPRFSRS = 9;
            public const byte NSPRFLEN = 10;
            public const byte NSPRFDAT = 12;
            public const byte NSPRDLEN = 8;
            public const byte NSPRDDAT = 10;
            public const int NSPDAFLG = 8;
            public const int NSPDADAT = 10;
            public const int NSPDAFZER = 0;
            public const int NSPDAFTKN = 1;
            public const int NSPDAFRCF = 2;
            public const int NSPDAFCFM = 4;
            public const int NSPDAFRSV = 8;
            public const int NSPDAFMOR = 32;
            public const int NSPDAFEOF = 64;
            public const int NSPDAFIMM = 128;
            public const int NSPDAFRTS = 256;
            public const int NSPDAFRNT = 512;
            public const int NSPMKTYP = 8;
            public const int NSPMKODT = 9;
            public const int NSPMKDAT = 10;
            public const int NSPMKTD0 = 0;
            public const int NSPMKTD1 = 1;
            public const byte NIQBMARK = 1;
            public const byte NIQRMARK = 2;
            public const byte NIQIMARK = 3;
            /// <summary>
            /// A caller that reads __Fields.NSPDFSDULN gets this number, not the outer one, so
            /// these size limits must keep the outer values.
            /// </summary>
            public const int NSPDFSDULN = 2048;
            public const int NSPMXSDULN = 32767;
            public const int NSPMNSDULN = 512;
            public const int NSPDFTDULN = 32767;
            public const int NSPMXTDULN = 32767;
            public const int NSPMNTDULN = 255;
            public const int NSPINSDULN = 255;
            // system properties
            public const string TCP_NODELAY_STR = "TCP.NODELAY";
            public const string TCP_CONNTIMEOUT_STR = "oracle.net.CONNECT_TIMEOUT";
            public const string TCP_READTIMEOUT_STR = "oracle.net.READ_TIMEOUT";
            public const string SSL_SERVER_DN_MATCH = "oracle.net.ssl_server_dn_match";
            public const string ORACLE_NET_WALLET_LOCATION = "oracle.net.wallet_location";
            public const string SSL_VERSION = "oracle.net.ssl_version";
            public const string SSL_CIPHER_SUITES = "oracle.net.ssl_cipher_suites";
            // javax.net.ssl.* properties for jsse
            public const string JAVAX_NET_SSL_KEYSTORE = "javax.net.ssl.keyStore";
            public const string JAVAX_NET_SSL_KEYSTORETYPE = "javax.net.ssl.keyStoreType";
            public const string JAVAX_NET_SSL_KEYSTOREPASSWORD = "javax.net.ssl.keyStorePassword";
            public const string JAVAX_NET_SSL_TRUSTSTORE = "javax.net.ssl.trustStore";
            public const string JAVAX_NET_SSL_TRUSTSTORETYPE = "javax.net.ssl.trustStoreType";
            public const string JAVAX_NET_SSL_TRUSTSTOREPASSWORD = "javax.net.ssl.trustStorePassword";
            public const string SSL_KEYMANAGERFACTORY_ALGORITHM = "ssl.keyManagerFactory.algorithm";
            public const string SSL_TRUSTMANAGERFACTORY_ALGORITHM = "ssl.trustManagerFactory.algorithm";
            // offsets in options range
            public const int TCP_NODELAY_OFF = 0;
            public const int TCP_KEEPALIVE_OFF = 1;
            public const int TCP_CONNTIMEOUT_OFF = 2;
            public const int TCP_READTIMEOUT_OFF = 3;
            public const int SSL_SERVER_DN_MATCH_OFF = 4;
            public const int ORACLE_NET_WALLET_LOCATION_OFF = 5;
            public const int SSL_VERSION_OFF = 6;
            public const int SSL_CIPHER_SUITES_OFF = 7;
            public const int JAVAX_NET_SSL_KEYSTORE_OFF = 8;
            public const int JAVAX_NET_SSL_KEYSTORETYPE_OFF = 9;
            public const int JAVAX_NET_SSL_KEYSTOREPASSWORD_OFF = 10;
            public const int JAVAX_NET_SSL_TRUSTSTORE_OFF = 11;
            public const int JAVAX_NET_SSL_TRUSTSTORETYPE_OFF = 12;
            public const int JAVAX_NET_SSL_TRUSTSTOREPASSWORD_OFF = 13;
            public const int SSL_KEYMANAGERFACTORY_ALGORITHM_OFF = 14;
            public const int SSL_TRUSTMANAGERFACTORY_ALGORITHM_OFF = 15;
            // min/max for options
            public const int ORACLE_NET_NTMINOPT = 0;
            // Values that can be used in accessing the connection information.
            public const int ORACLE_NET_READ_TIMEOUT = 1;
            public const int ORACLE_NET_SSL_ENCRYPTION_ENABLED = 2;
            public const int ORACLE_NET_SSL_PEER_CERT_DN = 3;
            public const int ORACLE_NET_SSL_PEER_CERT_CHAIN = 4;
            public const int ORACLE_NET_SSL_CIPHER_SUITE = 5;
            public const int ORACLE_NET_SSL_MATCH_SERVER_DN = 6;
            public const int ORACLE_NET_SSL_FULL_DN_MATCH = 7;
            public const int ORACLE_NET_SSL_MATCH_SERVER_DN_WITH = 8;
            /// <summary>
            /// Like every constant in this class, ORACLE_NET_NTMAXOPT is compiled into its callers,
            /// so after an edit both copies and all their users need rebuilding.
            /// </summary>
            public const int ORACLE_NET_NTMAXOPT = 10;
        }
    }
}
