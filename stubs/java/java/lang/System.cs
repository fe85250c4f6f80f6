// Stand-in for java.lang.System: the standard streams and the clock.
namespace java.lang
{
	public sealed class System
	{
		private System()
		{
		}

		public static java.io.PrintStream @out = new java.io.PrintStream(global::System.Console.Out);

		public static long currentTimeMillis()
		{
			return (global::System.DateTime.UtcNow.Ticks - 621355968000000000L) / 10000L;
		}

	}
}
