/*
 * Provides version and usage information for a globalization toolkit packaged as a runnable jar,
 * and formats numbered error messages from a resource bundle. The entry point prints the version
 * and bundled readme text when that resource exists; otherwise it routes the command-line
 * arguments to plugin classes. Plugins are found and called by reflection through their class
 * names. Both classes create a CallerID on first use and pass it to every reflective lookup and to
 * the bundle load. Message codes are zero-padded to five digits and given a prefix before the text
 * is looked up.
 */
namespace oracle.i18n.util
{
    using IKVM.Attributes;
    using ikvm.@internal;
    using java.io;
    using java.lang;
    using java.util;

    public class GDKOracleMetaData : Object
    {
        private const string GDK_NAME = "Oracle Globalization Development Kit";
        private const string GDK_VERSION = "10.2.0.1.0 Production";
        /// <summary>
        /// Assigned only in the static constructor and exposed read-only through
        /// getOracleVersionID.
        /// </summary>
        private static long OracleVersionID;
        private const string GDK_DATA_PATH = "/oracle/i18n/data/";
        internal const string README_NAME = "oracle/i18n/readme.txt";
        /// <summary>
        /// Class names of plugins; each is expected to expose static printUsage, getCommand and
        /// main(List) methods, which are reached only through callStaticMethod.
        /// </summary>
        private static string[] M_PLUGINS;
        /// <summary>
        /// Cached Class objects, filled the first time main needs them and reused after that.
        /// </summary>
        internal static Class classMetaData;
        internal static Class classList;
        private static CallerID callerID;

        private GDKOracleMetaData()
        {
        }

        public static long getOracleVersionID() => 
            OracleVersionID;

        public static string getDataPath() => 
            GDK_DATA_PATH;

        public static string getName() => 
            GDK_NAME;

        public static string getVersion() => 
            GDK_VERSION;

        /// <summary>
        /// Turns the checked ClassNotFoundException into NoClassDefFoundError, so callers need not
        /// declare it.
        /// </summary>
        internal static Class classForName(string className)
        {
            try
            {
                return Class.forName(className, getCallerID());
            }
            catch (ClassNotFoundException exception)
            {
                throw new NoClassDefFoundError(exception.getMessage());
            }
        }

        private static void printVersion()
        {
            java.lang.System.@out.println(getNameVersion());
        }

        private static void printUsage()
        {
            printBaseUsage();
            java.lang.System.@out.println("  -version : Displays the GDK version");
            for (int i = 0; i < M_PLUGINS.Length; i++)
            {
                callStaticMethod(M_PLUGINS[i], "printUsage", null, null);
            }
        }

        /// <summary>
        /// Any failure, such as a missing class or method or an exception thrown by the target, is
        /// swallowed and gives null. Callers treat null as the plugin having nothing to offer.
        /// </summary>
        private static object callStaticMethod(string className, string methodName, Class[] parameterTypes, object[] arguments)
        {
            try
            {
                Class @class = Class.forName(className, getCallerID());
                return @class.getMethod(methodName, parameterTypes, getCallerID()).invoke(parameterTypes, arguments, getCallerID());
            }
            catch (Exception)
            {
            }
            return null;
        }

        public static string getNameVersion() => 
            getName() + " - " + getVersion();

        internal static void printBaseUsage()
        {
            java.lang.System.@out.println("Usage: java -jar orai18n.jar <option>");
            java.lang.System.@out.println("<option> :=");
        }

        [Throws(new string[] { "java.lang.Exception" })]
        public static void main(string[] strarr)
        {
            Class class2;
            if (classMetaData == null)
            {
                class2 = classForName("oracle.i18n.util.GDKOracleMetaData");
                classMetaData = class2;
            }
            else
            {
                class2 = classMetaData;
            }
            // While this resource is present, the arguments are never read: main prints the
            // version and readme and then returns.
            InputStream resourceAsStream = class2.getResourceAsStream("/oracle/i18n/readme.txt");
            if (resourceAsStream != null)
            {
                printVersion();
                // The readme bytes are decoded as ISO-8859-1, one char per byte.
                InputStreamReader reader = new InputStreamReader(resourceAsStream, "iso-8859-1");
                // Reads up to 8192 chars at a time and prints each chunk until read returns -1 at
                // end of stream.
                char[] cbuf = new char[0x2000];
                int num = reader.read(cbuf, 0, cbuf.Length);
                while (num != -1)
                {
                    string str = new string(cbuf, 0, num);
                    java.lang.System.@out.print(str);
                    num = reader.read(cbuf, 0, cbuf.Length);
                }
                resourceAsStream.close();
            }
            else
            {
                // With no arguments, only the usage text is printed.
                if (strarr.Length == 0)
                {
                    printUsage();
                }
                else
                {
                    // The arguments are copied into a mutable List because a plugin's main takes a
                    // List and the matched command word is removed from it.
                    ArrayList list = new ArrayList(strarr.Length);
                    for (int i = 0; i < strarr.Length; i++)
                    {
                        list.add(strarr[i]);
                    }
                    if ("-version".Equals(list.get(0)))
                    {
                        printVersion();
                    }
                    else
                    {
                        bool flag = false;
                        for (int j = 0; j < M_PLUGINS.Length; j++)
                        {
                            object obj2 = callStaticMethod(M_PLUGINS[j], "getCommand", null, null);
                            // The plugin's command string must equal the first argument. For
                            // example, with args ["cmd", "a"] and a plugin whose getCommand
                            // returns "cmd", that plugin's main receives ["a"].
                            if ((obj2 != null) && Object.instancehelper_equals(obj2, list.get(0)))
                            {
                                flag = true;
                                list.remove(0);
                                string pluginName = M_PLUGINS[j];
                                string methodName = "main";
                                Class listClass;
                                if (classList == null)
                                {
                                    listClass = classForName("java.util.List");
                                    classList = listClass;
                                }
                                else
                                {
                                    listClass = classList;
                                }
                                // A single List parameter type, so getMethod resolves main(List)
                                // and not main(String[]).
                                Class[] carray1 = new Class[] { listClass };
                                callStaticMethod(pluginName, methodName, carray1, new object[] { list });
                            }
                        }
                        // If no plugin's command matched, the usage text is shown.
                        if (!flag)
                        {
                            printUsage();
                        }
                    }
                }
            }
        }

