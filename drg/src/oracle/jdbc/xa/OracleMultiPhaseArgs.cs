/*
 * Holds the arguments for one action across several database sites and converts them to and from a
 * compact binary form. The fields are an action code, a site count, one database-link string per
 * site, and three xid entries per site. toByteArrayOS writes the two ints, then the first site's
 * format id and global id once, then each site's branch qualifier and link. The byte[] constructor
 * reads that layout back and repeats the single format id and global id in every site's triple.
 * The four-argument constructor keeps its inputs only when the counts agree. printMPArgs sends
 * every field to OracleLog.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.util;
using oracle.jdbc.driver;

namespace oracle.jdbc.xa
{
	using OracleLog = oracle.jdbc.driver.OracleLog;

	public class OracleMultiPhaseArgs : Object
	{
		internal int action;

		internal int nsites;

		/// <summary>
		/// Site i uses index i*3 for an Integer format id, i*3+1 for global id bytes and i*3+2 for
		/// branch qualifier bytes, so the size must be 3 * nsites.
		/// </summary>
		internal Vector dbLinks;

		internal Vector xids;

		// algorithm:
		// - first encode the int's.
		// - then encode first fmtid and gtrid.
		// - then for each dbLink:
		//	 - encode the bqual.
		//	 - encode the dbLink.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			160, 126, 98, 226, 79, 102, 199, 108, 140, 142,
			114, 122, 119, 151, 131, 99, 131, 104, 105, 236,
			75, 105, 108, 231, 37, 251, 97, 226, 61, 130,
			231, 86
		})]
		public virtual ByteArrayOutputStream toByteArrayOS()
		{
			ByteArrayOutputStream byteArrayOutputStream = new ByteArrayOutputStream();
			DataOutputStream dataOutputStream = new DataOutputStream(byteArrayOutputStream);
			try
			{
				// Example with nsites 2: action, 2, fmtid, gtrid length and bytes, then bqual0
				// length and bytes, link0, then bqual1 length and bytes, link1.
				dataOutputStream.writeInt(action);
				dataOutputStream.writeInt(nsites);
				for (int i = 0; i < nsites; i++)
				{
					string str = (string)dbLinks.elementAt(i);
					int num = ((Integer)xids.elementAt(i * 3)).intValue();
					byte[] array = (byte[])xids.elementAt(i * 3 + 1);
					byte[] array2 = (byte[])xids.elementAt(i * 3 + 2);
					// The format id and global id of sites after the first are never written.
					if (i == 0)
					{
						dataOutputStream.writeInt(num);
						dataOutputStream.writeInt(array.Length);
						dataOutputStream.write(array, 0, array.Length);
					}
					dataOutputStream.writeInt(array2.Length);
					dataOutputStream.write(array2, 0, array2.Length);
					// writeUTF writes a two-byte length before the modified UTF-8 bytes, which the
					// readUTF call in the byte[] constructor expects.
					dataOutputStream.writeUTF(str);
				}
			}
			catch (IOException exception)
			{
				// The exception is only printed, so the caller still gets whatever bytes were
				// written before the failure.
				IOException exception2 = ByteCodeHelper.MapException<IOException>(exception, ByteCodeHelper.MapFlags.NoRemapping);
				IOException exception3 = exception2;
				exception3.printStackTrace();
			}
			return byteArrayOutputStream;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 65, 134, 103, 63, 4, 166, 159, 15
		})]
		private void printByteArray(byte[] v)
		{
			StringBuffer stringBuffer = new StringBuffer();
			for (int i = 0; i < v.Length; i++)
			{
				// The sbyte cast makes each byte print as a signed value from -128 to 127.
				stringBuffer.append(new StringBuffer().append((sbyte)v[i]).append(" ").toString());
			}
			OracleLog.print(this, 256, 16, 64, new StringBuffer().append("         ").append(stringBuffer.toString()).toString());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			159, 179, 232, 58, 103, 103, 103, 231, 81
		})]
		public OracleMultiPhaseArgs()
		{
			action = 0;
			nsites = 0;
			dbLinks = null;
			xids = null;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			5, 232, 40, 103, 103, 103, 231, 103, 132, 103,
			103, 103, 231, 69, 226, 78, 255, 7, 71, 226,
			78, 103, 103, 103, 232, 81
		})]
		public OracleMultiPhaseArgs(int action, int nsites, Vector xids, Vector dbLinks)
		{
			this.action = 0;
			this.nsites = 0;
			this.dbLinks = null;
			this.xids = null;
			// One site or fewer leaves the object empty. When the later check fails, all fields
			// also stay zero or null, and no error is raised. Example: nsites 3 needs 3 links and
			// 9 xid entries.
			if (nsites <= 1)
			{
				this.action = 0;
				this.nsites = 0;
				this.dbLinks = null;
				this.xids = null;
			}
			else if (!xids.isEmpty() && !dbLinks.isEmpty() && dbLinks.size() == nsites && xids.size() == 3 * nsites)
			{
				this.action = action;
				this.nsites = nsites;
				this.xids = xids;
				this.dbLinks = dbLinks;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			91, 232, 159, 146, 103, 103, 103, 231, 160, 127,
			103, 135, 107, 203, 108, 140, 103, 104, 105, 140,
			144, 104, 105, 172, 113, 109, 141, 168, 237, 50,
			253, 84, 226, 61, 130, 231, 85
		})]
		public OracleMultiPhaseArgs(byte[] barr)
		{
			action = 0;
			nsites = 0;
			dbLinks = null;
			xids = null;
			ByteArrayInputStream byteArrayInputStream = new ByteArrayInputStream(barr);
			DataInputStream dataInputStream = new DataInputStream(byteArrayInputStream);
			// The vectors are created before any read, so an exception leaves the sites decoded so
			// far in place and nsites holding the value already read.
			xids = new Vector();
			dbLinks = new Vector();
			try
			{
				action = dataInputStream.readInt();
				nsites = dataInputStream.readInt();
				int num = dataInputStream.readInt();
				int num2 = dataInputStream.readInt();
				byte[] array = new byte[num2];
				dataInputStream.read(array, 0, num2);
				for (int i = 0; i < nsites; i++)
				{
					int num3 = dataInputStream.readInt();
					byte[] array2 = new byte[num3];
					dataInputStream.read(array2, 0, num3);
					// Every site gets the same format id value and the same global id array
					// instance.
					xids.addElement(new Integer(num));
					xids.addElement(array);
					xids.addElement(array2);
					string str = dataInputStream.readUTF();
					dbLinks.addElement(str);
				}
			}
			catch (IOException exception)
			{
				IOException exception2 = ByteCodeHelper.MapException<IOException>(exception, ByteCodeHelper.MapFlags.NoRemapping);
				IOException exception3 = exception2;
				exception3.printStackTrace();
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(235)]
		public virtual byte[] toByteArray()
		{
			// Returns the bytes of the stream built by toByteArrayOS, with the same field order.
			return toByteArrayOS().toByteArray();
		}

		public virtual int getAction()
		{
			return action;
		}

		public virtual int getnsite()
		{
			return nsites;
		}

		public virtual Vector getdbLinks()
		{
			return dbLinks;
		}

		public virtual Vector getXids()
		{
			return xids;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			161, 32, 180, 159, 15, 191, 15, 142, 114, 121,
			118, 151, 159, 26, 159, 20, 103, 159, 20, 104,
			255, 26, 49, 233, 83, 148
		})]
		public virtual void printMPArgs()
		{
			OracleLog.print(this, 256, 16, 64, "-------printMPArgs entry-------");
			OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  action = ").append(action).toString());
			OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  nsites = ").append(nsites).toString());
			// With nsites above zero, both vectors must be present and hold entries for every
			// site.
			for (int i = 0; i < nsites; i++)
			{
				string str = (string)dbLinks.elementAt(i);
				int num = ((Integer)xids.elementAt(i * 3)).intValue();
				byte[] v = (byte[])xids.elementAt(i * 3 + 1);
				byte[] v2 = (byte[])xids.elementAt(i * 3 + 2);
				OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  fmtid  [").append(i).append("] = ").append(num).toString());
				OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  gtrid  [").append(i).append("] = ").toString());
				printByteArray(v);
				OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  bqual  [").append(i).append("] = ").toString());
				printByteArray(v2);
				OracleLog.print(this, 256, 16, 64, new StringBuffer().append("  dblink [").append(i).append("] = ").append(str).toString());
			}
			OracleLog.print(this, 256, 16, 64, "-------printMPArgs return-------");
		}
	}
}
