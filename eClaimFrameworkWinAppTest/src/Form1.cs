/*
 * Runs database checks on a background worker and shows each check's pass or fail result as a
 * colored grid row. Load reads connection settings from an XML file into static fields of
 * clsDataAccess and gives dt its three columns. Shown then binds dt to the grid and starts the
 * worker, whose Process queries through ClsBusiness and hands each result row to AddRow.
 * CellFormatting colors each row from its Result value. Load must run before Shown, because rows
 * can only be added once the columns exist.
 */
using System;
using System.Xml;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace _eClaim.Framework.WinApp.Test
{
	public partial class Form1 : Form
	{
		
		public Form1()
		{
			Load += this.Form1_Load;
			Shown += this.Form1_Shown;
			// dt must exist before Load runs, since Load adds its columns and Shown binds it.
			dt = new DataTable();
			InitializeComponent();
		}
		
		private DataTable dt;

		private void Form1_Load(object sender, EventArgs e)
		{
			string cfgPath = Application.StartupPath + @"\Config\ConfigDB.xml";
			string dbPath = Application.StartupPath + @"\Datas\eClaim2008.mdb";
			
			XmlDocument xmlDoc = new XmlDocument();
			xmlDoc.Load(cfgPath);
			
			XmlNodeList dbmsNode = xmlDoc.SelectNodes("/Configuration/Configurations/DBMS");
			
			// Settings are read by child position, not by element name: children 1 to 5 give type,
			// server, user name, password and port. Reordering the XML children shifts every
			// value.
			_eClaim.Framework.DataAccess.clsDataAccess.Lc_DataAcc.TypeDB = dbmsNode[0].ChildNodes[1].InnerText;
			
			_eClaim.Framework.DataAccess.clsDataAccess.G_DBIPServer = dbmsNode[0].ChildNodes[2].InnerText;
			_eClaim.Framework.DataAccess.clsDataAccess.G_DBUserName = dbmsNode[0].ChildNodes[3].InnerText;
			_eClaim.Framework.DataAccess.clsDataAccess.G_DBPassword = dbmsNode[0].ChildNodes[4].InnerText;
			_eClaim.Framework.DataAccess.clsDataAccess.G_DBPortServer = dbmsNode[0].ChildNodes[5].InnerText;
			// The database path comes from the startup folder, not from the config file.
			_eClaim.Framework.DataAccess.clsDataAccess.G_DBPathName = dbPath;
			
			// INIT DataGridView
			DataColumn dateColumn = new DataColumn("Date");
			DataColumn descColumn = new DataColumn("Desc");
			DataColumn resultColumn = new DataColumn("Result");
			
			// Column order must match the object arrays passed to AddRow: date, description,
			// result.
			dt.Columns.AddRange(new DataColumn[] {dateColumn, descColumn, resultColumn});
		}

		private void Form1_Shown(object sender, EventArgs e)
		{
			dgvMain.DataSource = dt;
			// Process adds rows to dt through the UI thread while dt is already bound to the grid.
			// The grid is bound first so that each result row shows up as it is added.
			bgwProcess.RunWorkerAsync();
		}
		
		private void dgvMain_CellFormatting(object sender, DataGridViewCellFormattingEventArgs e)
		{
			
			// RowIndex >= 0 excludes the header row. The color is set on the whole row's
			// DefaultCellStyle, so one Result cell colors every cell in that row.
			if (e.RowIndex >= 0 & e.ColumnIndex == this.dgvMain.Columns["Result"].Index)
			{
				if (e.Value != null)
				{
					// Uses Visual Basic comparison rules against true. A stored true gives
					// PaleGreen, and any other non-null value gives Tomato.
					if (Operators.ConditionalCompareObjectEqual(e.Value, true, false))
					{
						this.dgvMain.Rows[e.RowIndex].DefaultCellStyle.BackColor = System.Drawing.Color.PaleGreen;
					}
					else
					{
						this.dgvMain.Rows[e.RowIndex].DefaultCellStyle.BackColor = System.Drawing.Color.Tomato;
					}
				}
			}
			
		}
		private void bgwProcess_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
		{
			Process();
		}
		private void Process()
		{
			string description;
			bool passed = true;
			
			// ################## TEST 1
			description = "ยกเลิกรหัสโครงการพิเศษ ('DMISOH','SPV001','Q35670','Z46300')";
			// Passes only when the query returns zero rows, meaning none of the four codes remain.
			passed = _eClaim.Framework.Business.ClsBusiness.Lc_Business.ExecuteQuery("select * from l_projectcode where code in ('DMISOH','SPV001','Q35670','Z46300')").Rows.Count == 0;
			AddRow(new object[] {"30/07/2012", description, passed});
			
			// ################## TEST 2
			passed = true;
			description = "ปรับราคา specialdiag หัตถการหัวใจ";
			
			DataTable dtSP = _eClaim.Framework.Business.ClsBusiness.Lc_Business.ExecuteQuery("select * from l_specialdiag where code in ('71440','71441','71442','71451','71452','71460','71461','71570')");
			// passed stays true when a code has no row or isn't matched by any case. A row fails
			// only when its cost differs, so an empty result still passes.
			foreach (DataRow dr in dtSP.Rows)
			{
				switch (dr["code"].ToString())
				{
					case "71440":
						// Compares costs for exact equality as doubles. A cost of 78000 on code
						// 71441 keeps passed true, while 77000 sets it false, and &= keeps it
						// false for the rest of the loop.
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 15000;
						break;
					case "71441":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 78000;
						break;
					case "71442":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 85000;
						break;
					case "71451":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 65000;
						break;
					case "71452":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 65000;
						break;
					case "71460":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 33000;
						break;
					case "71461":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 57000;
						break;
					case "71570":
						passed &= _eClaim.Framework.Common.clsFunction.CastDbl(dr["cost"]) == 6500;
						break;
				}
			}
			
			AddRow(new object[] {"test1", description, passed});
			
			
		}
		/// <summary>
		/// Adds a result row to dt on the UI thread, which owns the grid dt is bound to.
		/// </summary>
		private void AddRow(object[] row)
		{
			// Invoke blocks the worker until the UI thread has added the row, so rows appear in
			// the order Process adds them.
			if (InvokeRequired)
				Invoke(new Action<object[]>(AddRow), new object[] {row});
			else
				dt.Rows.Add(row);
		}
		/// <summary>
		/// The Button1 property setter attaches this handler to the button's Click event.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			MessageBox.Show("test");
		}
	}
}
