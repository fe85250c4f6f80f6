/*
 * Keeps Comparable values in an unbalanced binary search tree in which each node is either empty
 * or holds a value with two child nodes that start out empty. insert walks down from the root and
 * fills the first empty node it reaches, sending smaller values left and equal or larger ones
 * right, so duplicates are kept. find, getSize and getDepth recurse along the same links, and
 * elementsAscending collects values into a fresh list by in-order traversal. Sorted input produces
 * a chain whose depth equals its size.
 */
using System;
namespace com.drg51.util
{
	using IKVM.Attributes;
	using LineNumberTableAttribute = IKVM.Attributes.LineNumberTableAttribute;
	using MethodImpl = System.Runtime.CompilerServices.MethodImplAttribute;
	using MethodImplOptions = System.Runtime.CompilerServices.MethodImplOptions;
	using SignatureAttribute = IKVM.Attributes.SignatureAttribute;


	[Signature("<T::Ljava/lang/Comparable<TT;>;>Ljava/lang/Object;")]
	public class OBTComparable : global::java.lang.Object
	{

		[Signature("TT;")]
		private global::System.IComparable value;

		private global::com.drg51.util.OBTComparable left;

		private global::com.drg51.util.OBTComparable right;

		/// <summary>
		/// True for a leaf; when false, left and right are non-null nodes created by setValue.
		/// </summary>
		private bool empty;

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			159,
			159,
			136,
			102
		})]
		public OBTComparable()
		{
			this.setEmpty();
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			15,
			232,
			73
		}), Signature("(TT;)V")]
		public virtual void insert(global::System.IComparable insertValue)
		{
			this.insert(this, insertValue);
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			79,
			102,
			103
		})]
		public virtual global::java.util.Iterator elementsAscending()
		{
			global::java.util.ArrayList arrayList = new global::java.util.ArrayList();
			this.addElementsAscending(arrayList);
			return arrayList.iterator();
		}

		private void setEmpty()
		{
			this.empty = true;
			this.value = null;
			this.left = null;
			this.right = null;
		}

		/// <summary>
		/// Example: inserting 5, 3, 5 puts 3 left of the root and the second 5 to its right, giving
		/// size 3 and depth 2.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			28,
			136,
			201,
			111,
			143,
			141
		}), Signature("(Lcom/drg51/util/OBTComparable<TT;>;TT;)V")]
		private void insert(global::com.drg51.util.OBTComparable obt, global::System.IComparable insert)
		{
			if (obt.isEmpty())
			{
				obt.setValue(insert);
			}
			else if (global::java.lang.Comparable.__Helper.compareTo(insert, obt.getValue()) < 0)
			{
				this.insert(obt.left, insert);
			}
			else
			{
				this.insert(obt.right, insert);
			}
		}

		public virtual bool isEmpty()
		{
			return this.empty;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			3,
			136,
			103,
			107,
			139,
			103
		}), Signature("(TT;)V")]
		private void setValue(global::System.IComparable value)
		{
			// Children are created only on the first value, so replacing the value of a filled
			// node keeps its subtrees.
			if (this.empty)
			{
				this.empty = false;
				this.left = new global::com.drg51.util.OBTComparable();
				this.right = new global::com.drg51.util.OBTComparable();
			}
			this.value = value;
		}

		[Signature("()TT;")]
		public virtual global::System.IComparable getValue()
		{
			return this.value;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			44,
			104,
			98,
			105,
			98,
			111,
			143
		}), Signature("(TT;)Z")]
		public virtual bool find(global::System.IComparable findValue)
		{
			if (this.empty)
			{
				return false;
			}
			// An Equals match returns at once. Otherwise compareTo picks the side, and values that
			// compare equal without being Equals go right, where insert placed them.
			if (global::System.Object.Equals(findValue, this.value))
			{
				return true;
			}
			if (global::java.lang.Comparable.__Helper.compareTo(findValue, this.value) < 0)
			{
				return this.left.find(findValue);
			}
			return this.right.find(findValue);
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			56,
			104,
			130
		})]
		public virtual int getSize()
		{
			if (this.empty)
			{
				return 0;
			}
			// Counts every filled node, duplicates included.
			return this.left.getSize() + 1 + this.right.getSize();
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			64,
			104,
			162,
			108,
			108,
			100,
			132
		})]
		public virtual int getDepth()
		{
			if (this.empty)
			{
				return 0;
			}
			int depth = this.left.getDepth();
			int depth2 = this.right.getDepth();
			if (depth > depth2)
			{
				return depth + 1;
			}
			return depth2 + 1;
		}

		[MethodImpl(MethodImplOptions.NoInlining), LineNumberTableAttribute(new byte[]
		{
			86,
			136,
			108,
			109,
			140
		})]
		private void addElementsAscending(global::java.util.List list)
		{
			// Left, node, right order yields ascending values, with equal values in insertion
			// order because later duplicates sit further right.
			if (!this.empty)
			{
				this.left.addElementsAscending(list);
				list.add(this.value);
				this.right.addElementsAscending(list);
			}
		}

		/// <summary>
		/// Returns null for an empty node.
		/// </summary>
		public virtual global::com.drg51.util.OBTComparable getLeft()
		{
			return this.left;
		}

		public virtual global::com.drg51.util.OBTComparable getRight()
		{
			return this.right;
		}
	}
}
