/*
 * Turns a scroll type and concurrency pair into a small code, which is the row index in
 * allRsetTypes, and answers questions about that code. createScrollResultSet uses the code to wrap
 * a base result set in scrollable, sensitive and updatable layers. Each layer gets the same pair,
 * read back from the table. The two-argument overloads of needIdentifier, needCache and
 * supportRefreshRow first resolve the code through getRsetTypeCode, so a pair that is not in the
 * table raises an SQLException there. The static constructor fills the table before any lookup can
 * run.
 */
using System;
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using IKVM.Runtime;
using java.io;
using java.lang;
using java.sql;
using oracle.jdbc;
using oracle.jdbc.driver;

namespace oracle.jdbc.driver
{
	[Modifiers(Modifiers.Synchronized)]
	internal sealed class ResultSetUtil : java.lang.Object
	{
		[LineNumberTable(new byte[]
		{
			159,
			167,
			255,
			160,
			83,
			160,
			208
		})]
		static ResultSetUtil()
		{
			// The row index is the code: column 0 holds the scroll type and column 1 the
			// concurrency. Row 0 is a pair of zeros, so only the pair (0, 0) maps to code 0, and
			// createScrollResultSet rejects that code.
			int[][] array = new int[7][];
			int[] obj = new int[]
			{
				0,
				0
			};
			array[0] = obj;
			obj = new int[2];
			obj[0] = 1003;
			obj[1] = 1007;
			array[1] = obj;
			obj = new int[2];
			obj[0] = 1003;
			obj[1] = 1008;
			array[2] = obj;
			obj = new int[2];
			obj[0] = 1004;
			obj[1] = 1007;
			array[3] = obj;
			obj = new int[2];
			obj[0] = 1004;
			obj[1] = 1008;
			array[4] = obj;
			obj = new int[2];
			obj[0] = 1005;
			obj[1] = 1007;
			array[5] = obj;
			obj = new int[2];
			obj[0] = 1005;
			obj[1] = 1008;
			array[6] = obj;
			ResultSetUtil.allRsetTypes = array;
			string copyright_2004_Oracle_All_Rights_Reserved_ = (string)null;
			ResultSetUtil._Copyright_2004_Oracle_All_Rights_Reserved_ = copyright_2004_Oracle_All_Rights_Reserved_;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			14,
			223,
			6,
			162,
			251,
			70,
			251,
			70,
			217,
			214,
			251,
			70,
			217,
			214,
			168
		})]
		internal static OracleResultSet createScrollResultSet(ScrollRsetStatement statement, OracleResultSet result, int rsetType)
		{
			// Codes 4 and 6 stack two layers. The scrollable or sensitive wrapper is built first
			// and then passed as the inner set of an UpdatableResultSet. For example,
			// getRsetTypeCode(1004, 1008) gives 4, which yields an updatable wrapper around a
			// ScrollableResultSet.
			switch (rsetType)
			{
			case 1:
				// Code 1 needs no wrapper, so the caller's set is returned unchanged.
				return result;
			case 2:
				// The casts require result to be an OracleResultSetImpl for every code except 1.
				return new UpdatableResultSet(statement, (OracleResultSetImpl)(object)result, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
			case 3:
				return new ScrollableResultSet(statement, (OracleResultSetImpl)(object)result, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
			case 4:
			{
				ScrollableResultSet scrollable = new ScrollableResultSet(statement, (OracleResultSetImpl)(object)result, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
				return new UpdatableResultSet(statement, scrollable, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
			}
			case 5:
				return new SensitiveScrollableResultSet(statement, (OracleResultSetImpl)(object)result, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
			case 6:
			{
				SensitiveScrollableResultSet sensitive = new SensitiveScrollableResultSet(statement, (OracleResultSetImpl)(object)result, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
				return new UpdatableResultSet(statement, (ScrollableResultSet)sensitive, ResultSetUtil.getScrollType(rsetType), ResultSetUtil.getUpdateConcurrency(rsetType));
			}
			default:
				// Code 0 and any value outside 1 to 6 end here with error 23; the null return is
				// reached only if that call returns.
				DatabaseError.throwSqlException(23, (object)null);
				return null;
			}
		}

		[LineNumberTable((ushort)18), MethodImpl(MethodImplOptions.NoInlining)]
		internal ResultSetUtil()
		{
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable(new byte[]
		{
			97,
			139,
			248,
			71,
			226,
			55,
			230,
			77,
			135
		})]
		internal static int getRsetTypeCode(int scrollType, int updatableType)
		{
			// This is a linear search over the seven rows, and the first row whose two columns
			// both match gives the code.
			for (int i = 0; i < ResultSetUtil.allRsetTypes.Length; i++)
			{
				if (ResultSetUtil.allRsetTypes[i][0] == scrollType && ResultSetUtil.allRsetTypes[i][1] == updatableType)
				{
					return i;
				}
			}
			// No row matched the pair, so error 68 is raised; the 0 below is returned only if that
			// call returns.
			DatabaseError.throwSqlException(68);
			return 0;
		}

		[LineNumberTable((ushort)121)]
		internal static int getScrollType(int rsetType)
		{
			// There is no range check here, so a code outside 0 to 6 fails on the array index.
			return ResultSetUtil.allRsetTypes[rsetType][0];
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal static bool needIdentifier(int rsetType)
		{
			// Only codes 1 and 3 skip the identifier; every other code, including 0, returns true.
			return rsetType != 1 && rsetType != 3;
		}

		[LineNumberTable((ushort)133)]
		internal static int getUpdateConcurrency(int rsetType)
		{
			return ResultSetUtil.allRsetTypes[rsetType][1];
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable((ushort)185)]
		internal static bool needIdentifier(int scrollType, int updatableType)
		{
			// Resolving the pair first means an unknown pair throws instead of returning false.
			return ResultSetUtil.needIdentifier(ResultSetUtil.getRsetTypeCode(scrollType, updatableType));
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal static bool needCache(int rsetType)
		{
			// Codes 3 through 6 need a cache; these are the rows whose scroll type differs from
			// the one in rows 1 and 2.
			return rsetType >= 3;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable((ushort)207)]
		internal static bool needCache(int scrollType, int updatableType)
		{
			return ResultSetUtil.needCache(ResultSetUtil.getRsetTypeCode(scrollType, updatableType));
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		})]
		internal static bool supportRefreshRow(int rsetType)
		{
			// Codes 4 through 6 support refreshing a row, so code 3 caches rows but cannot refresh
			// them.
			return rsetType >= 4;
		}

		[Throws(new string[]
		{
			"java.sql.SQLException"
		}), MethodImpl(MethodImplOptions.NoInlining), LineNumberTable((ushort)228)]
		internal static bool supportRefreshRow(int scrollType, int updatableType)
		{
			return ResultSetUtil.supportRefreshRow(ResultSetUtil.getRsetTypeCode(scrollType, updatableType));
		}

		/// <summary>
		/// This table is indexed by the code from getRsetTypeCode, and its layout is set in the
		/// static constructor.
		/// </summary>
		[Modifiers(Modifiers.Static | Modifiers.Final)]
		internal static int[][] allRsetTypes;

		[Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final)]
		private static string _Copyright_2004_Oracle_All_Rights_Reserved_;

		public const bool TRACE = false;

		public const bool PRIVATE_TRACE = false;

		public const string BUILD_DATE = "Sat_Feb__2_11:39:37_PST_2008";

		[MethodImpl(MethodImplOptions.NoInlining), SpecialName]
		public static void dwr()
		{
		}
	}
}
