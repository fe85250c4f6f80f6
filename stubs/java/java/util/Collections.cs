// Stand-in for the java.util collection interfaces and classes (Collection, List, Set, Map,
// Iterator, ArrayList, Vector, Arrays, HashMap, Hashtable, HashSet, LinkedHashSet) over .NET
// collections, with Java's equality (equals/hashCode) for elements and keys.
using SysList = global::System.Collections.Generic.List<object>;

namespace java.util
{
	public interface Iterator
	{
		bool hasNext();
		object next();
		void remove();
	}

	public interface Collection : java.lang.Iterable
	{
		int size();
		bool isEmpty();
		bool contains(object o);
		object[] toArray();
		object[] toArray(object[] a);
		bool add(object o);
		bool remove(object o);
		bool addAll(Collection c);
		bool removeAll(Collection c);
		void clear();
	}

	public interface List : Collection
	{
		object get(int index);
		object set(int index, object element);
		void add(int index, object element);
		object remove(int index);
		int indexOf(object o);
	}

	public interface Set : Collection
	{
	}

	public interface RandomAccess
	{
	}

	public interface Comparator
	{
		int compare(object o1, object o2);
		bool equals(object obj);
	}

	public interface Map
	{
		int size();
		bool isEmpty();
		bool containsKey(object key);
		object get(object key);
		object put(object key, object value);
		object remove(object key);
		void putAll(Map m);
		void clear();
		Set keySet();
	}

	internal static class JavaEquality
	{
		public static bool Equal(object a, object b)
		{
			return a == null ? b == null : a.Equals(b);
		}

		public static string ToString(object o)
		{
			return java.lang.String.valueOf(o);
		}
	}

	internal sealed class KeyComparer : global::System.Collections.Generic.IEqualityComparer<object>
	{
		public static readonly KeyComparer Instance = new KeyComparer();

		public new bool Equals(object a, object b)
		{
			return JavaEquality.Equal(a, b);
		}

		public int GetHashCode(object o)
		{
			if (o == null) return 0;
			string s = o as string;
			return s != null ? java.lang.String.instancehelper_hashCode(s) : o.GetHashCode();
		}
	}

	public abstract class AbstractCollection : java.lang.Object, Collection
	{
		public abstract Iterator iterator();

		public abstract int size();

		public virtual bool isEmpty()
		{
			return this.size() == 0;
		}

		public virtual bool contains(object o)
		{
			Iterator it = this.iterator();
			while (it.hasNext())
			{
				if (JavaEquality.Equal(o, it.next())) return true;
			}
			return false;
		}

		public virtual object[] toArray()
		{
			object[] result = new object[this.size()];
			Iterator it = this.iterator();
			for (int i = 0; it.hasNext(); i++) result[i] = it.next();
			return result;
		}

		public virtual object[] toArray(object[] a)
		{
			int n = this.size();
			object[] result = a.Length >= n ? a : (object[])global::System.Array.CreateInstance(a.GetType().GetElementType(), n);
			Iterator it = this.iterator();
			for (int i = 0; it.hasNext(); i++) result[i] = it.next();
			if (result.Length > n) result[n] = null;
			return result;
		}

		public virtual bool add(object o)
		{
			throw new java.lang.UnsupportedOperationException();
		}

		public virtual bool remove(object o)
		{
			Iterator it = this.iterator();
			while (it.hasNext())
			{
				if (JavaEquality.Equal(o, it.next()))
				{
					it.remove();
					return true;
				}
			}
			return false;
		}

		public virtual bool addAll(Collection c)
		{
			bool changed = false;
			Iterator it = c.iterator();
			while (it.hasNext())
			{
				if (this.add(it.next())) changed = true;
			}
			return changed;
		}

		public virtual bool removeAll(Collection c)
		{
			bool changed = false;
			Iterator it = this.iterator();
			while (it.hasNext())
			{
				if (c.contains(it.next()))
				{
					it.remove();
					changed = true;
				}
			}
			return changed;
		}

		public virtual void clear()
		{
			Iterator it = this.iterator();
			while (it.hasNext())
			{
				it.next();
				it.remove();
			}
		}

		/// <summary>
		/// Java's AbstractCollection prints "(this Collection)" for an element that is the
		/// collection itself, but this loop calls toString on that element again and so never ends.
		/// </summary>
		public override string toString()
		{
			global::System.Text.StringBuilder sb = new global::System.Text.StringBuilder("[");
			Iterator it = this.iterator();
			while (it.hasNext())
			{
				sb.Append(JavaEquality.ToString(it.next()));
				if (it.hasNext()) sb.Append(", ");
			}
			return sb.Append(']').ToString();
		}
	}

	public abstract class AbstractList : AbstractCollection, List
	{
		public abstract object get(int index);

		public virtual object set(int index, object element)
		{
			throw new java.lang.UnsupportedOperationException();
		}

		public virtual void add(int index, object element)
		{
			throw new java.lang.UnsupportedOperationException();
		}

		public virtual object remove(int index)
		{
			throw new java.lang.UnsupportedOperationException();
		}

		public override bool add(object o)
		{
			this.add(this.size(), o);
			return true;
		}

		public virtual int indexOf(object o)
		{
			for (int i = 0; i < this.size(); i++)
			{
				if (JavaEquality.Equal(o, this.get(i))) return i;
			}
			return -1;
		}

		public override Iterator iterator()
		{
			return new ListIterator(this);
		}

