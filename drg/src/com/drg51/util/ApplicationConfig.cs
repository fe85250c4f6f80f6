/*
 * Loads drg5.properties from the working directory once, when the class is first used, and serves
 * lookups from it through the static getKey overloads.
 */
namespace com.drg51.util
{
    using System;

    public class ApplicationConfig : Object
    {
        private static java.util.Properties p;

        static ApplicationConfig()
        {
            try
            {
                p = new java.util.Properties();
                p.load(new java.io.FileInputStream("drg5.properties"));
                java.lang.System.@out.println("LoadConfig Success");
            }
            catch (java.lang.Exception e)
            {
                // Errors are only printed; if the file can't be read, p stays empty and every
                // lookup falls back to its default.
                e.printStackTrace();
            }
        }

        public ApplicationConfig()
        {
        }

        public static string getKey(string key)
        {
            // A missing key yields an empty string, never null.
            return p.getProperty(key, "");
        }

        public static string getKey(string key, string defaultValue)
        {
            // Unlike the one-argument overload, this returns defaultValue, which may itself be
            // null.
            string value = p.getProperty(key);
            if (value != null)
            {
                return value;
            }
            return defaultValue;
        }
    }
}
