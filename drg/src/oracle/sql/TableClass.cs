/*
 * Keeps a two-way mapping. The inherited Hashtable maps each key to an Integer index, and a Vector
 * holds the key at that index so getKey can look it up in reverse. put grows the vector when
 * needed and never overwrites a slot that is already filled.
 */
namespace oracle.sql
{
    using System;
    using IKVM.Attributes;

    [Serializable]
    [Modifiers(Modifiers.Super)]
    [SourceFile("ZONEIDMAP.java")]
    internal sealed class TableClass : java.util.Hashtable
    {
        /// <summary>
        /// Keys in index order; any slot that was never put stays null.
        /// </summary>
        private java.util.Vector v;

        [IKVM.Attributes.LineNumberTable(new byte[] {
            161, 241, 232, 92
        })]
        internal TableClass()
        {
            v = new java.util.Vector();
        }

        [IKVM.Attributes.LineNumberTable(new byte[] {
            161, 245, 117, 147, 115, 170, 105, 114
        })]
        public Object put(Object key, java.lang.Integer index)
        {
            // Grows the vector so the index fits: putting index 5 into a vector of size 3 sets its
            // size to 6 and pads the new slots with nulls.
            if (v.size() < index.intValue() + 1)
            {
                v.setSize(index.intValue() + 1);
            }
            // When the slot is taken, neither structure changes, and the Hashtable's current value
            // for this key is returned, which is null unless the key was stored before.
            if (v.elementAt(index.intValue()) != null)
            {
                return base.@get(key);
            }
            // Otherwise both structures are updated and null is returned.
            base.put(key, index);
            v.setElementAt(key, index.intValue());
            return null;
        }

        [IKVM.Attributes.LineNumberTable(630)]
        public Object getKey(int index)
        {
            // An index at or past the vector size throws ArrayIndexOutOfBoundsException, while an
            // unfilled slot inside it gives null.
            return v.elementAt(index);
        }

        [IKVM.Attributes.LineNumberTable(new byte[] {
            162, 10, 112, 63, 22, 134
        })]
        public void dispTable()
        {
            var i = 0;
            while (true)
            {
                if (i >= v.size())
                {
                    break;
                }
                // Prints one line per slot, the index and then the key, including slots that are
                // null.
                java.lang.System.@out.println(new java.lang.StringBuffer().append(i).append("   ")
                    .append(v.elementAt(i))
                    .toString());
                i++;
            }
        }

        [IKVM.Attributes.HideFromJava]
        protected TableClass(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
            : base(info, context)
        {
        }
    }
}
