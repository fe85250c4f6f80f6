/*
 * Turns a connect string into connection options held by a ConnStrategy and runs that strategy.
 * The constructor may first replace the string through an LDAP/JNDI lookup of the
 * orclnetdescstring attribute and write the provider URL into the caller's properties.
 * resolveAndExecute then builds a fresh strategy for each non-null string and picks a parser from
 * its form: host:port:sid, a name resolved by a NameResolver, or a parenthesized descriptor read
 * by the navigator tree or the older NV parser. A null argument instead reuses the current
 * strategy while it still has options.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using global::java.lang;
using global::java.util;
using global::oracle.net.jndi;
using global::oracle.net.nl;
using global::oracle.net.nt;
using global::oracle.net.ns;
using global::oracle.net.TNSAddress;

namespace oracle.net.resolver
{
	[SourceFile(null)]
	public class AddrResolution : global::java.lang.Object
	{
		/// <summary>
		/// Null until the first non-null resolveAndExecute call and replaced by each later one; the
		/// previous instance is consulted only when connection_redirected is set.
		/// </summary>
		private ConnStrategy cs;

		/// <summary>
		/// Shared with the caller rather than copied, so the provider URL written by the LDAP paths
		/// is visible in the caller's Properties.
		/// </summary>
		private Properties up;

		private const string default_proxy_rules = "__jdbc__";

		private const string service_alias_name = "ora-net-service-alias";

		private const string service_attr_name = "orclnetdescstring";

		private const int length_of_alias_prefix = 6;

		public const int DEFAULT_DATABASE_PORT = 1521;

		public const string DEFAULT_CONNECT_PROTOCOL = "TCP";

		/// <summary>
		/// Cleared only when oracle.net.oldSyntax is exactly "YES"; it decides between
		/// resolveAddrTree and resolveAddr for descriptor strings.
		/// </summary>
		private bool newSyntax = true;

		public bool connection_revised = false;

		/// <summary>
		/// Set by a caller before resolveAndExecute; the next new strategy then inherits sdu, tdu
		/// and socket options from the old one, and the flag is cleared.
		/// </summary>
		public bool connection_redirected = false;

		private string TNSAddress;

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		public AddrResolution(string str, Properties p)
		{
			up = p;
			TNSAddress = str;
			// The LDAP path runs when a provider URL is already configured or the string itself is
			// an ldap: or ldaps: URL.
			if (((Hashtable)up).containsKey("java.naming.provider.url") || str.StartsWith("ldap:", StringComparison.Ordinal) || str.StartsWith("ldaps:", StringComparison.Ordinal))
			{
				int num = 0;
				if (str.StartsWith("ldap:", StringComparison.Ordinal) || str.StartsWith("ldaps:", StringComparison.Ordinal))
				{
					// A space means several URLs separated by spaces, which go to
					// processLdapFailoverLoadblance instead of a single lookup.
					if (str.IndexOf(' ') > 0)
					{
						num = 1;
					}
					else
					{
						int num2 = str.LastIndexOf('/');
						if (num2 == -1)
						{
							int reasonCode = 124;
							throw new NetException(reasonCode);
						}
						((Hashtable)up).put("java.naming.provider.url", str.Substring(0, num2));
						TNSAddress = str.Substring(num2 + 1);
					}
				}
				// When a provider URL was already set and str is a plain name, that name is looked
				// up as is; the first attribute value becomes the descriptor, and close runs even
				// if the lookup throws.
				if (num == 0)
				{
					string[] attrs = new string[] { service_attr_name };
					JndiAttrs jndiAttrs = new JndiAttrs(up);
					Vector vector;
					try
					{
						vector = jndiAttrs.getAttrs(TNSAddress, attrs);
					}
					finally
					{
						jndiAttrs.close();
					}
					TNSAddress = (string)vector.firstElement();
					connection_revised = true;
				}
				else
				{
					processLdapFailoverLoadblance(str);
				}
			}
			if (up.getProperty("oracle.net.oldSyntax") == "YES")
			{
				newSyntax = false;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual string getTNSAddress()
		{
			return TNSAddress.ToUpper();
		}

		public virtual Properties getUp()
		{
			return up;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException",
			"java.io.IOException"
		})]
		public virtual ConnOption resolveAndExecute(string str)
		{
			// The old strategy is kept so that its settings can be carried over to the new one on
			// a redirect.
			ConnStrategy connStrategy = cs;
			if (str != null)
			{
				cs = new ConnStrategy(up);
				if (connection_redirected)
				{
					cs.sdu = connStrategy.sdu;
					cs.tdu = connStrategy.tdu;
					cs.socketOptions = connStrategy.socketOptions;
					cs.reuseOpt = true;
					connection_redirected = false;
				}
				// A string without ')' is not a descriptor: two colons, as in "db1:1521:ORCL",
				// mean the simple form; otherwise the name is resolved using the
				// oracle.net.tns_admin system property, and the result is parsed as a descriptor
				// tree.
				if (str.IndexOf(')') == -1)
				{
					int num;
					if ((num = str.IndexOf(':')) != -1 && str.IndexOf(':', num + 1) != -1)
					{
						resolveSimple(str);
					}
					else
					{
						string text = global::java.lang.System.getProperty("oracle.net.tns_admin");
						NameResolver nameResolver = NameResolverFactory.getNameResolver(text);
						resolveAddrTree(nameResolver.resolveName(str));
					}
				}
				else if (newSyntax)
				{
					resolveAddrTree(str);
				}
				else
				{
					resolveAddr(str);
				}
			}
			else if (cs == null || !cs.hasMoreOptions())
			{
				return null;
			}
			// Reached after a fresh resolution, or for a null argument when the existing strategy
			// still has options left.
			return cs.execute();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		private void processLdapFailoverLoadblance(string str)
		{
			int num = 0;
			Vector vector = new Vector(10);
			char[] array = str.ToCharArray();
			int num2 = array.Length;
			while (num < num2)
			{
				int num3 = num + 1;
				while (num3 < num2 && array[num3] != ' ')
				{
					num3++;
				}
				string text = new string(array, num, num3 - num);
				if (text.StartsWith("ldap", StringComparison.Ordinal))
				{
					vector.addElement(text);
				}
				else
				{
					int reasonCode = 124;
					throw new NetException(reasonCode);
				}
				num = num3 + 1;
				while (num < num2 && array[num] == ' ')
				{
					num++;
				}
			}
			if (vector.size() <= 0)
			{
				int reasonCode2 = 124;
				throw new NetException(reasonCode2);
			}
			// Failover and load balancing default to on and are switched off by OFF, FALSE or NO
			// in any letter case; setActiveChildren is only called when there is more than one
			// URL.
			bool failover = true;
			bool flag = true;
			string text2;
			if ((text2 = up.getProperty("oracle.net.ldap_failover")) != null && (string.Equals(text2, "OFF", StringComparison.OrdinalIgnoreCase) || string.Equals(text2, "FALSE", StringComparison.OrdinalIgnoreCase) || string.Equals(text2, "NO", StringComparison.OrdinalIgnoreCase)))
			{
				failover = false;
			}
			if ((text2 = up.getProperty("oracle.net.ldap_loadbalance")) != null && (string.Equals(text2, "OFF", StringComparison.OrdinalIgnoreCase) || string.Equals(text2, "FALSE", StringComparison.OrdinalIgnoreCase) || string.Equals(text2, "NO", StringComparison.OrdinalIgnoreCase)))
			{
				flag = false;
			}
			if (vector.size() > 1)
			{
				vector = NavDescriptionList.setActiveChildren(vector, failover, flag);
			}
			StringBuffer stringBuffer = new StringBuffer();
			int num4 = vector.size();
			Hashtable hashtable = new Hashtable(num4);
			for (int i = 0; i < num4; i++)
			{
				string text3 = (string)vector.elementAt(i);
				int num5;
				if ((num5 = text3.LastIndexOf('/')) == -1)
				{
					int reasonCode3 = 124;
					throw new NetException(reasonCode3);
				}
				string text4 = text3.Substring(0, num5);
				string text5 = text3.Substring(num5 + 1);
				stringBuffer.append(text4);
				if (i < num4 - 1)
				{
					stringBuffer.append(' ');
				}
				hashtable.put(text4, text5);
			}
			string str2 = stringBuffer.toString();
			((Hashtable)up).put("java.naming.provider.url", str2);
			// The name to look up comes from the map entry for the server that JndiAttrs reports
			// it used, so that URL must match one of the joined server strings exactly.
			JndiAttrs jndiAttrs = new JndiAttrs(up);
			string ldapUrlUsed = jndiAttrs.getLdapUrlUsed();
			TNSAddress = (string)hashtable.get(ldapUrlUsed);
			string[] array2 = new string[] { service_attr_name };
			Vector vector2;
			try
			{
				vector2 = jndiAttrs.getAttrs(TNSAddress, array2);
			}
			finally
			{
				jndiAttrs.close();
			}
			TNSAddress = (string)vector2.firstElement();
			connection_revised = true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		private void resolveSimple(string str)
		{
			// For "db1:1521:ORCL" the colons sit at positions 3 and 8, giving host "db1", port
			// 1521 and SID "ORCL". Fewer or more than two colons throw reason 115, and a port that
			// does not parse, including an empty one, throws 116.
			ConnOption connOption = new ConnOption();
			int num;
			int num2;
			if ((num = str.IndexOf(':')) == -1 || (num2 = str.IndexOf(':', num + 1)) == -1)
			{
				int reasonCode = 115;
				throw new NetException(reasonCode);
			}
			if (str.IndexOf(':', num2 + 1) != -1)
			{
				int reasonCode2 = 115;
				throw new NetException(reasonCode2);
			}
			try
			{
				connOption.host = str.Substring(0, num);
				connOption.port = Integer.parseInt(str.Substring(num + 1, num2 - num - 1));
				connOption.addr = "(ADDRESS=(PROTOCOL=tcp)(HOST=" + connOption.host + ")(PORT=" + connOption.port + "))";
				connOption.sid = str.Substring(num2 + 1);
				// The descriptor carries a fixed CID with HOST=__jdbc__ and empty PROGRAM and
				// USER, and the single option is added to the current strategy.
				string text = "(DESCRIPTION=(CONNECT_DATA=(SID=" + connOption.sid + ")(CID=(PROGRAM=)(HOST=__jdbc__)(USER=)))(ADDRESS=(PROTOCOL=tcp)(HOST=" + connOption.host + ")(PORT=" + connOption.port + ")))";
				connOption.protocol = "TCP";
				connOption.conn_data = new StringBuffer(text);
				cs.addOption(connOption);
			}
			catch (NumberFormatException)
			{
				int reasonCode3 = 116;
				throw new NetException(reasonCode3);
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		private void resolveAddrTree(string str)
		{
			// Adds an "alias=" prefix if it is missing, parses the result into a service alias,
			// and then lets navigate add the options to cs. Parse errors become reason 501, and
			// schema errors become 502 with the original message.
			NavSchemaObjectFactory navSchemaObjectFactory = new NavSchemaObjectFactory();
			NavServiceAlias navServiceAlias = (NavServiceAlias)navSchemaObjectFactory.create(4);
			try
			{
				string text = ((!str.StartsWith("alias=", StringComparison.Ordinal)) ? ("alias=" + str) : str);
				string text2 = text;
				navServiceAlias.initFromString(text2);
			}
			catch (NLException)
			{
				int reasonCode = 501;
				throw new NetException(reasonCode);
			}
			catch (SOException e)
			{
				int reasonCode = 502;
				string message = e.getMessage();
				throw new NetException(reasonCode, message);
			}
			navServiceAlias.navigate(cs, null);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		private void resolveAddr(string str)
		{
			// Since the prefix is at index 0, this simply drops the first six characters.
			if (str.StartsWith("alias=", StringComparison.Ordinal))
			{
				string text = str;
				str = text.Substring(text.IndexOf("alias=", StringComparison.Ordinal) + 6);
			}
			ConnOption connOption = new ConnOption();
			NVFactory nVFactory = new NVFactory();
			NVNavigator nVNavigator = new NVNavigator();
			NVPair nVPair = null;
			try
			{
				// Parse errors here are printed to standard error rather than thrown, which leaves
				// nVPair null.
				nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "CID");
				nVPair = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "address");
			}
			catch (NLException e)
			{
				global::java.lang.System.err.println(e.getMessage());
			}
			// Protocol, host and port are required (reasons 100, 103, 104). The protocol must be
			// TCP, SSL or ANO in all upper or all lower case, so "Tcp" gets reason 102.
			NVPair nVPair2 = nVNavigator.findNVPair(nVPair, "protocol");
			if (nVPair2 == null)
			{
				int reasonCode = 100;
				throw new NetException(reasonCode);
			}
			connOption.protocol = nVPair2.getAtom();
			if (connOption.protocol != "TCP" && connOption.protocol != "tcp" && connOption.protocol != "SSL" && connOption.protocol != "ssl" && connOption.protocol != "ANO" && connOption.protocol != "ano")
			{
				int reasonCode2 = 102;
				throw new NetException(reasonCode2);
			}
			nVPair2 = nVNavigator.findNVPair(nVPair, "Host");
			if (nVPair2 == null)
			{
				int reasonCode3 = 103;
				throw new NetException(reasonCode3);
			}
			connOption.host = nVPair2.getAtom();
			nVPair2 = nVNavigator.findNVPair(nVPair, "Port");
			if (nVPair2 == null)
			{
				int reasonCode4 = 104;
				throw new NetException(reasonCode4);
			}
			// A port that is not numeric raises NumberFormatException, which is not converted to a
			// NetException here.
			connOption.port = Integer.parseInt(nVPair2.getAtom());
			if ((nVPair2 = nVNavigator.findNVPair(nVPair, "sduSize")) != null)
			{
				connOption.sdu = Integer.parseInt(nVPair2.getAtom());
			}
			if ((nVPair2 = nVNavigator.findNVPair(nVPair, "tduSize")) != null)
			{
				connOption.tdu = Integer.parseInt(nVPair2.getAtom());
			}
			NVPair nVPair3 = null;
			try
			{
				nVPair3 = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "connect_data");
			}
			catch (NLException e)
			{
				global::java.lang.System.err.println(e.getMessage());
			}
			// With a CONNECT_DATA section the descriptor is rebuilt by insertCID; otherwise the
			// original string is used unchanged.
			connOption.conn_data = nVPair3 == null ? new StringBuffer(str) : insertCID(str);
			connOption.addr = "(ADDRESS=(PROTOCOL=tcp)(HOST=" + connOption.host + ")(PORT=" + connOption.port + "))";
			cs.addOption(connOption);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		private StringBuffer insertCID(string str)
		{
			// Rebuilds a DESCRIPTION from the parsed string. It emits each ADDRESS_LIST element
			// directly when the list is non-empty, else the single ADDRESS (reason 107 if there is
			// none). Then comes a CONNECT_DATA holding SERVICE_NAME, or SID when SERVICE_NAME is
			// absent, plus the fixed CID. SOURCE_ROUTE is appended if present. Other CONNECT_DATA
			// entries are not copied.
			NVFactory nVFactory = new NVFactory();
			NVNavigator nVNavigator = new NVNavigator();
			StringBuffer stringBuffer = new StringBuffer(2048);
			NVPair nVPair = null;
			NVPair nVPair2 = null;
			NVPair nVPair3 = null;
			NVPair nVPair4 = null;
			try
			{
				nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "description");
				nVPair = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "address_list");
				nVPair2 = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "address");
				nVPair3 = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "connect_data");
				nVPair4 = nVNavigator.findNVPairRecurse(nVFactory.createNVPair(str), "source_route");
			}
			catch (NLException e)
			{
				global::java.lang.System.err.println(e.getMessage());
			}
			NVPair nVPair5;
			NVPair nVPair6;
			// A missing CONNECT_DATA gives reason 105, and one lacking both SID and SERVICE_NAME
			// gives 106.
			if (nVPair3 != null)
			{
				nVPair5 = nVNavigator.findNVPair(nVPair3, "SID");
				nVNavigator.findNVPair(nVPair3, "CID");
				nVPair6 = nVNavigator.findNVPair(nVPair3, "SERVICE_NAME");
			}
			else
			{
				int reasonCode = 105;
				throw new NetException(reasonCode);
			}
			if (nVPair5 == null && nVPair6 == null)
			{
				int reasonCode2 = 106;
				throw new NetException(reasonCode2);
			}
			stringBuffer.append("(DESCRIPTION=");
			if (nVPair != null && nVPair.getListSize() > 0)
			{
				for (int num = 0; num < nVPair.getListSize(); num++)
				{
					NVPair listElement = nVPair.getListElement(num);
					stringBuffer.append(listElement.toString());
				}
			}
			else
			{
				if (nVPair2 == null)
				{
					int reasonCode3 = 107;
					throw new NetException(reasonCode3);
				}
				stringBuffer.append(nVPair2.toString());
			}
			if (nVPair6 != null)
			{
				stringBuffer.append("(CONNECT_DATA=" + nVPair6.toString() + "(CID=(PROGRAM=)(HOST=__jdbc__)(USER=)))");
			}
			else
			{
				stringBuffer.append("(CONNECT_DATA=" + nVPair5.toString() + "(CID=(PROGRAM=)(HOST=__jdbc__)(USER=)))");
			}
			if (nVPair4 != null)
			{
				stringBuffer.append(nVPair4.toString());
			}
			stringBuffer.append(")");
			return stringBuffer;
		}
	}
}
