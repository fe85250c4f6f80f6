/*
 * Supplies the T4C-specific objects an Oracle driver extension must create: a connection, plain,
 * prepared and callable statements, and an input stream. Each override builds the matching T4C
 * type from its arguments and returns it under the base return type. Only the connection factory
 * passes this extension instance along. Apart from three constants, the class keeps no state
 * between calls.
 */
using IKVM.Attributes;
namespace oracle.jdbc.driver {
    using System.Runtime.CompilerServices;


    internal sealed class T4CDriverExtension : OracleDriverExtension {
        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(20)]
        internal T4CDriverExtension() {
        }

        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(35), Throws(new string[] { "java.sql.SQLException" })]
        internal override java.sql.Connection getConnection(string url, string user, string password, string database, java.util.Properties properties) {
            // The constructor is the only call here, so any declared SQLException comes from it
            // and reaches the caller unchanged.
            return new T4CConnection(url, user, password, database, properties, this);
        }

        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(51), Throws(new string[] { "java.sql.SQLException" })]
        internal override OracleStatement allocateStatement(PhysicalConnection connection, int resultSetType, int resultSetConcurrency) {
            // Result set type and concurrency pass through without checks, so any validation
            // belongs to the statement's constructor.
            return new T4CStatement(connection, resultSetType, resultSetConcurrency);
        }

        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(70), Throws(new string[] { "java.sql.SQLException" })]
        internal override OraclePreparedStatement allocatePreparedStatement(PhysicalConnection connection, string sql, int resultSetType, int resultSetConcurrency) {
            // The SQL text is handed over as given and is not parsed or checked here.
            return new T4CPreparedStatement(connection, sql, resultSetType, resultSetConcurrency);
        }

        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(90), Throws(new string[] { "java.sql.SQLException" })]
        internal override OracleCallableStatement allocateCallableStatement(PhysicalConnection connection, string sql, int resultSetType, int resultSetConcurrency) {
            // This has the same shape as the prepared factory and differs only in the concrete
            // statement type it builds.
            return new T4CCallableStatement(connection, sql, resultSetType, resultSetConcurrency);
        }

        [MethodImplAttribute(MethodImplOptions.NoInlining)]
        [LineNumberTable(108), Throws(new string[] { "java.sql.SQLException" })]
        internal override OracleInputStream createInputStream(OracleStatement statement, int index, Accessor accessor) {
            // The statement, index and accessor are passed straight through to tell the stream
            // which source it reads from.
            return new T4CInputStream(statement, index, accessor);
        }

        /// <summary>
        /// Both flags are const false, so their value is fixed wherever they are read.
        /// </summary>
        public const bool TRACE = false;

        public const bool PRIVATE_TRACE = false;

        public const string BUILD_DATE = "Sat_Feb__2_11:39:39_PST_2008";
    }
}
