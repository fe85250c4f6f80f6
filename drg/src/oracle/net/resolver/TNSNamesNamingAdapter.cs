/*
 * Resolves a net service name by looking it up in tnsnames.ora in the given directory. Each
 * resolve call holds a lock on the adapter and first runs checkAndReload. With a zero refresh
 * interval, that reloads on any call made at least a millisecond after the last one. loadFile then
 * reparses only when the file's modification time has changed. resetAttr clears the parsed entries
 * and both times whenever the file cannot be read.
 */
using System;

namespace oracle.net.resolver
{
	public class TNSNamesNamingAdapter : java.lang.Object, NamingAdapterInterface
	{

		private string tnsDir;
		private long lastModifiedTime;
		private long nextPollTime;
		private const String TNSFILE = "tnsnames.ora";
		private const long REFRESH_INTERVAL = 0L;


		oracle.net.nl.NLParamParser tnsEntriesHdl;	

		public TNSNamesNamingAdapter(String tnsDir)
		{
			this.tnsDir = tnsDir;
			resetAttr();
		}	

		private void resetAttr()
		{
			this.tnsEntriesHdl = null;
			this.lastModifiedTime = 0;
			this.nextPollTime = 0;
		}

		public virtual string resolve(String name)
		{
			// synchronize on name lookup.
			lock (this)
			{
				checkAndReload();
				// An unknown name raises NetException 122 with the name in quotes.
				oracle.net.nl.NVPair retPair = tnsEntriesHdl.getNLPListElement(name);
				if (retPair == null)
				{
					int vErrType = 122;
					throw new oracle.net.ns.NetException(vErrType, "\"" + name + "\"");
				}
				return retPair.valueToString();
			}
		}


		private void checkAndReload()
		{
			long curTime = java.lang.System.currentTimeMillis();
			if (curTime > nextPollTime)
			{
				this.nextPollTime = curTime + REFRESH_INTERVAL;
				loadFile();
			}
		}

		private void loadFile()
		{
			java.io.File tnsFile = new java.io.File(tnsDir, TNSFILE);
			if (!tnsFile.isFile() || !tnsFile.canRead())
			{
				string path = tnsFile.getAbsolutePath();
				resetAttr();
				int vErrType = 123;
				throw new oracle.net.ns.NetException(vErrType, ": " + path);
			}
			long currModTime = tnsFile.lastModified();
			if (this.lastModifiedTime != currModTime)
			{
				String fileName = tnsFile.getAbsolutePath();
				try
				{
					this.tnsEntriesHdl = new oracle.net.nl.NLParamParser(fileName, (byte)1);
					// lastModifiedTime is set only after a successful parse, so a failed parse is
					// retried on the next load, and any entries parsed earlier stay in use
					// meanwhile.
					this.lastModifiedTime = currModTime;
				}
				catch (java.io.IOException)
				{
					resetAttr();
					int vErrType = 123;
					throw new oracle.net.ns.NetException(vErrType, ": " + fileName);
				}
				catch (oracle.net.nl.NLException)
				{
					// A file that never parsed leaves nothing to resolve from, so this is reported as
					// a NetException and the next adapter in the read path gets its turn.
					if (this.tnsEntriesHdl == null)
					{
						int vErrType = 501;
						throw new oracle.net.ns.NetException(vErrType);
					}
				}
			}
		}
	}
}
