// Stand-in for org.apache.log4j: Logger (messages to standard error with level and logger name)
// and the two spi types the code's Filter names, OptionHandler and LoggingEvent.
namespace org.apache.log4j
{
	public class Logger : java.lang.Object
	{
		private readonly string name;

		protected Logger(string name)
		{
			this.name = name;
		}

		public static Logger getLogger(java.lang.Class clazz)
		{
			return new Logger(clazz.getName());
		}

		public virtual string getName()
		{
			return this.name;
		}

		private void log(string level, object message, global::System.Exception t)
		{
			global::System.Console.Error.WriteLine(level + " " + this.name + " - " + java.lang.String.valueOf(message));
			if (t != null) java.lang.Throwable.instancehelper_printStackTrace(t);
		}

		public virtual void error(object message, global::System.Exception t)
		{
			this.log("ERROR", message, t);
		}

	}
}

namespace org.apache.log4j.spi
{
	public interface OptionHandler
	{
		void activateOptions();
	}

	public class LoggingEvent : java.lang.Object
	{
	}
}
