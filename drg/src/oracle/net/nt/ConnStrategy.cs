/*
 * Turns a property set into integer-keyed socket options, then tries a list of ConnOption entries
 * in turn until one connects. The constructor fills socketOptions, and addSocketOptions adds key
 * 1. addOption appends entries. execute starts at nextOptToTry, skips entries whose connect throws
 * IOException, and returns the first one that connects, after copying sdu and tdu onto it.
 * nextOptToTry moves past the returned entry, so a later execute resumes with the next one. When
 * none remain, execute throws NetException with reason code 20.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using global::java.io;
using global::java.lang;
using global::java.util;
using global::oracle.net.ns;

namespace oracle.net.nt
{
	/// <summary>
	/// Holds an ordered list of connection options and tries them in turn. Options are kept in the
	/// order they were added.
	/// </summary>
	[SourceFile(null)]
	public class ConnStrategy : global::java.lang.Object
	{
		internal const bool DEBUG = false;

		/// <summary>
		/// Set by execute on its first success and never cleared here; optAvailable reports it.
		/// </summary>
		private bool optFound;

		/// <summary>
		/// When true, the default values for keys 0 and 1 are not written, though explicit
		/// TCP.NODELAY or addSocketOptions(true) still are.
		/// </summary>
		public bool reuseOpt = false;

		/// <summary>
		/// Assigned before connect, so after a failed execute getOption returns the last entry
		/// tried, not a connected one.
		/// </summary>
		private ConnOption copt;

		/// <summary>
		/// Copied onto every entry that execute returns; stays zero unless a caller sets it.
		/// </summary>
		public int sdu;

		public int tdu;

		/// <summary>
		/// Index of the next entry to try; only execute advances it.
		/// </summary>
		public int nextOptToTry;

		public Properties socketOptions = new Properties();

		/// <summary>
		/// Starts with capacity 10 and grows by 10 at a time.
		/// </summary>
		public Vector cOpts = new Vector(10, 10);

		/// <summary>
		/// Maps recognised property names (case-insensitive) to integer keys in socketOptions. Key
		/// 0 is nodelay and key 1 is set by addSocketOptions.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void createSocketOptions(Properties p)
		{
			// Becomes 1 once TCP.NODELAY is seen, which suppresses the default nodelay at the end.
			int num = 0;
			// Hashtable.keys lists only keys stored directly in p, not Properties defaults, and
			// each key must be a string for the cast below.
			Enumeration enumeration = ((Hashtable)p).keys();
			while (enumeration.hasMoreElements())
			{
				string text = (string)enumeration.nextElement();
				string text2;
				if (string.Equals(text, "TCP.NODELAY", StringComparison.OrdinalIgnoreCase))
				{
					num = 1;
					text2 = p.getProperty(text).ToUpper();
					// Any value other than NO, in any case, turns nodelay on.
					if (text2 == "NO")
					{
						((Hashtable)socketOptions).put(new Integer(0), "NO");
					}
					else
					{
						((Hashtable)socketOptions).put(new Integer(0), "YES");
					}
				}
				else if (string.Equals(text, "oracle.net.READ_TIMEOUT", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(3), text2);
				}
				else if (string.Equals(text, "oracle.net.CONNECT_TIMEOUT", StringComparison.OrdinalIgnoreCase))
				{
					// Values are stored unparsed; for example CONNECT_TIMEOUT = "5000" puts the
					// string "5000" under key 2. Names that match none of these branches are
					// ignored.
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(2), text2);
				}
				else if (string.Equals(text, "oracle.net.ssl_server_dn_match", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(4), text2);
				}
				else if (string.Equals(text, "oracle.net.wallet_location", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(5), text2);
				}
				else if (string.Equals(text, "oracle.net.ssl_version", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(6), text2);
				}
				else if (string.Equals(text, "oracle.net.ssl_cipher_suites", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(7), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.keyStore", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(8), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.keyStoreType", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(9), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.keyStorePassword", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(10), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.trustStore", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(11), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.trustStoreType", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(12), text2);
				}
				else if (string.Equals(text, "javax.net.ssl.trustStorePassword", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(13), text2);
				}
				else if (string.Equals(text, "ssl.keyManagerFactory.algorithm", StringComparison.OrdinalIgnoreCase))
				{
					text2 = p.getProperty(text);
					((Hashtable)socketOptions).put(new Integer(14), text2);
				}
			}
			// Nodelay defaults to on unless it was given, or the options are being reused from an
			// earlier strategy.
			if (num == 0 && !reuseOpt)
			{
				((Hashtable)socketOptions).put(new Integer(0), "YES");
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public ConnStrategy(Properties p)
		{
			// Only socket options are built here; the option list starts empty.
			createSocketOptions(p);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void addSocketOptions(bool b)
		{
			// True always sets key 1. False does not overwrite it when options are reused.
			if (b)
			{
				((Hashtable)socketOptions).put(new Integer(1), "YES");
			}
			else if (!reuseOpt)
			{
				((Hashtable)socketOptions).put(new Integer(1), "NO");
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void addOption(ConnOption co)
		{
			cOpts.addElement(co);
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual bool hasMoreOptions()
		{
			// For example, with three entries and one success, nextOptToTry is 1, so this returns
			// true.
			return nextOptToTry < cOpts.size();
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[]
		{
			"oracle.net.ns.NetException"
		})]
		public virtual ConnOption execute()
		{
			while (nextOptToTry < cOpts.size())
			{
				try
				{
					copt = (ConnOption)cOpts.elementAt(nextOptToTry);
					// Every entry connects with the same shared socketOptions table.
					copt.connect(socketOptions);
					// The strategy's SDU and TDU overwrite the option's own values after
					// connecting.
					copt.sdu = sdu;
					copt.tdu = tdu;
					optFound = true;
					// Advanced before returning so that the next execute call starts after this
					// entry.
					nextOptToTry++;
					return copt;
				}
				catch (IOException)
				{
				}
				// A failed entry is skipped for good; it is not retried on later calls.
				nextOptToTry++;
			}
			// Reached at once when the list is empty or every remaining entry has failed.
			int reasonCode = 20;
			throw new NetException(reasonCode);
		}

		public virtual bool optAvailable()
		{
			return optFound;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void clearElements()
		{
			// Leaves nextOptToTry and copt unchanged, so hasMoreOptions stays false until the list
			// grows past the old index.
			cOpts.removeAllElements();
		}

		public virtual ConnOption getOption()
		{
			return copt;
		}
	}
}
