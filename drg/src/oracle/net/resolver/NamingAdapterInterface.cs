namespace oracle.net.resolver
{
    /*
    * This interface provides a single interface for all name resolution
    * adapter implementations.
    */
    
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface NamingAdapterInterface
    {
        /// <summary>
        /// Compile-time false, so DEBUG-guarded code is dropped.
        /// </summary>
        public const bool DEBUG = false;
        /// <summary>
        /// Implementations map name to a connect string and report failure through NetException.
        /// </summary>
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "oracle.net.ns.NetException",
        })]
        string resolve(string name);
        [global::IKVM.Attributes.HideFromJava()]
        public static class __Fields
        {
            public const bool DEBUG = false;
        }
    }
}
