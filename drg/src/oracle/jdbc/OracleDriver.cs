/*
 * Publishes the driver under the oracle.jdbc namespace by inheriting all behavior from
 * driver.OracleDriver. It adds only static flag queries with fixed answers, and a static
 * constructor that runs the base class's bip before the type is first used.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.jdbc.driver;

namespace oracle.jdbc
{
	public class OracleDriver : driver.OracleDriver
	{
		public static void edq()
		{
		}

		[LineNumberTable(296)]
		public OracleDriver()
		{
		}

		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		public static bool isDMS()
		{
			return false;
		}

		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		public static bool isInServer()
		{
			return false;
		}

		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		public static bool isJDK14()
		{
			return true;
		}

		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		public static bool isDebug()
		{
			return false;
		}

		[Modifiers(Modifiers.Public | Modifiers.Static | Modifiers.Final)]
		public static bool isPrivateDebug()
		{
			return false;
		}

		[HideFromJava]
		static OracleDriver()
		{
			driver.OracleDriver.bip();
		}

		[HideFromJava]
		java.util.logging.Logger java.sql.Driver.getParentLogger()
		{
			// Reached only through a java.sql.Driver interface reference, and it throws
			// AbstractMethodError instead of returning a logger.
			throw new java.lang.AbstractMethodError("oracle.jdbc.OracleDriver.getParentLogger()Ljava.util.logging.Logger;");
		}
	}
}
