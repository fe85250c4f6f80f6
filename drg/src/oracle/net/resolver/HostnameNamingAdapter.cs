/*
 * Turns a name of the form //host:port/service, with the host optionally written as [ipv6], into a
 * connect descriptor. resolve splits the name at its first colon and slash, defaults the port to
 * 1521 and the service to the host, then resolves the host to all of its addresses. It emits one
 * TCP ADDRESS entry per address after the CONNECT_DATA block. A malformed name raises NetException
 * 117, a non-numeric port 116 and an unknown host 118.
 */
using System;
using System.Text;

namespace oracle.net.resolver
{
	public class HostnameNamingAdapter : java.lang.Object, NamingAdapterInterface
	{
		public const int DEFAULT_DATABASE_PORT = (int)1521;

		public const string DEFAULT_PROTOCOL = "TCP";

		public virtual string resolve(string name)
		{

			bool flag = true;
			int num = 0;
			int num2 = 0;
			int num3 = 0;

			// The leading // is optional; stripping it makes every later index count from the
			// host.
			if (name.StartsWith("//") == flag)
			{
				name = name.Substring(2);
			}
			int num4;
			int num5;

			if (name[0] == '[')  // IPV6
			{
				num3 = flag ? 1 : 0;

				num2 = name.IndexOf((char)']');

				if (num2 != - 1)
				{
					num = name.IndexOf((char)':', num2);
				}
				// Rejects a missing ']' or a colon that is not right after it: [h]x:5 fails, while
				// [h]:5 passes.
				if (num2 == - 1 || num != - 1 && num != num2 + 1)
				{
					int vErrValue = 117;
					throw new oracle.net.ns.NetException(vErrValue);
				}
				// The host text starts after '[' and ends before ']', so the brackets never reach
				// the lookup.
				num4 = 1;
				num5 = name.IndexOf((char)'/', num2);
			}
			else
			{
				num4 = 0;
				num = name.IndexOf((char)':');
				num5 = name.IndexOf((char)'/', num4);
			}
			// A slash before the colon, or a trailing slash or colon, means the port or service is
			// misplaced or empty.
			if (num5 != - 1 && num > num5 || name.EndsWith("/") || name.EndsWith(":"))
			{
				int vErrValue = 117;
				throw new oracle.net.ns.NetException(vErrValue);
			}
			String host;
			int port;
			String service;
			java.net.InetAddress[] arAddr;
			java.lang.Class ipAddrClazz;
			java.lang.reflect.Method method;
			try
			{
				if (num3 != 0)
				{
					host = name.Substring(num4, (num2) - (num4));
				}
				else if (num != - 1)
				{
					host = name.Substring(num4, (num) - (num4));
				}
				else if (num5 != - 1)
				{
					host = name.Substring(num4, (num5) - (num4));
				}
				else
				{
					host = name.Substring(num4);
				}
				// Example: dbhost:1522/sales gives host dbhost, port 1522 and service sales; plain
				// dbhost gives port 1521 and service dbhost.
				if (num != - 1)
				{
					if (num5 != - 1)
					{
						port = java.lang.Integer.parseInt(name.Substring(num + 1, num5 - num - 1));
					}
					else
					{
						port = java.lang.Integer.parseInt(name.Substring(num + 1));
					}
				}
				else
				{
                    port = 1521;
				}

				if (num5 != - 1)
				{
					service = name.Substring(num5 + 1);
				}
				else
				{
					service = host;
				}
				arAddr = java.net.InetAddress.getAllByName(host);

				// The service is replaced only when no service was given and the host has no dot.
				// The replacement is the canonical name of the first address, looked up by
				// reflection, and any failure there leaves the service equal to the host.
				if (num5 == - 1 && host.IndexOf(".") == - 1)
				{
					try
					{
						ipAddrClazz = java.lang.Class.forName("java.net.InetAddress");
						method = ipAddrClazz.getMethod("getCanonicalHostName", (java.lang.Class[])null);

						if (method != null)
						{
							service = (String)method.invoke(arAddr[0], (object[])null);
						}
					}
					catch (java.lang.Exception)
					{
					}

				}
			}
			catch (java.lang.NumberFormatException)
			{
                int vErrValue = 116;
				throw new oracle.net.ns.NetException(vErrValue);
			}
			catch (java.net.UnknownHostException)
			{
                int   vErrValue = 118;
				throw new oracle.net.ns.NetException(vErrValue);
			}
			// Every resolved address becomes its own ADDRESS entry, and all of them share the one
			// port.
			string result = "";
            int i = 0;
			while (i < arAddr.Length)
			{
				host = arAddr[i].getHostAddress();
				result = new StringBuilder().Append(result).Append("(ADDRESS=").Append("(PROTOCOL=").Append(DEFAULT_PROTOCOL).Append(")(HOST=").Append(host).Append(")(PORT=").Append(port).Append("))").ToString();
				i++;
			}
			String _name = new StringBuilder().Append("(DESCRIPTION=(CONNECT_DATA=(SERVICE_NAME=").Append(service).Append(")(CID=(PROGRAM=)(HOST=__jdbc__)(USER=)))").ToString();
			// The final ')' closes the DESCRIPTION opened in _name.
			return new StringBuilder().Append(_name).Append(result).Append(")").ToString();
		}
	}
}
