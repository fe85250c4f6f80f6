/*
 * Extends TNSAddress.SchemaObject with two ConnStrategy methods, one of which also takes a
 * StringBuffer, and adds a set of fixed text fragments written as parenthesized KEY=value entries.
 */
namespace oracle.net.resolver
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "oracle.net.TNSAddress.SchemaObject",
    })]
    [global::IKVM.Attributes.SourceFileAttribute(null)]
    public interface NavSchemaObject : global::oracle.net.TNSAddress.SchemaObject
    {
        public const bool DEBUG = false;
        public const string SR = "(SOURCE_ROUTE=yes)";
        public const string HC = "(HOP_COUNT=0)";
        public const string LB = "(LOAD_BALANCE=yes)";
        public const string NFO = "(FAILOVER=false)";
        // CD is the only fragment left open, so text built from it must add the CONNECT_DATA
        // contents and a closing parenthesis to stay balanced. CID nests three entries, with HOST
        // fixed to __jdbc__ and PROGRAM and USER empty.
        public const string CD = "(CONNECT_DATA=";
        public const string CID = "(CID=(PROGRAM=)(HOST=__jdbc__)(USER=))";
        void navigate(global::oracle.net.nt.ConnStrategy strategy, global::java.lang.StringBuffer buffer);
        void addToString(global::oracle.net.nt.ConnStrategy strategy);
        [global::IKVM.Attributes.HideFromJava()]
        public static class __Fields
        {
            public const bool DEBUG = false;
            public const string SR = "(SOURCE_ROUTE=yes)";
            public const string HC = "(HOP_COUNT=0)";
            public const string LB = "(LOAD_BALANCE=yes)";
            public const string NFO = "(FAILOVER=false)";
            public const string CD = "(CONNECT_DATA=";
            public const string CID = "(CID=(PROGRAM=)(HOST=__jdbc__)(USER=))";
        }
    }
}
