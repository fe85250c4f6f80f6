/*
 * Small static helpers for strings and numbers. They trim strings with a default for null, move
 * string arrays into and out of an insertion-ordered LinkedHashSet, and round half up to a long.
 * pushStrArr and popStrArr work as a pair: a round trip through them drops duplicates and any
 * entries that Condition.isEmpty rejects, while keeping first-seen order.
 */
namespace com.drg51.util
{
    public class FormatUtil : java.lang.Object
    {
        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(15)]
        public static global::System.String replaceNull(global::System.String x, global::System.String newValue)
        {
            // Null becomes newValue exactly as given, without trimming. Any other string is
            // trimmed with Java's String.trim.
            return ((object)x == null)
                ? newValue
                : global::java.lang.String.instancehelper_trim(x);
        }

        public static void printLineBreak()
        {
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(8)]
        public FormatUtil()
        {
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(11)]
        public static global::System.String replaceNull(global::System.String x)
        {
            // Behaves like the two-argument form with "" as the default.
            return ((object)x == null)
                ? ""
                : global::java.lang.String.instancehelper_trim(x);
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 161, 134, 132, 106, 234, 61, 233,
            73
        })]
        [global::IKVM.Attributes.Signature("([Ljava/lang/String;)Ljava/util/LinkedHashSet<Ljava/lang/String;>;")]
        public static global::java.util.LinkedHashSet pushStrArr(global::System.String[] array)
        {
            global::java.util.LinkedHashSet linkedHashSet = new global::java.util.LinkedHashSet();
            // array must not be null, since its Length is read. Each kept entry is stored once in
            // first-seen order, so ["B","A","B"] yields B then A.
            for (global::System.Int32 index = 0; index < array.Length; index++)
            {
                if (!global::com.drg5.model.util.Condition.isEmpty(array[index]))
                {
                    ((global::java.util.HashSet)linkedHashSet).add((object)array[index]);
                }
            }
            return linkedHashSet;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(34)]
        public static global::System.Int64 myround(global::System.Double a)
        {
            // Rounds half up using the fractional part from %. 2.5 has 0.5 and gives floor(3.5) =
            // 3; 2.3 gives floor(2.8) = 2. For negative input the remainder is never positive, so
            // the second branch applies: -2.5 gives floor(-2.0) = -2 and -2.7 gives floor(-2.2) =
            // -3.
            return (!(a % 1f >= 0.5)) ? global::IKVM.Runtime.ByteCodeHelper.d2l(
                global::java.lang.Math.floor(a + 0.5)) : global::IKVM.Runtime.ByteCodeHelper.d2l(
                global::java.lang.Math.floor(a + 1f));
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            159, 181, 108, 103, 130, 98, 50, 232,
            69, 133
        })]
        [global::IKVM.Attributes.Signature("(Ljava/util/LinkedHashSet<Ljava/lang/String;>;)[Ljava/lang/String;")]
        public static global::System.String[] popStrArr(global::java.util.LinkedHashSet lhs)
        {
            // The array is sized from the set before iterating. The LinkedHashSet iterator yields
            // entries in insertion order, so the order pushStrArr built is kept.
            global::System.String[] array = new global::System.String[((global::java.util.HashSet)lhs).size()];
            global::java.util.Iterator iterator = ((global::java.util.HashSet)lhs).iterator();
            global::System.Int32 index = 0;
            while (iterator.hasNext())
            {
                array[index++] = (global::System.String)iterator.next();
            }
            global::com.drg51.util.FormatUtil.printLineBreak();
            return array;
        }

        [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        [global::IKVM.Attributes.LineNumberTable(new byte[] {
            4, 205, 101
        })]
        public static void printArray(global::System.String name, global::System.String[] array)
        {
            for (global::System.Int32 index = 0; index < array.Length; index++)
            {
            }
            global::com.drg51.util.FormatUtil.printLineBreak();
        }
    }
}
