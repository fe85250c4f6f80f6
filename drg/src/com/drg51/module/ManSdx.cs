/*
 * Cleans the record's secondary diagnoses and attaches their lookup data. Entries the delegate
 * rejects count as invalid. Accepted ones are uppercased, and copies of the principal diagnosis or
 * of an earlier entry are nulled and counted as duplicates. Remaining codes are checked against
 * the looked-up age and sex limits and nulled when they fail, and any invalid or duplicate entry
 * raises one combined warning. Survivors are compacted into a new array, looked up with the
 * principal diagnosis's MDC and PDC, and paired with a same-length array of false used flags.
 */
using System;
using java.util;
using com.drg5.model;

namespace com.drg51.module
{
	public class ManSdx : object, MasterModule
	{
		private static DRGM innerProcess(DRGM drgM)
		{
			com.drg51.@delegate.BusinessDelegate businessDelegate = com.drg51.@delegate.BusinessDelegate.getInstance();
			// A null array leaves the record, including its ManSdx fields, untouched.
			if (drgM.getSdxArray() != null)
			{
				ArrayList sdxList = new ArrayList();
				sbyte duplicateCount = 0;
				sbyte invalidCount = 0;
				for (int index = 0; index < drgM.getSdxArray().Length; index++)
				{
					if (drgM.getSdxArray()[index] != null && businessDelegate.isC50I10(drgM.getSdxArray()[index].ToUpper().Trim()))
					{
						drgM.setSdxArrayToUpperCase((short)index);
						if (com.drg5.model.util.Condition.isEquals(drgM.getSdxArray()[index], drgM.getPdx()))
						{
							drgM.setSdxArrayNullByIndex((short)index);
							duplicateCount = (sbyte)(duplicateCount + 1);
						}
						for (int other = index + 1; other < drgM.getSdxArray().Length; other++)
						{
							// Once the current entry has been nulled as a copy of the principal
							// diagnosis, this inner pass does nothing; later copies are caught
							// when their own index is reached.
							if (drgM.getSdxArray()[index] != null && drgM.getSdxArray()[other] != null && drgM.getSdxArray()[other] != "")
							{
								if (com.drg5.model.util.Condition.isEquals(drgM.getSdxArray()[index], drgM.getSdxArray()[other]) || com.drg5.model.util.Condition.isEquals(drgM.getSdxArray()[other], drgM.getPdx()))
								{
									drgM.setSdxArrayNullByIndex((short)other);
									duplicateCount = (sbyte)(duplicateCount + 1);
								}
							}
						}
						if (!com.drg5.model.util.Condition.isEmpty(drgM.getSdxArray()[index]))
						{
							ManSdxM manSdxM = businessDelegate.getManSdxM(drgM.getSdxArray()[index]);
							// A first character in the forbidden range is only counted toward the
							// combined warning; the entry itself is kept.
							for (int i = (int)com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR[0]; i <= (int)com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR[com.drg5.model.constant.Constant.ICD10_FORBIDDEN_CHAR.Length - 1]; i++)
							{
								if (drgM.getSdxArray()[index][0] == (char)i)
								{
									invalidCount = (sbyte)(invalidCount + 1);
									break;
								}
							}
							if (manSdxM.getAgedUse() == 'Y')
							{
								// With age-in-days limits, the entry is removed for a patient aged
								// 0 below the days minimum, or for any patient above the year
								// maximum.
								if ((drgM.getAge() == 0f && drgM.getAgeDay() < manSdxM.getAgedMin()) || drgM.getAge() > manSdxM.getAgeMax())
								{
									drgM.setWarn(2);
									drgM.setSdxArrayNullByIndex((short)index);
								}
							}
							else if (manSdxM.getAgedUse() == 'N')
							{
								if (drgM.getDob() == null)
								{
									if (drgM.getAge() < manSdxM.getAgeMin() || drgM.getAge() > manSdxM.getAgeMax())
									{
										drgM.setWarn(2);
										drgM.setSdxArrayNullByIndex((short)index);
									}
								}
								else if (drgM.getDob() != null && drgM.getDateAdm() != null)
								{
									java.util.Calendar birth = java.util.Calendar.getInstance();
									java.util.Calendar admission = java.util.Calendar.getInstance();
									birth.setTime(drgM.getDob());
									admission.setTime(drgM.getDateAdm());
									// A birth year after the admission year only raises warning 2
									// and does not remove the entry. The age-range check still
									// runs afterwards.
									if (birth.get(java.util.Calendar.YEAR) > admission.get(java.util.Calendar.YEAR))
									{
										drgM.setWarn(2);
									}
									if (drgM.getAge() < manSdxM.getAgeMin() || drgM.getAge() > manSdxM.getAgeMax())
									{
										drgM.setWarn(2);
										drgM.setSdxArrayNullByIndex((short)index);
									}
								}
							}
							// The sex check runs even after an age failure, so the same entry can
							// be nulled and warned twice.
							if (!com.drg5.model.util.Condition.isValidSex2(manSdxM.getSex(), (sbyte)drgM.getSex()))
							{
								drgM.setWarn(com.drg51.constant.Constant.W_INVALID_SDX_SEX);
								drgM.setSdxArrayNullByIndex((short)index);
							}
						}
					}
					else
					{
						invalidCount = (sbyte)(invalidCount + 1);
					}
				}
				// Invalid and duplicate entries share this single warning; their counts are not
				// stored on the record.
				if (invalidCount > 0 || duplicateCount > 0)
				{
					drgM.setWarn(com.drg51.constant.Constant.W_INVALID_SDX);
				}
				int emptyCount = 0;
				for (int j = 0; j < drgM.getSdxArray().Length; j++)
				{
					if (drgM.getSdxArray()[j] != null && drgM.getSdxArray()[j] != "")
					{
						// The size is checked before adding, so at most 13 diagnoses are kept and
						// later ones are dropped.
						if (sdxList.size() <= 12)
						{
							sdxList.add(drgM.getSdxArray()[j]);
						}
					}
					else
					{
						emptyCount++;
					}
				}
				// When every entry is null or empty, the array becomes null instead of empty,
				// which leads to the ManSdx fields being cleared below.
				if (emptyCount == drgM.getSdxArray().Length)
				{
					drgM.setSdxArray(null);
				}
				else
				{
					string[] sdxArray = new string[sdxList.size()];
					sdxList.toArray(sdxArray);
					drgM.setSdxArray(sdxArray);
				}
				if (drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
				{
					drgM.setManSdx((ManDxM[])businessDelegate.getSdxMDC(drgM.getSdxArray(), drgM.getManPdx().getMdc(), drgM.getManPdx().getPdc()));
					// One used flag per looked-up entry; a new bool array starts with every flag
					// false.
					drgM.setManSdxUsed(new bool[drgM.getManSdx().Length]);
				}
				else
				{
					drgM.setManSdx(null);
					drgM.setManSdxUsed(null);
				}
			}
			return drgM;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManSdx.innerProcess(drgM);
		}
	}
}