        static GDKOracleMetaData()
        {
            OracleVersionID = 100000000000L;
            M_PLUGINS = new string[] { "oracle.i18n.util.CharConvRepackage" };
        }

        /// <summary>
        /// Created on the first call and reused by every later call.
        /// </summary>
        private static CallerID getCallerID()
        {
            if (callerID == null)
            {
                callerID = new CallerIdImpl();
            }
            return callerID;
        }

        /// <summary>
        /// An empty subclass whose instance is handed to forName, getMethod, invoke and getBundle.
        /// </summary>
        private sealed class CallerIdImpl : CallerID
        {
            internal CallerIdImpl()
            {
            }
        }
    }
}

namespace oracle.i18n.text.converter
{
    using ikvm.@internal;
    using java.lang;
    using java.util;

    public class GDKMessage : Object
    {
        private const string M_C_MESSAGEFILE = "oracle.i18n.text.converter.Messages";
        private static ResourceBundle bundle;
        private const string GDK_PREFIX = "GDK";
        private const string ORA_PREFIX = "ORA";
        private const string KEY_BASE = "00000";
        /// <summary>
        /// Set in the static constructor to the length of KEY_BASE, which is 5.
        /// </summary>
        private static int KEY_LENGTH;
        /// <summary>
        /// Public message codes that callers pass to getMessage or getORAMessage.
        /// </summary>
        public const int CHARSET_NOT_SUPPORTED = 17035;
        public const int FAIL_CONV_UTF8_UCS2 = 17037;
        public const int NON_SUPPORTED_ADD_GDK = 17056;
        public const int CANNOT_MAP_ORA_UNICODE = 17154;
        public const int CANNOT_MAP_UNICODE_ORA = 17155;
        private static CallerID callerID;

        /// <summary>
        /// Builds "ORA-" + padded key + ": " + bundle text, using the same key padding as
        /// getMessage.
        /// </summary>
        public static string getORAMessage(int i)
        {
            string key = new Integer(i).toString();
            if (key.Length < KEY_LENGTH)
            {
                // Pads on the left with zeros up to five digits. For example, 123 gives "123",
                // KEY_BASE.Substring(3) gives "00", and the key is "00123". Codes of five or more
                // digits, such as 17035, are left unchanged.
                key = KEY_BASE.Substring(key.Length) + key;
            }
            return ("ORA-" + key + ": " + msg(key, null));
        }

        /// <summary>
        /// Looks the key up in the bundle and appends ": " + detail when detail is non-null.
        /// </summary>
        private static string msg(string key, object detail)
        {
            try
            {
                if (detail != null)
                {
                    return (bundle.getString(key) + ": " + detail);
                }
                return bundle.getString(key);
            }
            catch (Exception)
            {
                // A missing key or any other lookup failure gives a placeholder text naming the
                // key and bundle instead of throwing.
                return ("Message [" + key + "] not found in '" + M_C_MESSAGEFILE + "'.");
            }
        }

        /// <summary>
        /// Pads the key like getORAMessage, then uses the string overload, which adds the "GDK-"
        /// prefix.
        /// </summary>
        public static string getMessage(int i, object obj)
        {
            string key = new Integer(i).toString();
            if (key.Length < KEY_LENGTH)
            {
                key = KEY_BASE.Substring(key.Length) + key;
            }
            return getMessage(key, obj);
        }

        public static string getMessage(string str, object obj) => 
            ("GDK-" + str + ": " + msg(str, obj));

        private GDKMessage()
        {
        }

        public static string getMessage(int i) => 
            getMessage(i, null);

        /// <summary>
        /// Runs before any static member is used, so the bundle is loaded and KEY_LENGTH is set
        /// before the first message is formatted. If the bundle cannot be loaded, class
        /// initialization fails.
        /// </summary>
        static GDKMessage()
        {
            bundle = ResourceBundle.getBundle(M_C_MESSAGEFILE, getCallerID());
            KEY_LENGTH = KEY_BASE.Length;
        }

        private static CallerID getCallerID()
        {
            if (callerID == null)
            {
                callerID = new CallerIdImpl();
            }
            return callerID;
        }

        private sealed class CallerIdImpl : CallerID
        {
            internal CallerIdImpl()
            {
            }
        }
    }
}
