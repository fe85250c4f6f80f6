/*
 * Exposes the driver's OCI connection class in this namespace, passing every constructor argument
 * unchanged to the base and letting a using block close the connection.
 */
namespace oracle.jdbc.oci 
{
    public class OracleOCIConnection : oracle.jdbc.driver.OracleOCIConnection, System.IDisposable
    {
        /// <summary>
        /// Runs once, before the first instance or static member of this type is used.
        /// </summary>
        static OracleOCIConnection()
        {
            oracle.jdbc.driver.OracleOCIConnection.ear();
        }

        public static void ebi()
        {
        }

        public OracleOCIConnection(
            string url,
            string option,
            string user,
            string password,
            java.util.Properties properties,
            object extra)
            : base(url, option, user, password, properties, extra)
        {
        }

        /// <summary>
        /// Explicit implementation, so it runs only through an IDisposable reference such as a
        /// using statement, not as a public method.
        /// </summary>
        void System.IDisposable.Dispose()
        {
            this.close();
        }
    }

}
