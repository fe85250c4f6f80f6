/*
 * Turns the record's procedure list into validated, merged entries and attaches their looked-up
 * procedure data. Each raw entry has the form code+NM: the first suffix digit is a count and the
 * second an order within a series. sortArray normalises and sorts these entries. innerProcess then
 * folds repeats of a code into one counted entry, adds codes the delegate reports as combinations,
 * drops codes that fail lookup or sex checks, and writes the survivors back as strings before a
 * final lookup. It reads the principal diagnosis stored by ManPdx, so ManPdx has to run first, as
 * it does in main.
 */
using System;
using java.util;
using com.drg5.model;
using com.drg51.util;

namespace com.drg51.module
{
	public class ManProc : object, MasterModule
	{
		/// <summary>
		/// Returns a null array unchanged; otherwise it returns a new sorted array of normalised
		/// entries.
		/// </summary>
		public static string[] sortArray(string[] arr)
		{
			ArrayList sorted = new ArrayList();
			ProcComparable procComparable = new ProcComparable();
			if (arr != null)
			{
				for (int i = 0; i < arr.Length; i++)
				{
					string text = arr[i];
					// Splits on a literal plus sign. For example, "8411" yields one part and
					// becomes "8411+11", while "8622+12" is kept as it is.
					string[] parts = java.lang.String.instancehelper_split(text, "\\+");
					if (parts.Length != 2 || parts[1].Length != 2)
					{
						text = parts[0] + "+11";
					}
					procComparable.insert(text);
				}
				Iterator iterator = procComparable.elementsAscending();
				while (iterator.hasNext())
				{
					sorted.add(iterator.next().ToString());
				}
				return (string[])sorted.toArray(new string[sorted.size()]);
			}
			return arr;
		}
		
		public virtual DRGM process(DRGM drgM)
		{
			return ManProc.innerProcess(drgM);
		}
		
		private static DRGM innerProcess(DRGM drgM)
		{
			if (drgM.getProcArray() != null)
			{
				com.drg51.@delegate.BusinessDelegate businessDelegate = com.drg51.@delegate.BusinessDelegate.getInstance();
				string[] sortedProcs = ManProc.sortArray(drgM.getProcArray());
				ArrayList procList = new ArrayList();
				ArrayList validProcs = new ArrayList();
				HashMap countedProcs = new HashMap();
				HashMap otherProcs = new HashMap();
				// sequence counts the entries of the current code. It is reset only when a code
				// not yet in countedProcs appears, so the counting relies on the sorted input
				// keeping equal codes together.
				int sequence = 0;
				foreach (string text in sortedProcs)
				{
					string[] parts = java.lang.String.instancehelper_split(text, "\\+");
					if (parts.Length != 2 && parts[1].Length != 2)
					{
						parts[1] = "11";
					}
					if (countedProcs.containsKey(parts[0]))
					{
						int[] counts = (int[])countedProcs.get(parts[0]);
						sbyte count = (sbyte)java.lang.Character.digit(parts[1][0], 10);
						sbyte order = (sbyte)java.lang.Character.digit(parts[1][1], 10);
						sequence++;
						// Order 0 marks an entry that is not part of a counted series; it only
						// ensures the code appears once, with count 1.
						if (order == 0)
						{
							if (!otherProcs.containsKey(parts[0]))
							{
								otherProcs.put(parts[0], new int[] { 1 });
							}
						}
						else if (sequence != 1 && sequence == order)
						{
							countedProcs.remove(parts[0]);
							counts[0] = ((counts[0] + count <= 9) ? (counts[0] + count) : 9);
							countedProcs.put(parts[0], counts);
						}
						else
						{
							if (!otherProcs.containsKey(parts[0]))
							{
								otherProcs.put(parts[0], new int[] { 1 });
							}
							sequence--;
							drgM.setWarn(8);
						}
					}
					else
					{
						sequence = 0;
						sbyte count = (sbyte)java.lang.Character.digit(parts[1][0], 10);
						sbyte order = (sbyte)java.lang.Character.digit(parts[1][1], 10);
						sequence++;
						if (order == 0)
						{
							if (!otherProcs.containsKey(parts[0]))
							{
								otherProcs.put(parts[0], new int[] { 1 });
							}
						}
						else if (sequence == order)
						{
							countedProcs.put(parts[0], new int[] { count });
						}
						else
						{
							countedProcs.put(parts[0], new int[] { 1 });
						}
					}
				}
				// Removing keys through the keySet view removes them from otherProcs itself, so
				// counted totals win and only codes never counted are merged with count 1.
				otherProcs.keySet().removeAll(countedProcs.keySet());
				countedProcs.putAll(otherProcs);
				// HashMap iteration order is unspecified, so the order of procList, and therefore
				// which pairs are tried first below, follows hash order.
				Iterator iterator = countedProcs.keySet().iterator();
				while (iterator.hasNext())
				{
					string code = (string)iterator.next();
					int[] counts = (int[])countedProcs.get(code);
					Dproc dproc = new Dproc();
					dproc.setCode(code);
					dproc.setNum(counts[0]);
					procList.add(dproc);
				}
				// Each pair is tried once, including a code paired with itself (j starts at i). A
				// found combination marks both inputs as used and appends a new entry with count
				// 0. That new entry is already marked used, so it is never combined again, even
				// though the loop bound grows to include it.
				for (int i = 0; i < procList.size(); i++)
				{
					for (int j = i; j < procList.size(); j++)
					{
						if (procList.get(i) != null)
						{
							if (procList.get(j) == null)
							{
								continue;
							}
							if (!((Dproc)procList.get(i)).isUsed())
							{
								if (((Dproc)procList.get(j)).isUsed())
								{
									continue;
								}
								string combinedCode = businessDelegate.findCombination(((Dproc)procList.get(i)).getCode(), ((Dproc)procList.get(j)).getCode());
								if (combinedCode != null)
								{
									Dproc first = (Dproc)procList.get(i);
									first.setUsed(true);
									Dproc second = (Dproc)procList.get(j);
									second.setUsed(true);
									Dproc combined = new Dproc();
									combined.setCode(combinedCode);
									combined.setNum(0);
									combined.setUsed(true);
									procList.set(i, first);
									procList.set(j, second);
									procList.add(combined);
								}
							}
						}
					}
				}
				// Used component codes are still validated and kept next to their combination
				// code.
				iterator = procList.iterator();
				while (iterator.hasNext())
				{
					Dproc dproc = (Dproc)iterator.next();
					if (dproc == null)
					{
						continue;
					}
					// getManPdx() is dereferenced here, so the record must carry the diagnosis
					// stored by ManPdx.
					ManProcM procMDC = businessDelegate.getProcMDC(dproc.getCode(), drgM.getManPdx().getMdc(), drgM.getManPdx().getPdc());
					if (procMDC == null || "".Equals(procMDC.getCode()) || !procMDC.getDrgUse())
					{
						drgM.setWarn(com.drg51.constant.Constant.W_INVALID_PROC);
					}
					else if (!Condition.isValidSex2(procMDC.getSex(), (sbyte)drgM.getSex()))
					{
						drgM.setWarn(com.drg51.constant.Constant.W_CONFLICT_PROC_SEX);
					}
					else if (validProcs.size() <= 20)
					{
						// Counts above 1 are encoded as code>count, for example "8622>3"; combined
						// entries have count 0 and, like single entries, are written as the bare
						// code.
						validProcs.add(dproc.getCode() + ((dproc.getNum() > 1) ? (">" + dproc.getNum()) : ""));
					}
				}
				drgM.setProcArray((string[])validProcs.toArray(new string[validProcs.size()]));
				// The array overload of getProcMDC looks up the rewritten strings as a whole and
				// fills the record's ManProcM array.
				drgM.setManProc(businessDelegate.getProcMDC(drgM.getProcArray(), drgM.getManPdx().getMdc(), drgM.getManPdx().getPdc()));
			}
			return drgM;
		}
		
