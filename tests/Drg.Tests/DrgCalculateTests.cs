using System;
using MySql.Data.MySqlClient;
using Xunit;

namespace Drg.Tests
{
	/// <summary>
	/// Reference rows the tests group against, in the grouper's own database (drg4). The grouper
	/// loads its tables once per process, so every row is in place before the first grouping.
	/// </summary>
	public sealed class DrgRows : IDisposable
	{
		private const string Server = "Server=127.0.0.1;Port=3306;Database=drg4;Uid=eclaim;Pwd=eclaim;SslMode=None";

		// Principal F101 in MDC 20 (PDC 20A gives DC 2050); secondary E871 with CC row 1, whose
		// CCL in DC column 1 is 2, so the DRG is 2050 + level 2.
		private static readonly string[] Rows =
		{
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('F101','20','20A',0,'',0,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('E871','10','10C',1,'E871',1,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51dc (mdc,dc,dccol,drgx,cname) VALUES ('20','2050',1,0,'test DC')",
			"INSERT INTO drg_c51cclm (ccrow,ccl) VALUES (1,'2')",
			"INSERT INTO drg_c51drg (mdc,dc,drg,rw,wtlos,ot,mdf,drgname) VALUES ('20','2050','20502',1.5,6,12,0,'test DRG')",
			// Secondaries E872 and E873 with CCL 1 (row 2) and E874 with CCL 4 (row 3); Z510 as a
			// principal in MDC 17.
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('E872','10','10C',1,'E872',2,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('E873','10','10C',1,'E873',2,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('E874','10','10C',1,'E874',3,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51i10 (code,mdc,pdc,cc,maincc,ccrow,hiv_ax,trauma,sex,accpdx,ageduse,agemin,agemax,agedmin) VALUES ('Z510','17','17A',0,'',0,'','','B','Y','N',0,124,0)",
			"INSERT INTO drg_c51cclm (ccrow,ccl) VALUES (2,'1')",
			"INSERT INTO drg_c51cclm (ccrow,ccl) VALUES (3,'4')",
			"INSERT INTO drg_c51drg (mdc,dc,drg,rw,wtlos,ot,mdf,drgname) VALUES ('20','2050','20504',3,8,16,0,'test DRG 4')",
			// Procedure 9991 with extension levels up to 3, and PDC rows for its levels 2 and 1.
			"INSERT INTO drg_c51proc (code,orp,orptype,sex,site,procgr,pcpart,extlev,desc_,drguse,mayun) VALUES ('9991','O','1','B',NULL,1,0,3,'test procedure','Y','N')",
			"INSERT INTO drg_c51prpdc (code,mdc,pdc) VALUES ('9991>2','20','20X'),('9991>1','20','20Y')",
		};

		private static readonly string[] Cleanup =
		{
			"DELETE FROM drg_c51i10 WHERE code IN ('F101','E871','E872','E873','E874','Z510')",
			"DELETE FROM drg_c51dc WHERE dc = '2050'",
			"DELETE FROM drg_c51cclm WHERE ccrow IN (1,2,3)",
			"DELETE FROM drg_c51drg WHERE drg IN ('20502','20504')",
			"DELETE FROM drg_c51proc WHERE code = '9991'",
			"DELETE FROM drg_c51prpdc WHERE code IN ('9991>2','9991>1')",
		};

		public DrgRows()
		{
			Run(Cleanup);
			Run(Rows);
			// As clsDrgCaller sets them: the program's own database server, over MySQL.
			com.drg51.constant.Constant.MYSQL_URL = "jdbc:mysql://127.0.0.1:3306/drg4";
			com.drg51.constant.Constant.MYSQL_USER_NAME = "eclaim";
			com.drg51.constant.Constant.MYSQL_PASSWORD = "eclaim";
			com.drg51.constant.Constant.CURRENTDB = com.drg51.constant.Constant.MYSQL;
		}

		public void Dispose()
		{
			Run(Cleanup);
		}

		internal static void Run(string[] statements)
		{
			using (var connection = new MySqlConnection(Server))
			{
				connection.Open();
				foreach (string sql in statements)
				{
					using (var command = new MySqlCommand(sql, connection)) command.ExecuteNonQuery();
				}
			}
		}
	}

	public class DrgCalculateTests : IClassFixture<DrgRows>
	{
		private static java.util.Calendar Date(int year, int month, int day)
		{
			java.util.Calendar c = java.util.Calendar.getInstance();
			c.set(year, month - 1, day, 0, 0, 0);
			return c;
		}

		private static com.drg5.model.DRGM Group(string pdx, params string[] sdx)
		{
			return new com.drg51.drgcal.DRGCalculate().DRGCal(pdx, 1, 0, 0f, "1",
				Date(1980, 5, 10), Date(2024, 1, 1), Date(2024, 1, 16), "0930", "1000", sdx, new string[0], 0);
		}

		[Fact]
		public void ClaimGetsDrgWeightsMdcAndAgeFromTheRows()
		{
			com.drg5.model.DRGM result = Group("F101", "E871");

			Assert.Equal(0, result.getErr());
			Assert.Equal("20", result.getManPdx().getMdc());
			Assert.Equal("20502", result.getDrg());
			Assert.Equal(43f, result.getAge());
			Assert.Equal(15, result.getLos());
			Assert.Equal(1.5, result.getRw());
			// A 15-day stay is past the outlier threshold 12: 1.5 * (1 + 0.0481 * 3 / 6).
			Assert.Equal(1.536075, result.getAdjRw(), 6);
		}

		[Fact]
		public void PrincipalDiagnosisMissingFromI10GivesError2()
		{
			com.drg5.model.DRGM result = Group("Z999");

			Assert.Equal(2, result.getErr());
			Assert.Equal("26509", result.getDrg());
		}

		[Fact]
		public void HighestCclWeighsMostInThePccl()
		{
			// CCLs 4, 1, 1 in that order: 4 + e^-0.4 + e^-0.8 = 5.12 gives level 4.
			com.drg5.model.DRGM result = Group("F101", "E872", "E873", "E874");

			Assert.Equal("20504", result.getDrg());
		}

		[Fact]
		public void ChemotherapySessionWithoutSecondariesGivesError3()
		{
			com.drg5.model.DRGM result = Group("Z510");

			Assert.Equal(3, result.getErr());
			Assert.Equal("26519", result.getDrg());
		}

		[Fact]
		public void ProcedureLevelWithinExtlevReadsItsOwnPdcRows()
		{
			// Done twice, outside MDC 08: the rows of "9991>2" come first, then those of "9991>1".
			com.drg5.model.ManProcM[] procs = com.drg51.@delegate.BusinessDelegate.getInstance().getProcMDC(new[] { "9991>2" }, "20", "20A");

			Assert.Equal("20X:20Y", procs[0].getPdc());
		}
	}

	public class DrgTableLoadTests : IClassFixture<DrgRows>
	{
		[Theory]
		[InlineData("DCV")]
		[InlineData("DRG")]
		[InlineData("ADJRW")]
		[InlineData("PRPDC")]
		[InlineData("BMDC")]
		[InlineData("AX")]
		[InlineData("PROC")]
		[InlineData("DA")]
		public void TableThatCannotBeReadFailsItsLoad(string table)
		{
			com.drg51.dao.DRGDAOImpl dao = com.drg51.dao.DRGDAOImpl.getDRGDAOImpl();
			var loads = new System.Collections.Generic.Dictionary<string, Action>
			{
				{ "DCV", dao.initialC51DCV }, { "DRG", dao.initialC51DRG }, { "ADJRW", dao.initialC51ADJRW },
				{ "PRPDC", dao.initialC51PRPDC }, { "BMDC", dao.initialC51BMDC }, { "AX", dao.initialC51AX },
				{ "PROC", dao.initialC51PROC }, { "DA", dao.initialC51DA },
			};
			DrgRows.Run(new[] { "RENAME TABLE drg_c51" + table + " TO drg_c51" + table + "_off" });
			try
			{
				Assert.ThrowsAny<java.sql.SQLException>(loads[table]);
			}
			finally
			{
				DrgRows.Run(new[] { "RENAME TABLE drg_c51" + table + "_off TO drg_c51" + table });
			}
		}
	}
}
