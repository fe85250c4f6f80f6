/*
 * Runs the PL/SQL block dbms_utility.get_tz_transitions with the given integer as its first bind,
 * and returns the bytes left in its second bind, which is an output.
 */
namespace oracle.sql
{
    using System;
    using java.sql;

    public class TRANSDUMP : Object
    {
        [IKVM.Attributes.LineNumberTable(new byte[] {
            159, 184, 241, 71, 200, 201, 199, 136,
            134
        })]
        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static byte[] getTransitions(Connection connection, int i)
        {
            var ocs = (oracle.jdbc.OracleCallableStatement)connection.prepareCall("begin dbms_utility.get_tz_transitions(:1,:2); end;");
            ((java.sql.PreparedStatement)ocs).setInt(1, i);
            ((java.sql.CallableStatement)ocs).registerOutParameter(2, -2);
            ((PreparedStatement)ocs).execute();
            // Registering type -2 (java.sql.Types.BINARY) lets the output be read with getBytes,
            // and it must be read before the statement is closed.
            var result = ((java.sql.CallableStatement)ocs).getBytes(2);
            ((java.sql.Statement)ocs).close();
            return result;
        }

        [IKVM.Attributes.LineNumberTable(34)]
        public TRANSDUMP()
        {
        }
    }
}
