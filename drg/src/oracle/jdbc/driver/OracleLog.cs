/*
 * Wraps changes to the static loggers in OracleLog as PrivilegedAction objects, so each change can
 * be passed to AccessController.doPrivileged and carried out by a single run call. Two actions
 * remove or add a StreamHandler on the root logger. One sets the root logger's level, and one sets
 * each component logger's level from a bit mask. Every run returns null and works only by changing
 * shared logger state, which all users of those loggers see.
 */
using System;
using System.Runtime.CompilerServices;

namespace oracle.jdbc.driver
{
	using InnerClass = IKVM.Attributes.InnerClassAttribute;
	using IKVM.Attributes;
	using IKVM.Runtime;
	using java.lang;
	using java.security;
	using java.util.logging;

	[SourceFile("OracleLog.java"), Modifiers(Modifiers.Synchronized), InnerClass(null, Modifiers.Static)]
	internal sealed class RemoveRootHandlerAction : java.lang.Object, PrivilegedAction
	{
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private StreamHandler handler;
		
		[LineNumberTable((ushort) 450), MethodImpl(MethodImplOptions.NoInlining)]
		internal RemoveRootHandlerAction(StreamHandler handler)
		{
			this.handler = handler;
		}

		/// <summary>
		/// Detaches the handler from the root logger. In java.util.logging, removing a handler that
		/// was never added has no effect.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 82, 112 }), MethodImpl(MethodImplOptions.NoInlining)]
		public object run()
		{
			OracleLog.rootLogger.removeHandler(handler);
			return null;
		}
	}

	[InnerClass(null, Modifiers.Static), SourceFile("OracleLog.java"), Modifiers(Modifiers.Synchronized)]
	internal sealed class AddRootHandlerAction : java.lang.Object, PrivilegedAction
	{
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private StreamHandler handler;
		
		[LineNumberTable((ushort) 463), MethodImpl(MethodImplOptions.NoInlining)]
		internal AddRootHandlerAction(StreamHandler handler)
		{
			this.handler = handler;
		}

		/// <summary>
		/// A Handler at FINEST passes on every record it receives, so for the Handler from
		/// OracleLog.dwx only logger levels decide what gets through. That level is set before the
		/// given handler joins the root logger.
		/// </summary>
		[LineNumberTable(new byte[] { 161, 95, 111, 112 }), MethodImpl(MethodImplOptions.NoInlining)]
		public object run()
		{
            ((Handler) OracleLog.dwx()).setLevel(Level.FINEST);
            OracleLog.rootLogger.addHandler(handler);
            return null;
		}
	}

	[Modifiers(Modifiers.Synchronized), InnerClass(null, Modifiers.Static), SourceFile("OracleLog.java")]
	internal sealed class SetRootLevelAction : java.lang.Object, PrivilegedAction
	{
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private Level level;
		
		[LineNumberTable((ushort) 662), MethodImpl(MethodImplOptions.NoInlining)]
		internal SetRootLevelAction(Level level)
		{
			this.level = level;
		}

		/// <summary>
		/// In java.util.logging, child loggers without a level of their own inherit this root
		/// level.
		/// </summary>
		[LineNumberTable(new byte[] { 162, 38, 112 }), MethodImpl(MethodImplOptions.NoInlining)]
		public object run()
		{
			OracleLog.rootLogger.setLevel(level);
			return null;
		}
	}

	[InnerClass(null, Modifiers.Static), SourceFile("OracleLog.java"), Modifiers(Modifiers.Synchronized)]
	internal sealed class SetLoggerLevelsAction : java.lang.Object, PrivilegedAction
	{
		/// <summary>
		/// Bit mask that chooses, for each component logger, between enabledLevel and
		/// disabledLevel.
		/// </summary>
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private int flags;
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private Level enabledLevel;
		[Modifiers(Modifiers.Private | Modifiers.Final)]
		private Level disabledLevel;
		
		[LineNumberTable((ushort) 672), MethodImpl(MethodImplOptions.NoInlining)]
		internal SetLoggerLevelsAction(int flags, Level enabledLevel, Level disabledLevel)
		{
			this.flags = flags;
			this.enabledLevel = enabledLevel;
			this.disabledLevel = disabledLevel;
		}

		/// <summary>
		/// Each tested bit controls one logger: a set bit gives enabledLevel and a clear bit gives
		/// disabledLevel. For example, flags 5 sets bits 1 and 4, so driverLogger and
		/// conversionLogger get enabledLevel and the other nine get disabledLevel.
		/// </summary>
		[LineNumberTable(new byte[] { 162, 48, 159, 3, 159, 3, 159, 3, 159, 4, 159, 4, 159, 4, 159, 7, 159, 7, 159, 7, 159, 7, 159, 7 }), MethodImpl(MethodImplOptions.NoInlining)]
		public object run()
		{
			OracleLog.driverLogger.setLevel((this.flags & 1) == 0?disabledLevel:enabledLevel);
			OracleLog.poolLogger.setLevel((this.flags & 2) == 0?disabledLevel:enabledLevel);
			OracleLog.conversionLogger.setLevel((this.flags & 4) == 0?disabledLevel:enabledLevel);
			OracleLog.adtLogger.setLevel((this.flags & 16) == 0?disabledLevel:enabledLevel);
			OracleLog.thinLogger.setLevel((this.flags & 32) == 0?disabledLevel:enabledLevel);
			OracleLog.datumLogger.setLevel((this.flags & 64) == 0?disabledLevel:enabledLevel);
			OracleLog.kprbLogger.setLevel((this.flags & 128) == 0?disabledLevel:enabledLevel);
			OracleLog.xaLogger.setLevel((this.flags & 256) == 0?disabledLevel:enabledLevel);
			OracleLog.sqljLogger.setLevel((this.flags & 512) == 0?disabledLevel:enabledLevel);
			OracleLog.ociLogger.setLevel((this.flags & 1024) == 0?disabledLevel:enabledLevel);
			OracleLog.jpubLogger.setLevel((this.flags & 2048) == 0?disabledLevel:enabledLevel);
			return null;
		}
	}
}
