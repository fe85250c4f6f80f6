/*
 * Combines the JDBC Statement and PreparedStatement contracts with the Oracle public and internal
 * statement interfaces. It adds members for bind-type checking, raw byte binding and
 * statement-cache transitions, and declares no behavior of its own, so implementing classes supply
 * all of it.
 */
namespace oracle.jdbc.@internal
{
    /// <summary>
    /// ImplementsAttribute lists the Java interface names that the Java view of this type
    /// implements.
    /// </summary>
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "oracle.jdbc.OraclePreparedStatement",
        "oracle.jdbc.internal.OracleStatement"})]
    public interface OraclePreparedStatement : global::java.sql.Statement, global::java.sql.PreparedStatement, global::java.sql.Wrapper, global::java.lang.AutoCloseable, global::oracle.jdbc.OracleStatement, global::oracle.jdbc.@internal.OracleStatement, global::oracle.jdbc.OraclePreparedStatement
    {

        void setCheckBindTypes(bool b);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void setInternalBytes(int i, byte[] barr, int i1);

        // Two enter methods and four exit methods cover an implicit and an explicit cache; each
        // exit name ends in ToActive or ToClose, and all six declare SQLException.
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void enterImplicitCache();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void enterExplicitCache();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void exitImplicitCacheToActive();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void exitExplicitCacheToActive();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void exitImplicitCacheToClose();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void exitExplicitCacheToClose();
    }
}
