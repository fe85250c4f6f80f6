/*
 * Validates the record's principal diagnosis and either marks the record as rejected or keeps its
 * looked-up diagnosis data. Rejection happens on an empty code, a code the delegate does not
 * accept, a first character inside the forbidden range, a code flagged as unacceptable, or an age
 * or sex outside the looked-up limits. Each rejection sets a DRG value, an error code and the
 * next-record flag. The looked-up ManPdxM is written back only while that flag is clear, and
 * ManProc and ManSdx later read its MDC and PDC from the record.
 */
using com.drg5.model;

namespace com.drg51.module
{
	public class ManPdx : object, MasterModule
	{
		private static DRGM innerProcess(DRGM drgM)
		{
			if (com.drg5.model.util.Condition.isEmpty(drgM.getPdx()))
			{
				drgM.setDrg("26509");
				drgM.setErr(com.drg51.constant.Constant.E_NO_PDX);
				drgM.setNextRecord(true);
			}
			else
			{
				com.drg51.@delegate.BusinessDelegate businessDelegate = com.drg51.@delegate.BusinessDelegate.getInstance();
				// getPdxMDC returns the record with the lookup result available through getManPdx;
				// a null result is treated as an invalid diagnosis below.
				drgM = businessDelegate.getPdxMDC(drgM);
				ManPdxM manPdxM = (ManPdxM)drgM.getManPdx();
				if (manPdxM == null || !businessDelegate.isC50I10(manPdxM.getCode()))
				{
					drgM.setDrg("26509");
					drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX);
					drgM.setNextRecord(true);
				}
				else
				{
					int forbiddenChar = 0;
					// ICD10_FORBIDDEN_CHAR is used as an inclusive range from its first to its
					// last element. Any first character between those two counts as forbidden,
					// whether or not it is listed in the array.
					for (int i = (int)com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR[0]; i <= (int)com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR[com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR.Length - 1]; i++)
					{
						if (manPdxM.getCode()[0] == (char)i)
						{
							forbiddenChar = 1;
							break;
						}
					}
					// No else follows this check, so the acceptance and age checks below still run
					// and can overwrite the DRG and error set here.
					if (forbiddenChar != 0)
					{
						drgM.setDrg("26509");
						drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX);
						drgM.setNextRecord(true);
					}
					if (manPdxM.getAccPdx() == 'N')
					{
						drgM.setDrg("26519");
						drgM.setErr(com.drg51.constant.Constant.E_UNACCEPT_PDX);
						drgM.setNextRecord(true);
					}
					else if (manPdxM.getAccPdx() == 'Y')
					{
						if (manPdxM.getAgedUse() == 'Y')
						{
							// With age-in-days limits, only patients younger than one year are
							// checked, against the days minimum; older patients pass this test.
							if (drgM.getAge() < 1f && drgM.getAgeDay() < manPdxM.getAgedMin())
							{
								drgM.setDrg("26509");
								drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX_AGE);
								drgM.setNextRecord(true);
							}
						}
						else if (manPdxM.getAgedUse() == 'N')
						{
							// Without a date of birth, only the age range is checked and sex is
							// not validated.
							if (drgM.getDob() == null)
							{
								if (drgM.getAge() < manPdxM.getAgeMin() || drgM.getAge() > manPdxM.getAgeMax())
								{
									drgM.setDrg("26509");
									drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX_AGE);
									drgM.setNextRecord(true);
								}
							}
							else if (drgM.getDob() != null && drgM.getDateAdm() != null)
							{
								if (drgM.getDob().getTime() > drgM.getDateAdm().getTime())
								{
									drgM.setDrg("26509");
									drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX_AGE);
									drgM.setNextRecord(true);
								}
								else if (drgM.getAge() < manPdxM.getAgeMin() || drgM.getAge() > manPdxM.getAgeMax())
								{
									drgM.setDrg("26509");
									drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX_AGE);
									drgM.setNextRecord(true);
								}
								else if ('B' == manPdxM.getSex() && !com.drg5.model.util.Condition.isValidSex2(manPdxM.getSex(), (sbyte)drgM.getSex()))
								{
									drgM.setDrg("26509");
									drgM.setErr(com.drg51.constant.Constant.E_UNGROUP_SEX);
									drgM.setNextRecord(true);
								}
								else if (!com.drg5.model.util.Condition.isValidSex2(manPdxM.getSex(), (sbyte)drgM.getSex()))
								{
									drgM.setDrg("26509");
									drgM.setErr(com.drg51.constant.Constant.E_INVALID_PDX_SEX);
									drgM.setNextRecord(true);
								}
							}
						}
					}
				}
				// The flag may also have been set before this module ran, in which case the lookup
				// result is not stored.
				if (!drgM.isNextRecord())
				{
					drgM.setManPdx(manPdxM);
				}
			}
			return drgM;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManPdx.innerProcess(drgM);
		}
	}
}