		/// <summary>
		/// Unlike the string overload, this one rewrites the code on each ManProcM it receives
		/// whenever the suffix is malformed.
		/// </summary>
		public static string[] sortArray(ManProcM[] arr)
		{
			ArrayList sorted = new ArrayList();
			ProcComparable procComparable = new ProcComparable();
			foreach (ManProcM manProcM in arr)
			{
				string[] parts = java.lang.String.instancehelper_split(manProcM.getCode(), "\\+");
				if (parts.Length != 2 || parts[1].Length != 2)
				{
					manProcM.setCode(parts[0] + "+11");
				}
				procComparable.insert(manProcM.getCode());
			}
			Iterator iterator = procComparable.elementsAscending();
			while (iterator.hasNext())
			{
				sorted.add(iterator.next().ToString());
			}
			return (string[])sorted.toArray(new string[sorted.size()]);
		}
		
		/// <summary>
		/// Manual run: it builds a sample record, loads the lookup data, runs ManPdx and then
		/// ManProc, and prints each resulting procedure's code, PDC and Ax value.
		/// </summary>
		public static void main(string[] args)
		{
			DRGM drgM = new DRGM();
			drgM.setProcArray(new string[]
			{
				"8411",
				"8622+12",
				"8622+13",
				"8622+14",
				"8622+16",
				"8622+17",
				"8622+11",
				"1639"
			});
			drgM.setPdx("K566");
			drgM.setSex(1);
			drgM.setAge(44f);
			drgM.setAgeDay(23);
			java.text.SimpleDateFormat simpleDateFormat = new java.text.SimpleDateFormat("MM/dd/yyyy");
			try
			{
				com.drg51.dao.ServiceLocator.getInstance(DbManager.getDataSource(com.drg51.constant.Constant.CURRENTDB));
				com.drg51.@delegate.BusinessDelegate instance = com.drg51.@delegate.BusinessDelegate.getInstance();
				instance.getAll();
				drgM.setDateAdm(simpleDateFormat.parse("09/19/2009"));
				drgM.setDateDsc(simpleDateFormat.parse("09/22/2009"));
				drgM.setDob(simpleDateFormat.parse("11/27/1964"));
			}
			catch (System.Exception ex)
			{
				// Exceptions that map to Java exceptions are printed and the run continues with
				// whatever dates were already set; all others are rethrown.
				java.lang.Exception exception = IKVM.Runtime.ByteCodeHelper.MapException<java.lang.Exception>(ex, IKVM.Runtime.ByteCodeHelper.MapFlags.None);
				if (exception == null)
				{
					throw;
				}
				exception.printStackTrace();
			}
			drgM = new ManPdx().process(drgM);
			drgM = new ManProc().process(drgM);
			ManProcM[] manProc = drgM.getManProc();
			foreach (ManProcM manProcM in manProc)
			{
				java.lang.System.@out.println("Code>>>" + manProcM.getCode() + "\nPdc>>>" + manProcM.getPdc() + "\nAx>>>" + manProcM.getAx());
			}
		}
	}
}