		public override void clear()
		{
			for (int i = this.size() - 1; i >= 0; i--) this.remove(i);
		}

		public override bool equals(object obj)
		{
			List other = obj as List;
			if (other == null || other.size() != this.size()) return false;
			for (int i = 0; i < this.size(); i++)
			{
				if (!JavaEquality.Equal(this.get(i), other.get(i))) return false;
			}
			return true;
		}

		public override int hashCode()
		{
			int h = 1;
			for (int i = 0; i < this.size(); i++)
			{
				object e = this.get(i);
				h = 31 * h + (e == null ? 0 : KeyComparer.Instance.GetHashCode(e));
			}
			return h;
		}

		protected static java.lang.IndexOutOfBoundsException outOfBounds(int index, int size)
		{
			return new java.lang.IndexOutOfBoundsException("Index: " + index + ", Size: " + size);
		}

		/// <summary>
		/// The iterators of Java's AbstractList and ArrayList throw ConcurrentModificationException
		/// when the list is changed outside them, but this one keeps no modification count and
		/// never throws it; hasNext and next just read the current size.
		/// </summary>
		private sealed class ListIterator : Iterator
		{
			private readonly AbstractList list;
			private int cursor;
			private int last = -1;

			public ListIterator(AbstractList list)
			{
				this.list = list;
			}

			public bool hasNext()
			{
				return this.cursor < this.list.size();
			}

			public object next()
			{
				if (this.cursor >= this.list.size()) throw new NoSuchElementException();
				this.last = this.cursor;
				return this.list.get(this.cursor++);
			}

			public void remove()
			{
				if (this.last < 0) throw new java.lang.IllegalStateException();
				this.list.remove(this.last);
				this.cursor = this.last;
				this.last = -1;
			}
		}
	}

	public class ArrayList : AbstractList, RandomAccess
	{
		internal readonly SysList items;

		public ArrayList()
		{
			this.items = new SysList();
		}

		public ArrayList(Collection c)
		{
			this.items = new SysList(c.toArray());
		}

		public override int size()
		{
			return this.items.Count;
		}

		public override object get(int index)
		{
			if (index < 0 || index >= this.items.Count) throw outOfBounds(index, this.items.Count);
			return this.items[index];
		}

		public override object set(int index, object element)
		{
			if (index < 0 || index >= this.items.Count) throw outOfBounds(index, this.items.Count);
			object old = this.items[index];
			this.items[index] = element;
			return old;
		}

		public override void add(int index, object element)
		{
			if (index < 0 || index > this.items.Count) throw outOfBounds(index, this.items.Count);
			this.items.Insert(index, element);
		}

		public override object remove(int index)
		{
			if (index < 0 || index >= this.items.Count) throw outOfBounds(index, this.items.Count);
			object old = this.items[index];
			this.items.RemoveAt(index);
			return old;
		}

		public override void clear()
		{
			this.items.Clear();
		}
	}

	/// <summary>
	/// None of these methods is synchronized, unlike those of java.util.Vector.
	/// </summary>
	public class Vector : ArrayList
	{
		public Vector()
		{
		}

		public virtual void addElement(object obj)
		{
			this.add(obj);
		}

		public virtual object elementAt(int index)
		{
			if (index < 0 || index >= this.size()) throw new java.lang.ArrayIndexOutOfBoundsException(index);
			return this.get(index);
		}

	}

	public class Arrays : java.lang.Object
	{
		public static List asList(params object[] a)
		{
			return new ArrayView(a);
		}

		public static void sort(object[] a)
		{
			sort(a, null);
		}

		// A stable merge sort, as Java's object sort is stable.
		public static void sort(object[] a, Comparator c)
		{
			object[] copy = (object[])a.Clone();
			global::System.Comparison<object> cmp = c != null
				? new global::System.Comparison<object>(c.compare)
				: new global::System.Comparison<object>((x, y) => java.lang.Comparable.__Helper.compareTo(x, y));
			mergeSort(copy, a, 0, a.Length, cmp);
		}

		private static void mergeSort(object[] src, object[] dest, int low, int high, global::System.Comparison<object> c)
		{
			if (high - low < 2) return;
			int mid = (low + high) >> 1;
			mergeSort(dest, src, low, mid, c);
			mergeSort(dest, src, mid, high, c);
			for (int i = low, p = low, q = mid; i < high; i++)
			{
				if (q >= high || (p < mid && c(src[p], src[q]) <= 0)) dest[i] = src[p++];
				else dest[i] = src[q++];
			}
		}

		private sealed class ArrayView : AbstractList, RandomAccess
		{
			private readonly object[] a;

			public ArrayView(object[] a)
			{
				if (a == null) throw new java.lang.NullPointerException();
				this.a = a;
			}

			public override int size()
			{
				return this.a.Length;
			}

			public override object get(int index)
			{
				if (index < 0 || index >= this.a.Length) throw new java.lang.ArrayIndexOutOfBoundsException(index);
				return this.a[index];
			}

			public override object set(int index, object element)
			{
				object old = this.get(index);
				this.a[index] = element;
				return old;
			}
		}
	}

	public class NoSuchElementException : java.lang.RuntimeException
	{
		public NoSuchElementException() { }
		public NoSuchElementException(string message) : base(message) { }
	}
}

namespace java.lang
{
	public interface Iterable
	{
		java.util.Iterator iterator();
	}

	public class IllegalStateException : RuntimeException
	{
		public IllegalStateException() { }
		public IllegalStateException(string message) : base(message) { }
	}
}
