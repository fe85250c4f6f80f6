using System;
using java.lang;
using IKVM.Runtime;

using StackTraceElement = java.lang.StackTraceElement;

namespace oracle.jdbc
{
    /// <summary>
    /// DO NOT USE THIS CLASS. IT IS FOR INTERNAL USE ONLY
    /// </summary>
    [Obsolete()]
    public class Const
    {
        /// <summary>
        /// Form-of-use codes: 2 marks national character data and 1 marks database character data.
        /// </summary>
        public const short NCHAR = (short)2;
        public const short CHAR = (short)1;
        /// <summary>
        /// Compile-time constants, so code branching on these flags is folded away when it is
        /// compiled.
        /// </summary>
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;

        public Const()
        {
            
        }
    }
}
