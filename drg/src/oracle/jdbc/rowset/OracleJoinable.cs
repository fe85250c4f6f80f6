/*
 * Restates javax.sql.rowset.Joinable, the standard interface through which a JoinRowSet learns
 * which columns a row set is joined on; every method declares SQLException.
 */
namespace oracle.jdbc.rowset
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "javax.sql.rowset.Joinable"})]
    public interface OracleJoinable : global::javax.sql.rowset.Joinable
    {

        // The two getters return the current match columns, one as indexes and one as names.
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        int[] getMatchColumnIndexes();

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        string[] getMatchColumnNames();

        // setMatchColumn and unsetMatchColumn each come in four overloads, taking a single int, an
        // int array, a single name or a name array, as in the standard Joinable signatures; JDBC
        // column indexes start at 1.
        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void setMatchColumn(int i);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void setMatchColumn(int[] iarr);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void setMatchColumn(string str);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void setMatchColumn(string[] strarr);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void unsetMatchColumn(int i);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void unsetMatchColumn(int[] iarr);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void unsetMatchColumn(string str);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        void unsetMatchColumn(string[] strarr);
    }
}
