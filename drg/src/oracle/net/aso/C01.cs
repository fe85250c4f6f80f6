/*
 * Declares twenty-one int constants under single-letter names and five single-letter methods over
 * byte arrays and an int. Methods a, c, d and e declare C05 as a checked exception through the
 * IKVM ThrowsAttribute, and b declares none.
 */
namespace oracle.net.@aso
{
    [global::IKVM.Attributes.SourceFileAttribute("C01")]
    public interface C01
    {
        /// <summary>
        /// The values are not ordered by name: f is 220 and z is 221, for example. Code should
        /// reach them by name, and any value changed here must also change in __Fields below.
        /// </summary>
        public const int f = 220;
        public const int g = 256;
        public const int h = 0;
        public const int i = 4;
        public const int j = 1;
        public const int k = 223;
        public const int l = 222;
        public const int m = 128;
        public const int n = 56;
        public const int o = 2;
        public const int p = 142;
        public const int q = 141;
        public const int r = 211;
        public const int s = 210;
        public const int t = 140;
        public const int u = 40;
        public const int v = 143;
        public const int w = 3;
        public const int x = 213;
        public const int y = 212;
        public const int z = 221;

        /// <summary>
        /// ThrowsAttribute affects only the Java view; C# callers get no compile-time requirement
        /// to catch C05.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.aso.C05",
        })]
        void a(byte[] first, byte[] second);
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.aso.C05",
        })]
        byte[] e(byte[] data);
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.aso.C05",
        })]
        byte[] d(byte[] data);
        int b();
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.aso.C05",
        })]
        void c(byte[] first, byte[] second);

        /// <summary>
        /// Mirrors every constant above with the same name and value, hidden from Java, so .NET
        /// code can read them through this class.
        /// </summary>
        [global::IKVM.Attributes.HideFromJava()]
        public static class __Fields
        {
            public const int f = 220;
            public const int g = 256;
            public const int h = 0;
            public const int i = 4;
            public const int j = 1;
            public const int k = 223;
            public const int l = 222;
            public const int m = 128;
            public const int n = 56;
            public const int o = 2;
            public const int p = 142;
            public const int q = 141;
            public const int r = 211;
            public const int s = 210;
            public const int t = 140;
            public const int u = 40;
            public const int v = 143;
            public const int w = 3;
            public const int x = 213;
            public const int y = 212;
            public const int z = 221;
        }
    }
}
