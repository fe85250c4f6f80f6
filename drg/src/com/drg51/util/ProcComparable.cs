/*
 * Unbalanced binary search tree of IComparable values, ordered by an ordinal comparison of a
 * string key built from each value's text rather than by CompareTo. Each node is empty, or holds a
 * value and two child nodes that start empty, so recursion stops at empty nodes, not at null.
 * insert and find follow the same path and send equal keys to the right. size, depth and ascending
 * listing recurse over both children.
 */
#pragma warning disable 1591

using System;
using IKVM.Attributes;
using System.Runtime.CompilerServices;
using java.util;

namespace com.drg51.util
{

    /// <summary>
    /// The Java type parameter appears only in the Signature attribute, so in C# any IComparable
    /// can be inserted and values are compared only through their strings.
    /// </summary>
    [Signature("<T::Ljava/lang/Comparable<TT;>;>Ljava/lang/Object;")]
    public class ProcComparable : Object
    {
        [Signature("TT;")]
        private IComparable value;

        [Signature("()TT;")]
        public IComparable getValue()
        {
            return this.value;
        }

        private ProcComparable left;

        private ProcComparable right;

        private bool empty;

        [LineNumberTable(new byte[] { 159, 156, 104, 102 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public ProcComparable()
        {
            this.setEmpty();
        }

        /// <summary>
        /// Starts at this root node; the first insert fills the root itself.
        /// </summary>
        [LineNumberTable(new byte[] { 8, 232, 70 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Signature("(TT;)V")]
        public virtual void insert(IComparable insertValue)
        {
            this.insert(this, insertValue);
        }

        /// <summary>
        /// Copies the in-order walk into a new list, so later inserts do not change the iterator.
        /// </summary>
        [LineNumberTable(new byte[] { 70, 102, 103 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual java.util.Iterator elementsAscending()
        {
            java.util.ArrayList arrayList = new java.util.ArrayList();
            this.addElementsAscending((java.util.List)arrayList);
            return ((java.util.List)arrayList).iterator();
        }

        private void setEmpty()
        {
            this.empty = true;
            this.value = (IComparable)null;
            this.left = (ProcComparable)null;
            this.right = (ProcComparable)null;
        }

        [LineNumberTable(new byte[] { 17, 104, 140, 127, 68, 45, 144, 127, 98, 50, 144, 106, 143, 237, 73 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Signature("(Lcom/drg51/util/ProcComparable<TT;>;TT;)V")]
        private void insert(ProcComparable procComparable, IComparable insert)
        {
            // An empty node is the value's place; filling it also creates its two empty children.
            if (procComparable.isEmpty())
            {
                procComparable.setValue(insert);
            }
            else
            {
                var insertComp = sortKey(insert);
                var valComp = sortKey(procComparable.getValue());

                // Example with keys "A120" and "A13": ordinal order puts "A120" first because '2'
                // sorts before '3'. Equal keys give 0 and go right, so duplicates are stored as
                // separate nodes.
                var isGreater = string.CompareOrdinal(valComp, insertComp);

                if (isGreater>0)
                    this.insert(procComparable.left, insert);
                else
                    this.insert(procComparable.right, insert);
            }
        }

        public virtual bool isEmpty()
        {
            return this.empty;
        }

        // The key insert and find order by: text before any "+" plus the last character, or '0'.
        private static string sortKey(IComparable v)
        {
            // A null value throws here, so null can only ever sit in an empty root.
            string s = v.ToString();
            // Example: "A1+B3" becomes "A1" plus '3', giving "A13"; "A12" becomes "A120".
            int plus = s.IndexOf("+");
            return plus >= 0 ? s.Substring(0, plus) + s[s.Length - 1] : s + '0';
        }

        [LineNumberTable(new byte[] { 159, 190, 104, 103, 107, 139, 103 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Signature("(TT;)V")]
        private void setValue(IComparable val)
        {
            // Only the first fill of an empty node creates children; setting the value of a filled
            // node keeps its subtrees.
            if (this.empty)
            {
                this.empty = false;
                this.left = new ProcComparable();
                this.right = new ProcComparable();
            }
            this.value = val;
        }

        [LineNumberTable(new byte[] { 39, 104, 98, 105, 98, 111, 143 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        [Signature("(TT;)Z")]
        public virtual bool find(IComparable findValue)
        {
            bool result;
            if (this.empty)
            {
                result = false;
            }
            else if (object.Equals(findValue, this.value))
            {
                result = true;
            }
            else if (string.CompareOrdinal(sortKey(this.value), sortKey(findValue)) > 0)
            {
                result = this.left.find(findValue);
            }
            else
            {
                result = this.right.find(findValue);
            }
            return result;
        }

        [LineNumberTable(new byte[] { 50, 104, 130 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual int getSize()
        {
            int result;
            if (this.empty)
            {
                result = 0;
            }
            else
            {
                // Counts filled nodes; each empty leaf adds 0.
                result = this.left.getSize() + 1 + this.right.getSize();
            }
            return result;
        }

        [LineNumberTable(new byte[] { 57, 104, 130, 108, 108, 100, 132 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        public virtual int getDepth()
        {
            int result;
            if (this.empty)
            {
                result = 0;
            }
            else
            {
                // An empty node has depth 0 and a lone filled node 1; keys inserted in ascending
                // order build a chain whose depth equals its size.
                int depth = this.left.getDepth();
                int depth2 = this.right.getDepth();
                if (depth > depth2)
                {
                    result = depth + 1;
                }
                else
                {
                    result = depth2 + 1;
                }
            }
            return result;
        }

        [LineNumberTable(new byte[] { 76, 104, 108, 109, 140 })]
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void addElementsAscending(java.util.List list)
        {
            // The in-order walk lists values by ascending key, with equal keys in insertion order,
            // since each later duplicate lands to the right of the earlier ones.
            if (!this.isEmpty())
            {
                this.left.addElementsAscending(list);
                list.add(this.value);
                this.right.addElementsAscending(list);
            }
        }

        /// <summary>
        /// Null on an empty node; otherwise a child that may itself be empty.
        /// </summary>
        public virtual ProcComparable getLeft()
        {
            return this.left;
        }

        public virtual ProcComparable getRight()
        {
            return this.right;
        }
    }
}
