/*
 * Connects through an RMI-JDBC bridge to an ODBC data source on the local host, prints each
 * EmployeeID and LastName row, then inserts one employee with a prepared statement and closes the
 * connection. All the work happens in init(), which keeps the connection, statement and result set
 * in fields. A lazily created CallerID is passed to the reflective and JDBC calls that take one.
 * Any exception is printed and ends init early.
 */
namespace com.drg51.dao
{
    using ikvm.@internal;
    using java.sql;
    using System;

    public class ConnectAccess : Object
    {
        internal Connection con;
        internal Statement stat;
        internal ResultSet result;
        internal const long serialVersionUID = 100L;
        private static CallerID callerId;

        public virtual void init()
        {
            java.lang.System.@out.println("Connecting Database.\n");
            try
            {
                // Loading the driver class registers it with DriverManager; if this fails, init
                // returns before any connection is tried.
                java.lang.Class.forName("org.objectweb.rmijdbc.Driver", getCallerId()).newInstance(getCallerId());
            }
            catch (java.lang.Exception e)
            {
                java.lang.System.@out.println("Error: " + e);
                return;
            }
            try
            {
                string database = "jdbc:odbc:Northwind";
                string host = "//" + java.net.InetAddress.getLocalHost().getHostName();
                con = DriverManager.getConnection("jdbc:rmi:" + host + "/" + database, "admin", "", getCallerId());
                stat = con.createStatement();
                result = stat.executeQuery("SELECT EmployeeID, LastName FROM Employees");
                java.lang.System.@out.println("Statement successfully executed.\n");
                string firstName;
                while (result.next())
                {
                    int id = result.getInt(1);
                    // Column 2 of the query is LastName, and it is stored here in firstName.
                    firstName = result.getString(2);
                    java.lang.System.@out.println("primarykey = " + id);
                    java.lang.System.@out.println(", last name = " + firstName + "\n");
                }
                string lastName = "Simpson";
                firstName = "Homer";
                java.lang.System.@out.println("\nTrying to insert new employee: " + firstName + " " + lastName);
                // Parameters bind by position: 1 takes lastName and 2 takes firstName, matching
                // the column list.
                PreparedStatement insert = con.prepareStatement("INSERT INTO Employees (lastName, firstName) VALUES (?, ?)");
                insert.setString(1, lastName);
                insert.setString(2, firstName);
                insert.execute();
                insert.close();
                java.lang.System.@out.println("\n" + firstName + " " + lastName + " succesfully inserted.");
                stat.close();
                con.close();
            }
            catch (java.lang.Exception e)
            {
                // Failures from the query, the row loop, the insert or the close calls all end up
                // here.
                java.lang.System.@out.println("Error: " + e);
                return;
            }
        }

        public ConnectAccess()
        {
        }

        private static CallerID getCallerId()
        {
            // The CallerID is created on first use and then reused for every later call.
            if ((object) callerId == null)
            {
                callerId = new CallerIdHolder();
            }
            return callerId;
        }

        private sealed class CallerIdHolder : CallerID
        {
            internal CallerIdHolder()
            {
            }
        }
    }
}
