/*
 * Extends javax.sql.DataSource with reusePooledConnection and closePooledConnection, each taking a
 * javax.sql.PooledConnection, and a parameterless close; all three declare SQLException, which the
 * IKVM ThrowsAttribute records for the Java view.
 */
namespace oracle.jdbc.pool
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "javax.sql.DataSource"})]
    public interface OracleConnectionCache : global::javax.sql.DataSource, global::javax.sql.CommonDataSource, global::java.sql.Wrapper
    {

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void reusePooledConnection(global::javax.sql.PooledConnection pc);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void closePooledConnection(global::javax.sql.PooledConnection pc);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void close();
    }
}
