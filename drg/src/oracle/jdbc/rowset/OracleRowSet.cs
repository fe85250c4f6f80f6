/*
 * Holds the shared state of a rowset: connection and query settings with their defaults, a list of
 * row-set listeners, and a match-column selection used for joining. Subclasses supply column
 * lookup, metadata and the table name. The base constructor resets the settings, creates the
 * listener and match lists, and builds one event object that every notification reuses. Match
 * columns are kept either as positive indexes or as trimmed names in two lists, and each setter
 * clears both lists first, so the setters leave at most one list populated. getMatchColumnIndexes
 * turns stored names into indexes through the subclass's findColumn, and the unset methods clear
 * the selection only when their arguments match what was stored.
 */
using java.io;
using java.lang;
using java.sql;
using java.util;
using javax.sql;
using javax.sql.rowset;
using System.Runtime.CompilerServices;
using System.Runtime.Serialization;
using System.Security;
using IKVM.Attributes;
namespace oracle.jdbc.rowset
{
	/// <summary>
	/// Serializable for both Java and .NET; the .NET path goes through GetObjectData and the
	/// protected SerializationInfo constructor, which pass the object to the IKVM serialization
	/// helpers.
	/// </summary>
	[global::System.Serializable]
	[Implements(new string[] { "java.io.Serializable", "java.lang.Cloneable", "javax.sql.rowset.Joinable" })]
	public abstract class OracleRowSet : Object, ISerializable, Serializable.__Interface, Cloneable.__Interface, Joinable
	{
		// Forwards to the protected virtual GetObjectData so that subclasses can override what
		// gets serialized.
		void ISerializable.GetObjectData(global::System.Runtime.Serialization.SerializationInfo p0, global::System.Runtime.Serialization.StreamingContext p1)
		{
			GetObjectData(p0, p1);
		}
		// Resets every connection and query setting to its default: read-only, escape processing
		// on, zero for the size, row and timeout limits, an empty HashMap type map, and null for
		// command, data source, credentials and URL. The constructor calls this before the match
		// and listener lists exist, so an override must not touch those lists.
		[LineNumberTable(new byte[]
		{
			160, 163, 103, 107, 103, 135, 103, 107, 103, 103,
			103, 103, 103, 103, 103, 107, 107, 103, 103, 103
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void initializeProperties()
		{
			this.command = null;
			// 1007 is one of the two values setConcurrency accepts, so the default passes the same
			// check.
			this.concurrency = 1007;
			this.dataSource = null;
			this.dataSourceName = null;
			this.escapeProcessing = true;
			this.fetchDirection = 1002;
			this.fetchSize = 0;
			this.maxFieldSize = 0;
			this.maxRows = 0;
			this.queryTimeout = 0;
			this.readOnly = true;
			this.showDeleted = false;
			this.transactionIsolation = 2;
			// 1005 is one of the three values setType accepts.
			this.rowsetType = 1005;
			// Each instance gets its own map, so type-map entries are shared between rowsets only
			// if setTypeMap installs the same map in both.
			this.typeMap = new HashMap();
			this.username = null;
			this.password = null;
			this.url = null;
		}
		public virtual bool isReadOnly()
		{
			return this.readOnly;
		}
		// Copies the stored names into a new array and throws if none are set or if any entry is
		// null or empty. The cast sits inside the try, so an element that is not a string raises
		// the same "Invalid match column name" error.
		[LineNumberTable(new byte[]
		{
			164, 168, 134, 108, 103, 130, 201, 255, 8, 72,
			226, 61, 129, 240, 73, 144, 240, 71, 228, 35,
			233, 97
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual string[] getMatchColumnNames()
		{
			this.checkIfMatchColumnNamesSet();
			int count = this.matchColumnNames.size();
			var names = new string[count];
			int index = 0;
			while (index < count)
			{
				string name;
				try
				{
					name = (string)this.matchColumnNames.get(index);
				}
				catch (Exception)
				{
					throw new SQLException("Invalid match column name");
				}
				if (name == null || String.instancehelper_equals(name, ""))
				{
					string message = "Invalid match column name";
					throw new SQLException(message);
				}
				names[index] = name;
				index++;
			}
			return names;
		}
		// Guard for getMatchColumnNames and the name-based unset methods; an empty list makes them
		// throw before any element is read.
		[LineNumberTable(new byte[] { 166, 79, 109, 112 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal virtual void checkIfMatchColumnNamesSet()
		{
			if (this.matchColumnNames.size() == 0)
			{
				string text = "No match column names were set";
				throw new SQLException(text);
			}
		}
		// The same guard for the index list, used by both index-based unset overloads.
		[LineNumberTable(new byte[] { 166, 71, 109, 112 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal virtual void checkIfMatchColumnIndexesSet()
		{
			if (this.matchColumnIndexes.size() == 0)
			{
				string text = "No match column indexes were set";
				throw new SQLException(text);
			}
		}
		// Settings are reset first and the lists are created afterwards. The (RowSet) cast means a
		// subclass must implement RowSet, or construction fails with a cast error. The single
		// rowsetEvent is reused by every notify method.
		[LineNumberTable(new byte[]
		{
			160, 144, 104, 230, 69, 109, 141, 107, 113
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		protected internal OracleRowSet()
		{
			this.initializeProperties();
			this.matchColumnIndexes = new Vector(10);
			this.matchColumnNames = new Vector(10);
			this.listener = new Vector();
			this.rowsetEvent = new RowSetEvent((RowSet)this);
		}
		public virtual string getCommand()
		{
			return this.command;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getConcurrency()
		{
			return this.concurrency;
		}
		[global::System.Obsolete]
		public virtual string getDataSource()
		{
			return this.dataSource;
		}
		public virtual string getDataSourceName()
		{
			return this.dataSourceName;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual bool getEscapeProcessing()
		{
			return this.escapeProcessing;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getFetchDirection()
		{
			return this.fetchDirection;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getFetchSize()
		{
			return this.fetchSize;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxFieldSize()
		{
			return this.maxFieldSize;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getMaxRows()
		{
			return this.maxRows;
		}
		public virtual string getPassword()
		{
			return this.password;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getQueryTimeout()
		{
			return this.queryTimeout;
		}
		// Delegates to isReadOnly, so overriding isReadOnly also changes this getter.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(527)]
		public virtual bool getReadOnly()
		{
			return this.isReadOnly();
		}
		public virtual bool getShowDeleted()
		{
			return this.showDeleted;
		}
		public virtual int getTransactionIsolation()
		{
			return this.transactionIsolation;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int getType()
		{
			return this.rowsetType;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual Map getTypeMap()
		{
			return this.typeMap;
		}
		public virtual string getUrl()
		{
			return this.url;
		}
		public virtual string getUsername()
		{
			return this.username;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setCommand(string cmd)
		{
			this.command = cmd;
		}
		// Accepts only 1007 and 1008; any other value throws and leaves the stored concurrency
		// unchanged.
		[LineNumberTable(new byte[] { 162, 88, 112, 137, 112 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setConcurrency(int concurrency)
		{
			if (concurrency == 1007 || concurrency == 1008)
			{
				this.concurrency = concurrency;
				return;
			}
			string text = "Invalid concurrancy mode";
			throw new SQLException(text);
		}
		[global::System.Obsolete]
		public virtual void setDataSource(string name)
		{
			this.dataSource = name;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setDataSourceName(string name)
		{
			this.dataSourceName = name;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setEscapeProcessing(bool enable)
		{
			this.escapeProcessing = enable;
		}
		// Unlike setConcurrency and setType, this setter and the other numeric setters below store
		// any value without a range check.
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setFetchDirection(int fdir)
		{
			this.fetchDirection = fdir;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setFetchSize(int rows)
		{
			this.fetchSize = rows;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setMaxFieldSize(int max)
		{
			this.maxFieldSize = max;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setMaxRows(int max)
		{
			this.maxRows = max;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setPassword(string password)
		{
			this.password = password;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setQueryTimeout(int seconds)
		{
			this.queryTimeout = seconds;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setReadOnly(bool value)
		{
			this.readOnly = value;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setShowDeleted(bool value)
		{
			this.showDeleted = value;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setTransactionIsolation(int level)
		{
			this.transactionIsolation = level;
		}
		// Accepts only 1003, 1004 and 1005, the last of which is the default. For example,
		// setType(1006) throws "Unknown RowSet type" and the previous type stays.
		[LineNumberTable(new byte[] { 163, 124, 184, 137, 112 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setType(int rowSetType)
		{
			if (rowSetType == 1003 || rowSetType == 1004 || rowSetType == 1005)
			{
				this.rowsetType = rowSetType;
				return;
			}
			string text = "Unknown RowSet type";
			throw new SQLException(text);
		}
		// Stores the caller's map reference, so later changes to that map show through getTypeMap;
		// a null argument is stored as given.
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setTypeMap(Map typeMap)
		{
			this.typeMap = typeMap;
		}
		public virtual void setUrl(string url)
		{
			this.url = url;
		}
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual void setUsername(string username)
		{
			this.username = username;
		}
		// Returns early when an equal listener is already registered, so adding the same listener
		// twice leaves one entry, which is notified once per event.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 220, 112, 116, 1, 166, 109 })]
		public virtual void addRowSetListener(RowSetListener listener)
		{
			for (int i = 0; i < this.listener.size(); i++)
			{
				if (Object.instancehelper_equals(this.listener.elementAt(i), listener))
				{
					return;
				}
			}
			this.listener.add(listener);
		}
		// Drops entries equal to the argument; a listener that was never added leaves the list
		// unchanged.
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 243, 112, 116, 13, 166 })]
		public virtual void removeRowSetListener(RowSetListener listener)
		{
			for (int i = 0; i < this.listener.size(); i++)
			{
				if (Object.instancehelper_equals(this.listener.elementAt(i), listener))
				{
					this.listener.remove(i);
				}
			}
		}
		// Calls cursorMoved on each listener in registration order with the shared event. The
		// Synchronized option locks on the instance for the whole call, which the other two notify
		// methods do not do.
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
		[LineNumberTable(new byte[] { 164, 13, 108, 100, 102, 60, 134 })]
		protected internal virtual void notifyCursorMoved()
		{
			// The count is read once, so a listener added from inside a callback is not called in
			// this round.
			int count = this.listener.size();
			if (count > 0)
			{
				for (int i = 0; i < count; i++)
				{
					((RowSetListener)this.listener.elementAt(i)).cursorMoved(this.rowsetEvent);
				}
			}
		}
		// Same loop as notifyCursorMoved, but it calls rowChanged and takes no instance lock.
		[LineNumberTable(new byte[] { 164, 39, 108, 100, 134, 28, 198 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void notifyRowChanged()
		{
			int count = this.listener.size();
			if (count > 0)
			{
				for (int i = 0; i < count; i++)
				{
					((RowSetListener)this.listener.elementAt(i)).rowChanged(this.rowsetEvent);
				}
			}
		}
		// Same loop again, calling rowSetChanged on each registered listener.
		[LineNumberTable(new byte[] { 164, 67, 108, 100, 134, 28, 198 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected internal virtual void notifyRowSetChanged()
		{
			int count = this.listener.size();
			if (count > 0)
			{
				for (int i = 0; i < count; i++)
				{
					((RowSetListener)this.listener.elementAt(i)).rowSetChanged(this.rowsetEvent);
				}
			}
		}
		// Names take priority. If any name is set, each one is resolved through the subclass's
		// findColumn in stored order, so names ["ID","NAME"] give [findColumn("ID"),
		// findColumn("NAME")]. Otherwise the stored Integer objects are unboxed, and any element
		// that is not an Integer or is not positive throws "Invalid match column index".
		[LineNumberTable(new byte[]
		{
			164, 96, 122, 240, 69, 142, 103, 99, 135, 137,
			12, 230, 71, 108, 103, 130, 201, 255, 14, 72,
			226, 61, 129, 240, 73, 133, 240, 71, 229, 35,
			233, 98
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[Throws(new string[] { "java.sql.SQLException" })]
		public virtual int[] getMatchColumnIndexes()
		{
			// Throws only when both lists are empty, because a selection made only of names still
			// yields indexes.
			if (this.matchColumnIndexes.size() == 0 && this.matchColumnNames.size() == 0)
			{
				string text = "No match column indexes were set";
				throw new SQLException(text);
			}
			int[] indexes;
			if (this.matchColumnNames.size() > 0)
			{
				string[] matchColumnNames = this.getMatchColumnNames();
				int count = matchColumnNames.Length;
				indexes = new int[count];
				for (int i = 0; i < count; i++)
				{
					indexes[i] = this.findColumn(matchColumnNames[i]);
				}
			}
			else
			{
				int count = this.matchColumnIndexes.size();
				indexes = new int[count];
				for (int j = 0; j < count; j++)
				{
					int columnIndex;
					try
					{
						columnIndex = ((Integer)this.matchColumnIndexes.get(j)).intValue();
					}
					catch (Exception)
					{
						throw new SQLException("Invalid match column index");
					}
					if (columnIndex <= 0)
					{
						string message = "Invalid match column index";
						throw new SQLException(message);
					}
					indexes[j] = columnIndex;
				}
			}
			return indexes;
		}
		// Validates before clearing, so a rejected index keeps the previous selection; a valid one
		// replaces any stored names or indexes with this single index.
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 164, 222, 132, 240, 70, 107, 139, 255, 8, 72, 226, 61, 129, 240, 69 })]
		public virtual void setMatchColumn(int idx)
		{
			if (idx <= 0)
			{
				string text = "The match column index should be greater than 0";
				throw new SQLException(text);
			}
			try
			{
				this.matchColumnIndexes.clear();
				this.matchColumnNames.clear();
				this.matchColumnIndexes.add(0, new Integer(idx));
			}
			catch (Exception)
			{
				throw new SQLException("The match column index could not be set");
			}
		}
		// Clears both lists before validating, so null leaves the selection empty and a bad entry
		// leaves it partial: for [3, 0], index 3 is stored and then 0 throws.
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 165, 4, 107, 139, 131, 176, 138, 134, 240, 69, 255, 15, 72, 226, 61, 129, 240, 48, 233, 86 })]
		public virtual void setMatchColumn(int[] idx)
		{
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
			if (idx == null)
			{
				string text = "The match column parameter is null";
				throw new SQLException(text);
			}
			for (int i = 0; i < idx.Length; i++)
			{
				if (idx[i] <= 0)
				{
					string text = "The match column index should be greater than 0";
					throw new SQLException(text);
				}
				try
				{
					this.matchColumnIndexes.add(i, new Integer(idx[i]));
				}
				catch (Exception)
				{
					throw new SQLException("The match column index could not be set");
				}
			}
		}
		// Rejects null and empty before clearing, then stores the trimmed name, so "  ID " is kept
		// as "ID". A blank string such as " " passes the check and is stored as an empty name,
		// which getMatchColumnNames later rejects.
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 165, 49, 144, 240, 70, 107, 139, 255, 8, 72, 226, 61, 129, 240, 69 })]
		public virtual void setMatchColumn(string columnName)
		{
			if (columnName == null || String.instancehelper_equals(columnName, ""))
			{
				string text = "The match column name should be non-empty";
				throw new SQLException(text);
			}
			try
			{
				this.matchColumnIndexes.clear();
				this.matchColumnNames.clear();
				this.matchColumnNames.add(0, String.instancehelper_trim(columnName));
			}
			catch (Exception)
			{
				throw new SQLException("The match column name could not be set");
			}
		}
		// Clears both lists, then stores each trimmed name at its own position. An invalid entry
		// throws after the earlier names are stored, so ["A", ""] leaves ["A"].
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 165, 88, 107, 139, 138, 148, 240, 69, 255, 10, 72, 226, 61, 129, 240, 48, 233, 86 })]
		public virtual void setMatchColumn(string[] columnName)
		{
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
			for (int i = 0; i < columnName.Length; i++)
			{
				if (columnName[i] == null || String.instancehelper_equals(columnName[i], ""))
				{
					string text = "The match column name should be non-empty";
					throw new SQLException(text);
				}
				try
				{
					this.matchColumnNames.add(i, String.instancehelper_trim(columnName[i]));
				}
				catch (Exception)
				{
					throw new SQLException("The match column name could not be set");
				}
			}
		}
		// Compares only against the first stored index, and a match clears both lists. With [2, 5]
		// stored, unsetMatchColumn(2) also removes 5, while unsetMatchColumn(5) throws "has not
		// been set".
		[Throws(new string[] { "java.sql.SQLException" })]
		[LineNumberTable(new byte[] { 165, 128, 134, 132, 176, 194, 255, 13, 72, 226, 61, 129, 240, 70, 132, 208, 107, 107 })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void unsetMatchColumn(int columnIndex)
		{
			this.checkIfMatchColumnIndexesSet();
			if (columnIndex <= 0)
			{
				string text = "The match column index should be greater than 0";
				throw new SQLException(text);
			}
			int currentIndex;
			try
			{
				currentIndex = ((Integer)this.matchColumnIndexes.get(0)).intValue();
			}
			catch (Exception)
			{
				throw new SQLException("No match column indexes were set");
			}
			if (currentIndex != columnIndex)
			{
				string message = "The column index being unset has not been set";
				throw new SQLException(message);
			}
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
		}
		// Compares the argument position by position with the stored indexes and clears everything
		// only if every given entry matches. A shorter array that matches the stored prefix still
		// clears all, as with stored [2, 5] and argument [2]. A longer array reads past the stored
		// list, and that is reported as "No match column indexes were set".
		[LineNumberTable(new byte[]
		{
			165, 174, 134, 131, 176, 130, 138, 134, 240, 69,
			255, 13, 72, 226, 61, 129, 240, 70, 134, 240,
			40, 233, 93, 107, 107
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void unsetMatchColumn(int[] columnIndexes)
		{
			this.checkIfMatchColumnIndexesSet();
			if (columnIndexes == null)
			{
				string text = "The match column parameter is null";
				throw new SQLException(text);
			}
			for (int i = 0; i < columnIndexes.Length; i++)
			{
				if (columnIndexes[i] <= 0)
				{
					string text = "The match column index should be greater than 0";
					throw new SQLException(text);
				}
				int currentIndex;
				try
				{
					currentIndex = ((Integer)this.matchColumnIndexes.get(i)).intValue();
				}
				catch (Exception)
				{
					throw new SQLException("No match column indexes were set");
				}
				if (currentIndex != columnIndexes[i])
				{
					string message = "The column index being unset has not been set";
					throw new SQLException(message);
				}
			}
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
		}
		// Trims the argument before comparing it with the first stored name, matching how
		// setMatchColumn stores names; a match clears both lists.
		[LineNumberTable(new byte[] { 165, 229, 134, 144, 176, 194, 255, 8, 72, 226, 61, 129, 240, 71, 142, 208, 107, 107 })]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void unsetMatchColumn(string columnName)
		{
			this.checkIfMatchColumnNamesSet();
			if (columnName == null || String.instancehelper_equals(columnName, ""))
			{
				string text = "The match column name should be non-empty";
				throw new SQLException(text);
			}
			string currentName;
			try
			{
				currentName = (string)this.matchColumnNames.get(0);
			}
			catch (Exception)
			{
				throw new SQLException("No match column names were set");
			}
			if (!String.instancehelper_equals(currentName, String.instancehelper_trim(columnName)))
			{
				string message = "The column name being unset has not been set";
				throw new SQLException(message);
			}
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
		}
		// Compares each entry with the stored name at the same position. As in the index version,
		// an argument that matches a prefix of the stored names clears the whole selection.
		[LineNumberTable(new byte[]
		{
			166, 20, 134, 131, 176, 130, 138, 148, 240, 69,
			255, 8, 72, 226, 61, 129, 240, 71, 139, 240,
			39, 233, 94, 107, 107
		})]
		[Throws(new string[] { "java.sql.SQLException" })]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void unsetMatchColumn(string[] columnName)
		{
			this.checkIfMatchColumnNamesSet();
			if (columnName == null)
			{
				string text = "The match column parameter is null";
				throw new SQLException(text);
			}
			for (int i = 0; i < columnName.Length; i++)
			{
				if (columnName[i] == null || String.instancehelper_equals(columnName[i], ""))
				{
					string text = "The match column name should be non-empty";
					throw new SQLException(text);
				}
				string currentName;
				try
				{
					currentName = (string)this.matchColumnNames.get(i);
				}
				catch (Exception)
				{
					throw new SQLException("No match column names were set");
				}
				if (!String.instancehelper_equals(currentName, columnName[i]))
				{
					string message = "The column name being unset has not been set";
					throw new SQLException(message);
				}
			}
			this.matchColumnIndexes.clear();
			this.matchColumnNames.clear();
		}
		// Passes the object to IKVM's Serialization.writeObject, which fills info with the
		// serialized fields.
		[SecurityCritical]
		[HideFromJava]
		protected virtual void GetObjectData(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.writeObject(this, info);
		}
		// Neither initializeProperties nor the regular constructor body runs here, so every field,
		// including the listener and match lists, comes only from the stored data.
		[HideFromJava]
		protected OracleRowSet(SerializationInfo info, StreamingContext context)
		{
			ikvm.@internal.Serialization.readObject(this, info);
		}
		// Called by getMatchColumnIndexes to turn each stored match name into a column index.
		[Throws(new string[] { "java.sql.SQLException" })]
		public abstract int findColumn(string columnName);
		[Throws(new string[] { "java.sql.SQLException" })]
		public abstract ResultSetMetaData getMetaData();
		[Throws(new string[] { "java.sql.SQLException" })]
		internal abstract string getTableName();
		protected internal string dataSource;
		protected internal string dataSourceName;
		protected internal string url;
		protected internal string username;
		protected internal string password;
		protected internal Map typeMap;
		protected internal int maxFieldSize;
		protected internal int maxRows;
		protected internal int queryTimeout;
		protected internal int fetchSize;
		protected internal int transactionIsolation;
		protected internal bool escapeProcessing;
		protected internal string command;
		protected internal int concurrency;
		protected internal bool readOnly;
		protected internal int fetchDirection;
		protected internal int rowsetType;
		protected internal bool showDeleted;
		// Registered RowSetListener objects in registration order; addRowSetListener keeps them
		// distinct by equals.
		protected internal Vector listener;
		// A single event whose source is this rowset, built in the constructor and passed to every
		// listener callback.
		protected internal RowSetEvent rowsetEvent;
		// Match columns as Integer objects, each greater than zero when set through
		// setMatchColumn.
		protected internal Vector matchColumnIndexes;
		// Match columns as trimmed names; each setMatchColumn overload clears this list and
		// matchColumnIndexes before filling one of them.
		protected internal Vector matchColumnNames;
	}
}
