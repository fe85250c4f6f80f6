/*
 * Exposes static SQL type helpers in the oracle.sql namespace, and each one forwards its arguments
 * unchanged to the same-named static method of oracle.jdbc.driver.SQLUtil and returns that result.
 * The class holds no state of its own, so its methods can be called in any order. Any SQLException
 * named in a Throws attribute comes from the driver method, because these wrappers only delegate.
 * All the conversion work between raw bytes, Datum objects and Java objects happens in the driver
 * class.
 */
namespace oracle.sql
{
    using System;
    using IKVM.Attributes;

    public class SQLUtil : Object
    {
        /// <summary>
        /// Being C# constants, these false values are copied into any code that reads them at
        /// compile time.
        /// </summary>
        public const bool TRACE = false;
        public const bool PRIVATE_TRACE = false;
        public const string BUILD_DATE = "Sat_Feb__2_11:39:33_PST_2008";

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static int getInternalType(int i)
        {
            // The fully qualified name is needed because the driver class has the same simple name
            // as this one.
            return oracle.jdbc.driver.SQLUtil.getInternalType(i);
        }

        [IKVM.Attributes.LineNumberTable(39)]
        public SQLUtil()
        {
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static object SQLToJava(oracle.jdbc.@internal.OracleConnection oc, byte[] barr, int i, string str, java.lang.Class c, java.util.Map m)
        {
            // Overload used when the target is given as a Class plus a type Map; the next two
            // overloads take a CustomDatumFactory or an ORADataFactory instead, and the compiler
            // picks among them by the last argument.
            return oracle.jdbc.driver.SQLUtil.SQLToJava(oc, barr, i, str, c, m);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static CustomDatum SQLToJava(oracle.jdbc.@internal.OracleConnection oc, byte[] barr, int i, string str, CustomDatumFactory cdf)
        {
            return oracle.jdbc.driver.SQLUtil.SQLToJava(oc, barr, i, str, cdf);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static ORAData SQLToJava(oracle.jdbc.@internal.OracleConnection oc, byte[] barr, int i, string str, ORADataFactory oradf)
        {
            return oracle.jdbc.driver.SQLUtil.SQLToJava(oc, barr, i, str, oradf);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static object SQLToJava(oracle.jdbc.@internal.OracleConnection oc, Datum d, java.lang.Class c, java.util.Map m)
        {
            // Starts from an existing Datum instead of a byte array, so no type code or type name
            // is passed.
            return oracle.jdbc.driver.SQLUtil.SQLToJava(oc, d, c, m);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static byte[] JavaToSQL(oracle.jdbc.@internal.OracleConnection oc, object obj, int i, string str)
        {
            // The reverse direction of SQLToJava: a Java object is turned into a byte array, again
            // entirely by the driver class.
            return oracle.jdbc.driver.SQLUtil.JavaToSQL(oc, obj, i, str);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static Datum makeDatum(oracle.jdbc.@internal.OracleConnection oc, byte[] barr, int i1, string str, int i2)
        {
            // One of two makeDatum overloads; this one builds from raw bytes and passes the extra
            // integer through, while the other starts from a Java object.
            return oracle.jdbc.driver.SQLUtil.makeDatum(oc, barr, i1, str, i2);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static Datum makeDatum(oracle.jdbc.@internal.OracleConnection oc, object obj, int i, string str)
        {
            return oracle.jdbc.driver.SQLUtil.makeDatum(oc, obj, i, str);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static object getTypeDescriptor(string str, oracle.jdbc.@internal.OracleConnection oc)
        {
            return oracle.jdbc.driver.SQLUtil.getTypeDescriptor(str, oc);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static bool checkDatumType(Datum d, int i, string str)
        {
            return oracle.jdbc.driver.SQLUtil.checkDatumType(d, i, str);
        }

        public static bool implementsInterface(java.lang.Class c1, java.lang.Class c2)
        {
            // Unlike its neighbours, this method carries no Throws attribute for SQLException.
            return oracle.jdbc.driver.SQLUtil.implementsInterface(c1, c2);
        }

        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static Datum makeOracleDatum(oracle.jdbc.@internal.OracleConnection oc, object obj, int i, string str)
        {
            return oracle.jdbc.driver.SQLUtil.makeOracleDatum(oc, obj, i, str);
        }

        [Obsolete]
        [IKVM.Attributes.Throws(new[] {
            "java.sql.SQLException"
        })]
        public static int get_internal_type(int i)
        {
            // Obsolete alias: it calls getInternalType, so both names return the same value and
            // raise the same exceptions.
            return getInternalType(i);
        }

        [Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
        private static string _Copyright_2004_Oracle_All_Rights_Reserved_ = null;
    }
}
