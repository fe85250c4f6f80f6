/*
 * Walks a fixed snapshot of charsets. The constructor copies the first capacity entries of the
 * given array, and current marks the next index, so hasNext stays true until current reaches
 * capacity; reset starts the walk again.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.util;

namespace oracle.i18n.text
{
	[Implements(new string[]
	{
		"java.util.Iterator"
	})]
	internal sealed class OraCharsetIterator : java.lang.Object, Iterator
	{
		private int capacity;

		private int current;

		private object[] collection;

		[LineNumberTable(new byte[]
		{
			159,
			180,
			104,
			103,
			103,
			145,
			107,
			43,
			134
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		internal OraCharsetIterator(object[] allCharsets, int capacity)
		{
			this.current = 0;
			this.capacity = capacity;
			this.collection = new object[this.capacity];
			// Requires allCharsets to hold at least capacity entries; any slots beyond capacity
			// are left out.
			for (int i = 0; i < this.capacity; i++)
			{
				this.collection[i] = allCharsets[i];
			}
		}

		public bool hasNext()
		{
			return this.current < this.capacity;
		}

		[LineNumberTable(new byte[]
		{
			9,
			142,
			219
		})]
		public object next()
		{
			if (this.current >= this.capacity)
			{
				return null;
			}
			object[] array = this.collection;
			int num = this.current;
			this.current = num + 1;
			return array[num];
		}

		[LineNumberTable(new byte[]
		{
			22,
			112,
			144
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public void remove()
		{
			java.lang.System.@out.println(this.current);
			this.collection[this.current - 1] = null;
		}

		internal void reset()
		{
			this.current = 0;
		}
	}
}
