/*
 * Runs Form1's two data checks against a live database and reads back the Result of the first two
 * rows. Each run builds a fresh form, adds the columns Process fills to its private table, and
 * invokes Process. The test seeds l_projectcode and l_specialdiag so both checks pass, then breaks
 * the data so both fail.
 */
using System.Data;
using System.Reflection;
using _eClaim.Framework.DataAccess;
using Xunit;

namespace _eClaim.Framework.WinApp.Test.Tests
{
	public class Form1ChecksTests
	{
		private static void Sql(string text)
		{
			// Uses the shared command of clsDataAccess, so the connection settings must be set
			// before the first call.
			var cmd = clsDataAccess.Lc_DataAcc.getCommand();
			cmd.CommandText = text;
			cmd.ExecuteNonQuery();
		}

		// Runs Form1's two checks as its worker does and gives the Result of each row.
		private static object[] RunChecks()
		{
			using (var form = new Form1())
			{
				var flags = BindingFlags.Instance | BindingFlags.NonPublic;
				var dt = (DataTable)typeof(Form1).GetField("dt", flags).GetValue(form);
				// Columns created by name alone hold strings, which is why results compare to
				// "True" and "False".
				dt.Columns.AddRange(new[] { new DataColumn("Date"), new DataColumn("Desc"), new DataColumn("Result") });
				typeof(Form1).GetMethod("Process", flags).Invoke(form, null);
				return new object[] { dt.Rows[0]["Result"], dt.Rows[1]["Result"] };
			}
		}

		[Fact]
		public void EachCheckPassesOnGoodDataAndFailsWhenTheDataBreaksIt()
		{
			clsDataAccess.Lc_DataAcc.TypeDB = "4";
			clsDataAccess.G_DBIPServer = "127.0.0.1";
			clsDataAccess.G_DBPortServer = "3306";
			clsDataAccess.G_DBUserName = "eclaim";
			clsDataAccess.G_DBPassword = "eclaim";
			try
			{
				Sql("delete from l_projectcode where code in ('DMISOH','SPV001','Q35670','Z46300')");
				Sql("delete from l_specialdiag where code in ('71440','71441','71442','71451','71452','71460','71461','71570')");
				Sql("insert into l_specialdiag (code, cost) values ('71440', 15000), ('71570', 6500)");
				Assert.Equal(new object[] { "True", "True" }, RunChecks());

				Sql("insert into l_projectcode (code) values ('SPV001')");
				// With SPV001 present and 71570 raised from 6500 to 7000, both checks flip to
				// False.
				Sql("update l_specialdiag set cost = 7000 where code = '71570'");
				Assert.Equal(new object[] { "False", "False" }, RunChecks());
			}
			finally
			{
				// Runs even when an assertion fails, so reruns start without the seeded rows.
				Sql("delete from l_projectcode where code = 'SPV001'");
				Sql("delete from l_specialdiag where code in ('71440', '71570')");
			}
		}
	}
}
