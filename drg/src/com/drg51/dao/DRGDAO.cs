/*
 * DRGDAOImpl implements these lookups, reading codes from reference tables into model objects such
 * as ManPdxM and ManProcM.
 */
using com.drg5.model;

namespace com.drg51.dao
{
	/// <summary>
	/// The grouper's lookups on its reference tables, as BusinessDelegate calls them.
	/// </summary>
	public interface DRGDAO
	{
		ManPdxM PdxMdc(string pdx, byte sex);

		/// <summary>
		/// The implementation sets the stay's ManPdxM and returns the same DRGM, with ManPdxM null
		/// when the code has no row.
		/// </summary>
		DRGM PdxMdc(DRGM drgM);

		ManProcM[] ProcMdc(string[] proc, string mdc, string pdxPdc);

		ManProcM ProcMdc(string pcd, string mdc, string pdxPdc);

		ManSdxM[] SdxMdc(string[] sdx, string mdc, string pdc);

		double adjRw(string caseAdj, string dcType, double losOt);

		/// <summary>
		/// The implementation also tries the pair reversed; null means neither order matched.
		/// </summary>
		string findCombination(string code1, string code2);

		java.util.Vector getAllDRG();

		string[] getCCLMatrix();

		string getDcCol(string dc);

		bool inExclusionList(string mainCC, string pdx);

		bool isC51I10(string code);

		bool isProc(string code);

		string manDa(string pdx, string sdx);

		ManPdxM manPdx(string pdx);

		ManProcM manProc(string proc);

		ManSdxM manSdx(string sdx);

		DRGM readRw(DRGM drgM);
	}
}
