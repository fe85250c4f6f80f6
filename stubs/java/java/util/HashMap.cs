// Stand-in for java.util.HashMap, Hashtable, HashSet, LinkedHashSet and Properties. HashMap keeps
// Java's bucket layout (table of 16 doubling at 3/4 load, index from the spread Java hash code) so
// that iterating keys gives the order Java gives; LinkedHashSet iterates in insertion order.
using Entries = global::System.Collections.Generic.List<java.util.HashMap.Entry>;

namespace java.util
{
	public class HashMap : java.lang.Object, Map
	{
		internal sealed class Entry
		{
			public object key;
			public object value;
			public int hash;
		}

		private Entries[] table = new Entries[16];
		private int count;
		private readonly bool linked;
		private readonly Entries order = new Entries();

		public HashMap()
		{
		}

		internal HashMap(bool linked) : this()
		{
			this.linked = linked;
		}

		private static int hash(object key)
		{
			int h = key == null ? 0 : KeyComparer.Instance.GetHashCode(key);
			return h ^ (int)((uint)h >> 16);
		}

		private Entry find(object key)
		{
			int h = hash(key);
			Entries bucket = this.table[h & (this.table.Length - 1)];
			if (bucket == null) return null;
			foreach (Entry e in bucket)
			{
				if (e.hash == h && JavaEquality.Equal(key, e.key)) return e;
			}
			return null;
		}

		public virtual int size()
		{
			return this.count;
		}

		public virtual bool isEmpty()
		{
			return this.count == 0;
		}

		public virtual bool containsKey(object key)
		{
			return this.find(key) != null;
		}

		public virtual object get(object key)
		{
			Entry e = this.find(key);
			return e == null ? null : e.value;
		}

		public virtual object put(object key, object value)
		{
			Entry e = this.find(key);
			if (e != null)
			{
				object old = e.value;
				e.value = value;
				return old;
			}
			e = new Entry { key = key, value = value, hash = hash(key) };
			int i = e.hash & (this.table.Length - 1);
			if (this.table[i] == null) this.table[i] = new Entries();
			this.table[i].Add(e);
			if (this.linked) this.order.Add(e);
			if (++this.count > this.table.Length * 3 / 4) this.resize();
			return null;
		}

		private void resize()
		{
			Entries[] old = this.table;
			this.table = new Entries[old.Length * 2];
			foreach (Entries bucket in old)
			{
				if (bucket == null) continue;
				foreach (Entry e in bucket)
				{
					int i = e.hash & (this.table.Length - 1);
					if (this.table[i] == null) this.table[i] = new Entries();
					this.table[i].Add(e);
				}
			}
		}

		public virtual object remove(object key)
		{
			Entry e = this.find(key);
			if (e == null) return null;
			this.table[e.hash & (this.table.Length - 1)].Remove(e);
			if (this.linked) this.order.Remove(e);
			this.count--;
			return e.value;
		}

		public virtual void putAll(Map m)
		{
			Iterator it = m.keySet().iterator();
			while (it.hasNext())
			{
				object k = it.next();
				this.put(k, m.get(k));
			}
		}

		public virtual void clear()
		{
			this.table = new Entries[this.table.Length];
			this.order.Clear();
			this.count = 0;
		}

		internal Entries entries()
		{
			if (this.linked) return new Entries(this.order);
			Entries all = new Entries(this.count);
			foreach (Entries bucket in this.table)
			{
				if (bucket != null) all.AddRange(bucket);
			}
			return all;
		}

		public virtual Set keySet()
		{
			return new KeyView(this);
		}

		public override string toString()
		{
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder("{");
			Entries all = this.entries();
			for (int i = 0; i < all.Count; i++)
			{
				if (i > 0) sb.Append(", ");
				sb.Append(JavaEquality.ToString(all[i].key)).Append('=').Append(JavaEquality.ToString(all[i].value));
			}
			return sb.Append('}').ToString();
		}

		// The live key view: removing through it removes from the map.
		private sealed class KeyView : AbstractCollection, Set
		{
			private readonly HashMap map;

			public KeyView(HashMap map)
			{
				this.map = map;
			}

			public override int size()
			{
				return this.map.count;
			}

			public override bool contains(object o)
			{
				return this.map.containsKey(o);
			}

			public override bool remove(object o)
			{
				if (!this.map.containsKey(o)) return false;
				this.map.remove(o);
				return true;
			}

			public override Iterator iterator()
			{
				return new KeyIterator(this.map);
			}
		}

		private sealed class KeyIterator : Iterator
		{
			private readonly HashMap map;
			private readonly Entries snapshot;
			private int position;

			/// <summary>
			/// Java's key iterator throws ConcurrentModificationException after the map is changed
			/// outside it, but this one walks a copy taken here and never throws.
			/// </summary>
			public KeyIterator(HashMap map)
			{
				this.map = map;
				this.snapshot = map.entries();
			}

			public bool hasNext()
			{
				return this.position < this.snapshot.Count;
			}

