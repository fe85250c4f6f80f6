/*
 * Declares two callbacks that take an OracleConnection and an untyped object; one of them returns
 * bool.
 */
namespace oracle.jdbc.pool
{
    public interface OracleConnectionCacheCallback
    {

        bool handleAbandonedConnection(global::oracle.jdbc.OracleConnection oc, object obj);

        void releaseConnection(global::oracle.jdbc.OracleConnection oc, object obj);
    }
}
