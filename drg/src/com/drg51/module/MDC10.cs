/*
 * Assigns a DC code, or a fallback DRG, to a DRGM record from its procedures, length of stay, age
 * and principal diagnosis, then hands records holding a DC to PCCL. initProc first collects the
 * procedures' ax codes into an MDC10D flag set. innerProcess then tries three stages in order: the
 * long-stay rule, the per-procedure pdc table and the principal-diagnosis table. Each later stage
 * runs only while the local hierarchy level is still 0. The same DRGM instance is changed and
 * returned.
 */
using System.Runtime.CompilerServices;
using IKVM.Attributes;
using java.lang;
using com.drg5.model;
using com.drg5.model.util;
namespace com.drg51.module
{
	[Implements(new string[] { "com.drg51.module.MasterModule" })]
	public class MDC10 : Object, MasterModule
	{
		// Sets the flag for each of the six ax codes that any procedure carries. Flags are only
		// ever set, never cleared, so the result is the union over all procedures plus any flags
		// already true on entry. A null or empty array leaves procFlags unchanged, and the same
		// object is returned.
		[LineNumberTable(new byte[]
		{
			22, 110, 135, 116, 104, 135, 116, 104, 135, 116,
			104, 135, 116, 104, 135, 116, 104, 135, 116, 104, 231, 40,
			237, 92
		}), MethodImpl(MethodImplOptions.NoInlining)]
		internal static MDC10D initProc(ManProcM[] manProc, MDC10D procFlags)
		{
			if (manProc != null && manProc.Length > 0)
			{
				for (int i = 0; i < manProc.Length; i++)
				{
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "10PBX") && !procFlags.isProcAx10PBX())
					{
						procFlags.setProcAx10PBX(true);
					}
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "99PBX") && !procFlags.isProcAx99PBX())
					{
						procFlags.setProcAx99PBX(true);
					}
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "99PCX") && !procFlags.isProcAx99PCX())
					{
						procFlags.setProcAx99PCX(true);
					}
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "99PDX") && !procFlags.isProcAx99PDX())
					{
						procFlags.setProcAx99PDX(true);
					}
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "99PEX") && !procFlags.isProcAx99PEX())
					{
						procFlags.setProcAx99PEX(true);
					}
					if (Condition.chkAxAndPdc(manProc[i].getAx(), "99PFX") && !procFlags.isProcAx99PFX())
					{
						procFlags.setProcAx99PFX(true);
					}
				}
			}
			return procFlags;
		}

		// hierarchy holds the level of the DC chosen so far, with 0 meaning none, and each stage
		// tests it, so the stages must run in this order.
		[LineNumberTable(new byte[]
		{
			55, 102, 98, 141, 104, 106, 104, 103, 107, 164,
			103, 107, 226, 69, 113, 103, 109, 37, 135, 106,
			107, 98, 133, 109, 37, 135, 109, 106, 107, 167,
			106, 107, 162, 101, 109, 37, 135, 106, 107, 130,
			101, 109, 37, 135, 106, 107, 130, 101, 109, 37,
			135, 106, 107, 130, 101, 109, 37, 135, 107, 107,
			131, 101, 109, 37, 135, 107, 107, 131, 101, 109,
			37, 135, 107, 107, 131, 101, 109, 37, 135, 104,
			107, 131, 130, 102, 105, 40, 134, 108, 232, 159,
			180, 242, 160, 80, 102, 119, 104, 144, 144, 107,
			37, 135, 109, 144, 144, 107, 37, 135, 112, 107,
			37, 135, 109, 107, 37, 135, 109, 107, 37, 135,
			141, 203, 117, 103, 137
		}), MethodImpl(MethodImplOptions.NoInlining)]
		private static DRGM innerProcess(DRGM drgM)
		{
			MDC10D procFlags = new MDC10D();
			int hierarchy = 0;
			procFlags = MDC10.initProc(drgM.getManProc(), procFlags);
			// A 99PDX procedure with a LOS of 21 or more decides the DC outright: 1011 when 99PCX
			// is also present, else 1012. hierarchy is still 0 here, so both inner tests pass, and
			// the nonzero level then skips the loop and the diagnosis table.
			if (procFlags.isProcAx99PDX() && drgM.getLos() >= 21)
			{
				if (procFlags.isProcAx99PCX())
				{
					if (hierarchy >= 1 || hierarchy == 0)
					{
						drgM.setDc("1011");
						hierarchy = 1;
					}
				}
				else if (hierarchy >= 2 || hierarchy == 0)
				{
					drgM.setDc("1012");
					hierarchy = 2;
				}
			}
			// In the named branches a match sets its DC only when no level is held or the held
			// level is equal or larger, so smaller levels win. For example, 10PA (level 7)
			// followed by 10PC at age 65 gives level 4 and DC 1003, and the reverse order also
			// keeps 1003.
			if (drgM.getManProc() != null && hierarchy == 0)
			{
				for (int i = 0; i < drgM.getManProc().Length; i++)
				{
					if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PB"))
					{
						// A lower nonzero level can only come from calProc26 in this loop.
						// Otherwise 1001 is set and break ends the scan, so later procedures are
						// never examined.
						if (hierarchy < 3 && hierarchy != 0)
						{
							continue;
						}
						drgM.setDc("1001");
						hierarchy = 3;
						break;
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PC"))
					{
						// The test is strictly over 59, so age 59 gets 1004.
						if (drgM.getAge() > 59f)
						{
							if (hierarchy >= 4 || hierarchy == 0)
							{
								drgM.setDc("1003");
								hierarchy = 4;
							}
						}
						else if (hierarchy >= 5 || hierarchy == 0)
						{
							drgM.setDc("1004");
							hierarchy = 5;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PE"))
					{
						if (hierarchy >= 6 || hierarchy == 0)
						{
							drgM.setDc("1005");
							hierarchy = 6;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PA"))
					{
						if (hierarchy >= 7 || hierarchy == 0)
						{
							drgM.setDc("1002");
							hierarchy = 7;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PF"))
					{
						if (hierarchy >= 8 || hierarchy == 0)
						{
							drgM.setDc("1007");
							hierarchy = 8;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PD"))
					{
						if (hierarchy >= 9 || hierarchy == 0)
						{
							drgM.setDc("1006");
							hierarchy = 9;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PG"))
					{
						if (hierarchy >= 10 || hierarchy == 0)
						{
							drgM.setDc("1008");
							hierarchy = 10;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PJ"))
					{
						if (hierarchy >= 11 || hierarchy == 0)
						{
							drgM.setDc("1010");
							hierarchy = 11;
						}
					}
					else if (Condition.chkAxAndPdc(drgM.getManProc()[i].getPdc(), "10PH"))
					{
						if (hierarchy >= 12 || hierarchy == 0)
						{
							drgM.setDc("1009");
							hierarchy = 12;
						}
					}
					else
					{
						// Unlisted pdc codes go to calProc26 with the current level, the constant
						// 12 and the current DC. The returned DC and level replace both, with the
						// level narrowed to sbyte.
						Result26 result = Condition.calProc26(drgM.getManProc()[i], (byte)hierarchy, 12, drgM.getDc());
						drgM.setDc(result.getCurDC());
						hierarchy = (sbyte)result.getCurHierar();
					}
				}
			}
			// The principal diagnosis pdc is compared, ignoring case, only when no procedure rule
			// assigned a level. 10A splits on the 10PBX flag and 10B on age over 17. Any other pdc
			// sets DRG 26509 rather than a DC.
			if (hierarchy == 0)
			{
				if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10A"))
				{
					if (procFlags.isProcAx10PBX())
					{
						drgM.setDc("1057");
					}
					else
					{
						drgM.setDc("1050");
					}
				}
				else if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10B"))
				{
					if (drgM.getAge() > 17f)
					{
						drgM.setDc("1051");
					}
					else
					{
						drgM.setDc("1052");
					}
				}
				else if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10C"))
				{
					drgM.setDc("1053");
				}
				else if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10D"))
				{
					drgM.setDc("1054");
				}
				else if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10E"))
				{
					drgM.setDc("1055");
				}
				else if (String.instancehelper_equalsIgnoreCase(drgM.getManPdx().getPdc(), "10F"))
				{
					drgM.setDc("1056");
				}
				else
				{
					drgM.setDrg("26509");
				}
			}
			// PCCL runs only when a DC is now held and isNextRecord is false.
			if (!Condition.isEmpty(drgM.getDc()) && !drgM.isNextRecord())
			{
				PCCL pccl = new PCCL();
				((MasterModule)pccl).process(drgM);
			}
			return drgM;
		}

		[LineNumberTable(69), MethodImpl(MethodImplOptions.NoInlining)]
		public MDC10()
		{
		}

		[LineNumberTable(244), MethodImpl(MethodImplOptions.NoInlining)]
		public virtual DRGM process(DRGM drgM)
		{
			// Delegates to the static innerProcess, which changes and returns the same argument.
			return MDC10.innerProcess(drgM);
		}
	}

	/// <summary>
	/// Holds six presence flags, one per ax code tested in initProc, all false on construction.
	/// innerProcess reads 99PDX, 99PCX and 10PBX.
	/// </summary>
	[Modifiers(Modifiers.Super), SourceFile("MDC10.java")]
	internal sealed class MDC10D : Object
	{
		private bool procAx10PBX;

		private bool procAx99PBX;

		private bool procAx99PCX;

		private bool procAx99PDX;

		private bool procAx99PEX;

		private bool procAx99PFX;

		public bool isProcAx10PBX()
		{
			return this.procAx10PBX;
		}

		public void setProcAx10PBX(bool flag)
		{
			this.procAx10PBX = flag;
		}

		public bool isProcAx99PBX()
		{
			return this.procAx99PBX;
		}

		public void setProcAx99PBX(bool flag)
		{
			this.procAx99PBX = flag;
		}

		public bool isProcAx99PCX()
		{
			return this.procAx99PCX;
		}

		public void setProcAx99PCX(bool flag)
		{
			this.procAx99PCX = flag;
		}

		public bool isProcAx99PDX()
		{
			return this.procAx99PDX;
		}

		public void setProcAx99PDX(bool flag)
		{
			this.procAx99PDX = flag;
		}

		public bool isProcAx99PEX()
		{
			return this.procAx99PEX;
		}

		public void setProcAx99PEX(bool flag)
		{
			this.procAx99PEX = flag;
		}

		public bool isProcAx99PFX()
		{
			return this.procAx99PFX;
		}

		public void setProcAx99PFX(bool flag)
		{
			this.procAx99PFX = flag;
		}

		[LineNumberTable(new byte[] { 159, 154, 104, 103, 103, 103, 103, 103, 231, 58 }), MethodImpl(MethodImplOptions.NoInlining)]
		internal MDC10D()
		{
			this.procAx10PBX = false;
			this.procAx99PBX = false;
			this.procAx99PCX = false;
			this.procAx99PDX = false;
			this.procAx99PEX = false;
			this.procAx99PFX = false;
		}
	}
}
