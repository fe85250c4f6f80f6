/*
 * Handles records whose principal diagnosis is Z510 or Z511. The first secondary diagnosis that
 * starts with C, or with one of the listed D prefixes, is exchanged with the principal, both as a
 * code and as a ManDxM object. If the principal is still Z510 or Z511 afterwards, or there are no
 * secondary codes, the record gets the unacceptable-PDX error, DC 2651, DRG 26519 and the
 * next-record flag. process forwards to innerProcess.
 */
using System;
using System.Runtime.CompilerServices;
using com.drg5.model;
using com.drg5.model.util;
using IKVM.Attributes;
using ikvm.@internal;
using java.lang;
using Object = java.lang.Object;

namespace com.drg51.module
{
	[global::IKVM.Attributes.Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class ManU2 : Object, MasterModule
	{
		[LineNumberTable(new byte[]
		{
			159,
			154,
			107,
			98,
			118,
			120,
			103,
			167,
			73,
			127,
			9,
			127,
			38,
			127,
			41,
			230,
			61,
			193,
			110,
			104,
			114,
			102,
			37,
			138,
			105,
			110,
			110,
			44,
			138,
			104,
			111,
			106,
			102,
			106,
			107,
			120,
			31,
			0,
			229,
			71,
			101,
			133,
			104,
			105,
			110,
			110,
			110,
			104,
			111,
			102,
			106,
			97,
			106,
			110,
			106,
			102,
			37,
			101,
			234,
			60,
			234,
			74,
			101,
			226,
			43,
			239,
			41,
			240,
			118,
			103,
			231,
			79,
			114,
			114,
			103,
			107,
			107,
			103,
			139,
			99,
			173,
			139
		})]
		[MethodImpl(MethodImplOptions.NoInlining)]
		private static DRGM innerProcess(DRGM drgM)
		{
			drgM.setDetails("3. U2 CHECKING\n");
			int pairsFound = 0;
			if (drgM != null && !Condition.isEmpty(drgM.getPdx()) && drgM.getSdxArray() != null && drgM.getSdxArray().Length > 0)
			{
				string[] sdxArray = drgM.getSdxArray();
				ManDxM[] manSdx = drgM.getManSdx();
				// Matched with startsWith on the trimmed code, so the prefix D05 also matches
				// D050.
				string[] neoplasmPrefixes = new string[]
				{
					"D00",
					"D01",
					"D02",
					"D03",
					"D04",
					"D05",
					"D06",
					"D07",
					"D08",
					"D09",
					"D37",
					"D38",
					"D39",
					"D40",
					"D41",
					"D42",
					"D43",
					"D44",
					"D45",
					"D46",
					"D47",
					"D48"
				};
				if (manSdx != null && manSdx.Length > 0)
				{
					// sdxArray and manSdx are used as parallel arrays. A swap writes both at index
					// i, so slot i of each must describe the same diagnosis.
					for (int i = 0; i < manSdx.Length; i++)
					{
						// Checked on every pass. Once a swap has made the principal a C or D code,
						// this is false, so later slots are left alone even though the inner break
						// only leaves the prefix loop.
						if (Condition.isEquals("Z510", drgM.getPdx()) || Condition.isEquals("Z511", drgM.getPdx()))
						{
							if (manSdx[i] != null && manSdx[i].getCode() != null && Condition.isEquals("C", global::java.lang.String.instancehelper_substring(global::java.lang.String.instancehelper_trim(manSdx[i].getCode()), 0, 1)))
							{
								string pdx = drgM.getPdx();
								ManDxM manPdx = drgM.getManPdx();
								drgM.setPdx(manSdx[i].getCode());
								drgM.setManPdx(manSdx[i]);
								sdxArray[i] = pdx;
								manSdx[i] = manPdx;
								// After the exchange manSdx[i] holds the old principal, so the
								// note reads the old principal, then the new one.
								drgM.setDetails(new StringBuilder().append("\tU2 pair: ").append(manSdx[i].getCode()).append("-").append(drgM.getManPdx().getCode()).append("\n").toString());
								pairsFound++;
								break;
							}
							for (int j = 0; j < neoplasmPrefixes.Length; j++)
							{
								if (manSdx[i] != null && manSdx[i].getCode() != null && global::java.lang.String.instancehelper_startsWith(global::java.lang.String.instancehelper_trim(manSdx[i].getCode()), neoplasmPrefixes[j]))
								{
									string pdx2 = drgM.getPdx();
									ManDxM manPdx2 = drgM.getManPdx();
									drgM.setPdx(manSdx[i].getCode());
									drgM.setManPdx(manSdx[i]);
									sdxArray[i] = pdx2;
									manSdx[i] = manPdx2;
									drgM.setDetails(new StringBuilder().append("\tU2 pair: ").append(manSdx[i].getCode()).append("-").append(drgM.getManPdx().getCode()).append("\n").toString());
									pairsFound++;
									break;
								}
							}
						}
					}
					drgM.setSdxArray(sdxArray);
					drgM.setManSdx(manSdx);
				}
				// The PDX can still be Z510 or Z511 here only when no slot matched, so both this
				// error path and the no-pair note below fire.
				if (Condition.isEquals("Z510", drgM.getPdx()) || Condition.isEquals("Z511", drgM.getPdx()))
				{
					drgM.setErr(com.drg51.constant.Constant.E_UNACCEPT_PDX);
					drgM.setDc("2651");
					drgM.setDrg("26519");
					drgM.setNextRecord(true);
					drgM.setDetails("\tNo U2 pair:PDX is Z510 or Z511 and SDX is null\n");
				}
				if (pairsFound == 0)
				{
					drgM.setDetails("\tNo U2 pair\n");
				}
			}
			else
			{
				// With no secondary codes, a Z510 or Z511 principal cannot be replaced, so it is
				// rejected the same way.
				if (Condition.isEquals("Z510", drgM.getPdx()) || Condition.isEquals("Z511", drgM.getPdx()))
				{
					drgM.setErr(com.drg51.constant.Constant.E_UNACCEPT_PDX);
					drgM.setDc("2651");
					drgM.setDrg("26519");
					drgM.setNextRecord(true);
					drgM.setDetails("\tNo U2 pair:PDX is Z510 or Z511 and SDX is null\n");
				}
				drgM.setDetails("\tNo U2 pair\n");
			}
			return drgM;
		}

		[LineNumberTable(113)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual DRGM process(DRGM drgM)
		{
			return ManU2.innerProcess(drgM);
		}

		[LineNumberTable(9)]
		[MethodImpl(MethodImplOptions.NoInlining)]
		public ManU2()
		{
		}
	}
}
