/*
 * Restates javax.sql.rowset.Predicate, the filter a FilteredRowSet consults for each row or value;
 * the RowSet overload declares no checked exception, while the value overloads, by column index or
 * by name, declare SQLException.
 */
namespace oracle.jdbc.rowset
{
    [global::IKVM.Attributes.ImplementsAttribute(new string[] {
        "javax.sql.rowset.Predicate"})]
    public interface OraclePredicate : global::javax.sql.rowset.Predicate
    {

        bool evaluate(global::javax.sql.RowSet rs);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        bool evaluate(object obj, int i);

        [global::IKVM.Attributes.ThrowsAttribute(new string[] {
            "java.sql.SQLException"})]
        bool evaluate(object obj, string str);
    }
}