			public object next()
			{
				if (this.position >= this.snapshot.Count) throw new NoSuchElementException();
				Entry e = this.snapshot[this.position++];
				return e.key;
			}

			/// <summary>
			/// Java rejects a second remove after one next with IllegalStateException, but here it
			/// only repeats the removal of that key.
			/// </summary>
			public void remove()
			{
				if (this.position == 0) throw new java.lang.IllegalStateException();
				this.map.remove(this.snapshot[this.position - 1].key);
			}
		}
	}

	/// <summary>
	/// The keys iterate in HashMap's order, not java.util.Hashtable's, because HashMap's table and
	/// bucket order are kept. Nothing is synchronized, and containsKey and remove accept a null key
	/// where Java throws.
	/// </summary>
	public class Hashtable : HashMap
	{
		public Hashtable()
		{
		}

		public override object put(object key, object value)
		{
			if (key == null || value == null) throw new java.lang.NullPointerException();
			return base.put(key, value);
		}

		public override object get(object key)
		{
			if (key == null) throw new java.lang.NullPointerException();
			return base.get(key);
		}
	}

	public class HashSet : AbstractCollection, Set
	{
		private static readonly object Present = new object();
		private readonly HashMap map;

		public HashSet()
		{
			this.map = new HashMap();
		}

		/// <summary>
		/// Java first sizes the map from c, so 12 elements already get 32 buckets. Here the table
		/// starts at 16 and grows only past 3/4 load, so for some sizes the iteration order differs
		/// from Java's.
		/// </summary>
		public HashSet(Collection c) : this()
		{
			this.addAll(c);
		}

		internal HashSet(bool linked)
		{
			this.map = new HashMap(linked);
		}

		public override int size()
		{
			return this.map.size();
		}

		public override bool contains(object o)
		{
			return this.map.containsKey(o);
		}

		public override bool add(object o)
		{
			return this.map.put(o, Present) == null;
		}

		public override bool remove(object o)
		{
			return this.map.remove(o) == Present;
		}

		public override void clear()
		{
			this.map.clear();
		}

		public override Iterator iterator()
		{
			return this.map.keySet().iterator();
		}
	}

	public class LinkedHashSet : HashSet
	{
		public LinkedHashSet() : base(true)
		{
		}
	}

	// Reads the .properties format: key=value or key:value or key value, # and ! comments,
	// backslash line continuations and escapes.
	public class Properties : Hashtable
	{
		public virtual string getProperty(string key)
		{
			return this.get(key) as string;
		}

		public virtual string getProperty(string key, string defaultValue)
		{
			string v = this.getProperty(key);
			return v ?? defaultValue;
		}

		public virtual void load(java.io.InputStream inStream)
		{
			// The stream is read as ISO 8859-1, as Java does.
			global::System.IO.MemoryStream buffer = new global::System.IO.MemoryStream();
			int b;
			while ((b = inStream.read()) >= 0) buffer.WriteByte((byte)b);
			string text = global::System.Text.Encoding.GetEncoding("iso-8859-1").GetString(buffer.ToArray());
			string[] lines = text.Replace("\r\n", "\n").Replace('\r', '\n').Split('\n');
			for (int i = 0; i < lines.Length; i++)
			{
				string line = lines[i].TrimStart(' ', '\t', '\f');
				if (line.Length == 0 || line[0] == '#' || line[0] == '!') continue;
				while (endsWithContinuation(line) && i + 1 < lines.Length)
				{
					line = line.Substring(0, line.Length - 1) + lines[++i].TrimStart(' ', '\t', '\f');
				}
				int k = 0;
				global::System.Text.StringBuilder key = new global::System.Text.StringBuilder();
				while (k < line.Length && line[k] != '=' && line[k] != ':' && line[k] != ' ' && line[k] != '\t')
				{
					if (line[k] == '\\' && k + 1 < line.Length) k++;
					key.Append(line[k++]);
				}
				while (k < line.Length && (line[k] == ' ' || line[k] == '\t')) k++;
				if (k < line.Length && (line[k] == '=' || line[k] == ':')) k++;
				while (k < line.Length && (line[k] == ' ' || line[k] == '\t')) k++;
				this.put(key.ToString(), unescape(line.Substring(k)));
			}
		}

		private static bool endsWithContinuation(string line)
		{
			int n = 0;
			for (int i = line.Length - 1; i >= 0 && line[i] == '\\'; i--) n++;
			return n % 2 == 1;
		}

		private static string unescape(string s)
		{
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder();
			for (int i = 0; i < s.Length; i++)
			{
				char c = s[i];
				if (c == '\\' && i + 1 < s.Length)
				{
					c = s[++i];
					if (c == 't') c = '\t';
					else if (c == 'n') c = '\n';
					else if (c == 'r') c = '\r';
					else if (c == 'f') c = '\f';
					else if (c == 'u' && i + 4 < s.Length)
					{
						c = (char)int.Parse(s.Substring(i + 1, 4), global::System.Globalization.NumberStyles.HexNumber);
						i += 4;
					}
				}
				sb.Append(c);
			}
			return sb.ToString();
		}
	}
}
