/*
 * Loads DRG lookup tables into static fields that every instance shares, and answers code lookups
 * from them. The private constructor loads the CCL matrix and then the twelve C51 DataTables in a
 * fixed order, printing a timestamp before and after. Each getter calls its loader only while its
 * field is still null. PdxMdc, manPdx and manSdx filter the static C51I10 table by CODE and copy a
 * matching row into a model object. PdxMdc also consults C51BMDC for categories 11 to 13 and joins
 * C51AX rows. The lookups read the static fields directly rather than through the getters, so the
 * tables must already be loaded, as the constructor does.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using com.drg5.model;
using com.drg5.model.util;
using com.drg51.util;
using ikvm.@internal;
using gov.brivavik.tools.data;
using System;
using System.Runtime.CompilerServices;
using Condition = com.drg51.util.Condition;

namespace com.drg51.dao
{
	public partial class DRGDAOImpl : java.lang.Object, DRGDAO
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 162, 232, 156, 15, 240, 79, 117, 65, 101,
			245, 163, 225, 111, 63, 0, 133, 102, 102, 102,
			102, 102, 102, 102, 102, 102, 102, 102, 102, 102,
			111, 63, 0, 133
		})]
		private DRGDAOImpl()
		{
			// The logger and the timestamp format are instance fields set here, before any table
			// load, because the start and end messages and every error log below rely on them.
			org.apache.log4j.Logger logger2 = org.apache.log4j.Logger.getLogger(ClassLiteral<DRGDAOImpl>.Value);
			log = logger2;
			thaiLocale = new java.util.Locale("th", "TH");
			timestampFormat = new java.text.SimpleDateFormat("dd/MM/yyyy HH:mm:ss.SSS", thaiLocale);
			// The timestamp is formatted by timestampFormat, which was built with the Thai locale
			// on the line above, so the printed text follows that locale's conventions.
			global::java.lang.System.@out.println(new java.lang.StringBuilder().append("Start Load Table ").append(timestampFormat.format(global::java.lang.Long.valueOf(global::java.lang.System.currentTimeMillis()))).toString());
			// Each loader fills a static field, so running the constructor again reloads every
			// table for all instances, not just this one.
			initialCCLMatrix();
			initialC51ADJRW();
			initialC51AX();
			initialC51BMDC();
			initialC51CCEX();
			initialC51DA();
			initialC51DC();
			initialC51DCV();
			initialC51DRG();
			initialC51I10();
			initialC51PCOM();
			initialC51PROC();
			initialC51PRPDC();
			global::java.lang.System.@out.println(new java.lang.StringBuilder().append("End Load Table ").append(timestampFormat.format(global::java.lang.Long.valueOf(global::java.lang.System.currentTimeMillis()))).toString());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			158, 34, 132, 226, 70, 102, 109, 118, 114, 102,
			103, 110, 114, 97, 49, 101, 38, 133, 97, 49,
			101, 38, 133, 97, 49, 101, 38, 133, 114, 114,
			114, 114, 114, 104, 139, 99, 110, 110, 110, 100,
			103, 100, 103, 100, 135, 127, 14, 167, 101, 48,
			130, 116, 111, 106, 114, 114, 106, 106, 114, 114,
			136, 163, 100, 104, 104, 136, 112, 104, 104, 168,
			247, 70, 104, 144, 174, 104, 138, 255, 13, 55,
			244, 76, 102, 103, 104, 107, 104, 107, 104, 107,
			104, 191, 11, 98, 146
		})]
		public virtual ManPdxM PdxMdc(string pdx, byte sex)
		{
			// The cast keeps the byte's signed value, so a byte of 1 gives 1 and a byte of 200
			// gives -56. This value is what reaches Condition.isValidSex.
			int sexCode = (sbyte)sex;
			ManPdxM manPdxM = null;
			try
			{
				java.util.HashMap hashMap = new java.util.HashMap();
				hashMap.put("CODE", pdx);
				// This reads the static c51i10 directly, not through getC51I10, so it relies on
				// the table having been loaded already. The same hashMap (CODE = pdx) is reused
				// below as the filter for C51BMDC and C51AX.
				java.util.List list = c51i10.getRecords(hashMap, new SortOrdering("CODE"));
				// No matching row leaves manPdxM null, and null is what the caller receives.
				if (list != null && list.size() > 0)
				{
					manPdxM = new ManPdxM();
					manPdxM.setCode(pdx);
					GenericRecord genericRecord = (GenericRecord)list.get(0);
					// This overwrites the pdx set two lines up with the code as stored in the row.
					// Only the first row of the sorted result is used.
					manPdxM.setCode(genericRecord.stringValueForKey("CODE"));
					// Only the first character of SEX, ACCPDX and AGEDUSE is kept, taken after
					// FormatUtil.replaceNull with a space as its fallback argument.
					manPdxM.setSex(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("SEX"), " "), 0));
					manPdxM.setAccPdx(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("ACCPDX"), " "), 0));
					manPdxM.setAgedUse(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("AGEDUSE"), " "), 0));
					manPdxM.setAgedMin(genericRecord.intValueForKey("AGEDMIN"));
					manPdxM.setAgeMin(genericRecord.intValueForKey("AGEMIN"));
					manPdxM.setAgeMax(genericRecord.intValueForKey("AGEMAX"));
					manPdxM.setMainCC(genericRecord.stringValueForKey("MAINCC"));
					manPdxM.setCcRow(genericRecord.intValueForKey("CCROW"));
					if (manPdxM.getMainCC() == null)
					{
						manPdxM.setMainCC("");
					}
					bool useI10Values = true;
					string mdc = genericRecord.stringValueForKey("MDC");
					string pdc = genericRecord.stringValueForKey("PDC");
					string trauma = genericRecord.stringValueForKey("TRAUMA");
					// MDC, PDC and TRAUMA are turned to empty strings here so that the equals
					// checks and both fallback assignments below never receive null.
					if (mdc == null)
					{
						mdc = "";
					}
					if (pdc == null)
					{
						pdc = "";
					}
					if (trauma == null)
					{
						trauma = "";
					}
					if (global::java.lang.String.instancehelper_equals(mdc, "11") || global::java.lang.String.instancehelper_equals(mdc, "12") || global::java.lang.String.instancehelper_equals(mdc, "13"))
					{
						if (useI10Values)
						{
							// Categories 11, 12 and 13 take their MDC and PDC from C51BMDC,
							// choosing the male or female columns by sexCode. For example, code
							// N832 with category 12 and a sex code that passes the 'F' check gets
							// MDCFEM and PDCFEM.
							list = c51bmdc.getRecords(hashMap, new SortOrdering("CODE"));
							if (list != null && list.size() > 0)
							{
								GenericRecord genericRecord2 = (GenericRecord)list.get(0);
								if (Condition.isValidSex('M', sexCode))
								{
									manPdxM.setMdc(genericRecord2.stringValueForKey("MDCMALE"));
									manPdxM.setPdc(genericRecord2.stringValueForKey("PDCMALE"));
									manPdxM.setTrauma(trauma);
								}
								else if (Condition.isValidSex('F', sexCode))
								{
									manPdxM.setMdc(genericRecord2.stringValueForKey("MDCFEM"));
									manPdxM.setPdc(genericRecord2.stringValueForKey("PDCFEM"));
									manPdxM.setTrauma(trauma);
								}
								// Clearing useI10Values skips the generic assignment below, even when
								// neither sex check passed and Mdc and Pdc were left unset.
								useI10Values = false;
							}
						}
					}
					// useI10Values is still true here when the category is not 11, 12 or 13, or when
					// C51BMDC has no row for the code.
					if (useI10Values)
					{
						manPdxM.setMdc(mdc);
						manPdxM.setPdc(pdc);
						manPdxM.setTrauma(trauma);
					}
					// This restores the generic MDC and PDC from C51I10 when the C51BMDC branch
					// set neither. For example, a category 12 code with a sex code that passes
					// neither sex check ends up here with the C51I10 values.
					if (manPdxM.getMdc() == null && manPdxM.getPdc() == null)
					{
						manPdxM.setMdc(mdc);
						manPdxM.setPdc(pdc);
						manPdxM.setTrauma(trauma);
					}
					// Every AX row for the code is joined with colons in the order of the list, so
					// rows "A", "B" and "C" give "A:B:C", and a single row gives just "A".
					list = c51ax.getRecords(hashMap, new SortOrdering("CODE"));
					for (int i = 0; i < list.size(); i++)
					{
						GenericRecord genericRecord3 = (GenericRecord)list.get(i);
						string ax = genericRecord3.stringValueForKey("AX");
						if (manPdxM.getAx() == null)
						{
							manPdxM.setAx(ax);
						}
						else
						{
							manPdxM.setAx(new java.lang.StringBuilder().append(manPdxM.getAx()).append(":").append(ax).toString());
						}
					}
					// The filter map and the AX result list are emptied once they are no longer
					// needed by this lookup.
					hashMap.clear();
					list.clear();
					// From here on, MDC, PDC, TRAUMA and AX are never null in a returned object.
					// Missing values become empty strings, so an AX of "" means no C51AX rows.
					if (manPdxM.getMdc() == null)
					{
						manPdxM.setMdc("");
					}
					if (manPdxM.getPdc() == null)
					{
						manPdxM.setPdc("");
					}
					if (manPdxM.getTrauma() == null)
					{
						manPdxM.setTrauma("");
					}
					if (manPdxM.getAx() == null)
					{
						manPdxM.setAx("");
					}
				}
			}
			catch (global::System.Exception ex)
			{
				// Failures that map to java.lang.Exception are logged and swallowed. The caller
				// then gets whatever manPdxM held at that point: null if the failure came before
				// it was created, or a partly filled object if it came after. Anything that maps
				// to null is rethrown.
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				log.error("Exception : ", ex2);
			}
			return manPdxM;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			168, 45, 102, 98, 102, 108, 108, 108, 108, 108,
			108, 108, 108, 172, 140, 102, 231, 71, 97, 43,
			129, 136, 103, 99, 101, 115, 105, 135, 39, 138,
			156, 250, 56, 236, 77, 252, 69, 131, 124, 98,
			178, 245, 54, 98, 150, 131, 124, 98, 178, 227,
			57, 134, 124, 98, 244, 60, 131, 124, 98, 210
		})]
		public virtual void initialCCLMatrix()
		{
			ServiceLocator serviceLocator = ServiceLocator.getInstance();
			global::java.sql.Connection connection = null;
			global::java.lang.StringBuffer stringBuffer = new global::java.lang.StringBuffer();
			// The one-row count subquery is cross-joined with every CCROW, CCL row, so each result
			// row carries the same TOTAL. The first row then sizes the array. For example, three
			// table rows give TOTAL "3" on each row and an array of length 3, filled in CCROW
			// order.
			stringBuffer.append("SELECT P1.TOTAL, P2.CCROW, P2.CCL \n");
			stringBuffer.append("FROM ( \n");
			stringBuffer.append("\tSELECT COUNT(CCL) AS TOTAL \n");
			stringBuffer.append("\tFROM DRG_C51CCLM \n");
			stringBuffer.append(") P1, ( \n");
			stringBuffer.append("\tSELECT CCROW, CCL \n");
			stringBuffer.append("\tFROM DRG_C51CCLM \n");
			stringBuffer.append(") P2 \n");
			stringBuffer.append("ORDER BY P2.CCROW \n");
			// completed is set on every path that leaves the try block, so the finally block does
			// not close the connection. It is closed once, after the finally block.
			bool completed = false;
			try
			{
				// If no connection is returned, the matrix stays null. getCCLMatrix will then try
				// the load again on its next call.
				connection = serviceLocator.getConnection(global::com.drg51.constant.Constant.CURRENTDB);
				if (connection != null)
				{
					connection.getAutoCommit();
					global::java.sql.PreparedStatement preparedStatement = connection.prepareStatement(stringBuffer.toString());
					global::java.sql.ResultSet resultSet = preparedStatement.executeQuery();
					if (resultSet != null)
					{
						int index = 0;
						while (resultSet.next())
						{
							string total = global::java.lang.String.instancehelper_trim(resultSet.getString("TOTAL"));
							// Rows with an empty TOTAL are skipped and do not advance index.
							if (!Condition.isEmpty(total))
							{
								// The array is created only while cclMatrix is null. When it
								// already exists, rows are written into it starting at index 0,
								// and its length is not changed.
								if (cclMatrix == null)
								{
									cclMatrix = new string[global::java.lang.Integer.parseInt(total)];
									cclMatrix[index++] = resultSet.getString("CCL");
								}
								else
								{
									cclMatrix[index++] = resultSet.getString("CCL");
								}
							}
						}
					}
					resultSet.close();
					completed = true;
				}
				else
				{
					completed = true;
				}
			}
			catch (global::System.Exception ex)
			{
				// A load failure that maps to java.lang.Exception is logged here and not thrown.
				// Whatever was filled before the failure stays in cclMatrix.
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				completed = true;
				log.error("Exception : ", ex2);
			}
			finally
			{
				if (!completed && connection != null)
				{
					try
					{
						connection.close();
					}
					catch (global::java.sql.SQLException ex5)
					{
						global::java.sql.SQLException ex6 = ByteCodeHelper.MapException<global::java.sql.SQLException>(ex5, ByteCodeHelper.MapFlags.NoRemapping);
						log.error("Exception : ", ex6);
					}
				}
			}
			// This single close runs on every path that obtained a connection, including after a
			// logged failure.
			if (connection != null)
			{
				try
				{
					connection.close();
				}
				catch (global::java.sql.SQLException ex9)
				{
					global::java.sql.SQLException ex10 = ByteCodeHelper.MapException<global::java.sql.SQLException>(ex9, ByteCodeHelper.MapFlags.NoRemapping);
					log.error("Exception : ", ex10);
				}
			}
		}

		/// <summary>
		/// Each table getter loads its table on first use and returns the cached shared copy after
		/// that. If a table's load fails, its error is thrown to the caller; only the CCL matrix's load
		/// logs it and goes on.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 27, 103, 102, 134 })]
		public virtual DataTable getC51PCOM()
		{
			if (c51pcom == null)
			{
				initialC51PCOM();
				return c51pcom;
			}
			return c51pcom;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 36, 103, 102, 134 })]
		public virtual DataTable getC51CCEX()
		{
			if (c51ccex == null)
			{
				initialC51CCEX();
				return c51ccex;
			}
			return c51ccex;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 45, 103, 102, 134 })]
		public virtual DataTable getC51DC()
		{
			if (c51dc == null)
			{
				initialC51DC();
				return c51dc;
			}
			return c51dc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 54, 103, 102, 134 })]
		public virtual DataTable getC51I10()
		{
			if (c51i10 == null)
			{
				initialC51I10();
				return c51i10;
			}
			return c51i10;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 63, 103, 102, 134 })]
		public virtual DataTable getC51BMDC()
		{
			if (c51bmdc == null)
			{
				initialC51BMDC();
				return c51bmdc;
			}
			return c51bmdc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 72, 103, 102, 134 })]
		public virtual DataTable getC51AX()
		{
			if (c51ax == null)
			{
				initialC51AX();
				return c51ax;
			}
			return c51ax;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 81, 103, 102, 134 })]
		public virtual DataTable getC51PROC()
		{
			if (c51proc == null)
			{
				initialC51PROC();
				return c51proc;
			}
			return c51proc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 90, 103, 102, 134 })]
		public virtual DataTable getC51DA()
		{
			if (c51da == null)
			{
				initialC51DA();
				return c51da;
			}
			return c51da;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 99, 103, 102, 134 })]
		public virtual DataTable getC51DCV()
		{
			if (c51dcv == null)
			{
				initialC51DCV();
				return c51dcv;
			}
			return c51dcv;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 108, 103, 102, 134 })]
		public virtual DataTable getC51DRG()
		{
			if (c51drg == null)
			{
				initialC51DRG();
				return c51drg;
			}
			return c51drg;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 117, 103, 102, 134 })]
		public virtual DataTable getC51ADJRW()
		{
			if (c51adjrw == null)
			{
				initialC51ADJRW();
				return c51adjrw;
			}
			return c51adjrw;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 126, 103, 102, 134 })]
		public virtual DataTable getC51PRPDC()
		{
			if (c51prpdc == null)
			{
				initialC51PRPDC();
				return c51prpdc;
			}
			return c51prpdc;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 137, 127, 4, 106, 106, 127, 4, 102, 113,
			177, 207, 113, 112, 113, 112, 113, 176, 143
		})]
		public static void main(string[] args)
		{
			// Each new DRGDAOImpl() below runs the whole constructor, so every table is loaded
			// again before each call. The explicit loader calls that follow load C51I10 and
			// C51BMDC once more.
			global::java.lang.System.@out.println(new java.lang.StringBuilder().append("1_").append(global::java.lang.System.currentTimeMillis()).toString());
			new DRGDAOImpl().initialC51I10();
			new DRGDAOImpl().initialC51BMDC();
			global::java.lang.System.@out.println(new java.lang.StringBuilder().append("2_").append(global::java.lang.System.currentTimeMillis()).toString());
			global::java.util.HashMap hashMap = new global::java.util.HashMap();
			hashMap.put("CODE1", "3844");
			hashMap.put("CODE2", "3845");
			global::java.lang.System.@out.println(global::java.lang.System.currentTimeMillis());
			// The byte passed here is the sex code, cast to sbyte inside PdxMdc. getTrauma is
			// called on the result without a null check, so a code with no C51I10 row would fail
			// at this line.
			ManPdxM manPdxM = new DRGDAOImpl().PdxMdc("N832", (byte)2);
			global::java.lang.System.@out.println(manPdxM.getTrauma());
			manPdxM = new DRGDAOImpl().PdxMdc("C609", (byte)1);
			global::java.lang.System.@out.println(manPdxM.getTrauma());
			manPdxM = new DRGDAOImpl().PdxMdc("N200", (byte)2);
			global::java.lang.System.@out.println(manPdxM.getTrauma());
			global::java.lang.System.@out.println(global::java.lang.System.currentTimeMillis());
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[] { 163, 191, 103, 134, 134 })]
		public virtual string[] getCCLMatrix()
		{
			// A matrix left null, for example because no connection was returned, triggers a new
			// database query on every call until a load succeeds.
			if (cclMatrix == null)
			{
				initialCCLMatrix();
				return cclMatrix;
			}
			return cclMatrix;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 201, 130, 102, 141, 118, 103, 102, 110, 114,
			97, 49, 101, 38, 133, 97, 49, 101, 38, 133,
			97, 49, 101, 38, 133, 114, 114, 146, 114, 114,
			114, 114, 114, 242, 45, 240, 85, 127, 2, 98,
			146
		})]
		public virtual ManPdxM manPdx(string pdx)
		{
			ManPdxM manPdxM = null;
			try
			{
				java.util.HashMap hashMap = new java.util.HashMap();
				hashMap.put("CODE", pdx);
				java.util.List list = c51i10.getRecords(hashMap, new SortOrdering("CODE"));
				// A new object is built for every matching row, so the last row in CODE order
				// wins. With no rows the result stays null. Unlike PdxMdc, null text fields are
				// returned as they are, CC is filled in, and C51BMDC and C51AX are not consulted.
				for (int i = 0; i < list.size(); i++)
				{
					manPdxM = new ManPdxM();
					GenericRecord genericRecord = (GenericRecord)list.get(i);
					manPdxM.setCode(genericRecord.stringValueForKey("CODE"));
					manPdxM.setSex(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("SEX"), " "), 0));
					manPdxM.setAccPdx(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("ACCPDX"), " "), 0));
					manPdxM.setAgedUse(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("AGEDUSE"), " "), 0));
					manPdxM.setAgedMin(genericRecord.intValueForKey("AGEDMIN"));
					manPdxM.setAgeMin(genericRecord.intValueForKey("AGEMIN"));
					manPdxM.setAgeMax(genericRecord.intValueForKey("AGEMAX"));
					manPdxM.setMdc(genericRecord.stringValueForKey("MDC"));
					manPdxM.setPdc(genericRecord.stringValueForKey("PDC"));
					manPdxM.setTrauma(genericRecord.stringValueForKey("TRAUMA"));
					manPdxM.setCc(genericRecord.intValueForKey("CC"));
					manPdxM.setMainCC(genericRecord.stringValueForKey("MAINCC"));
					manPdxM.setCcRow(genericRecord.intValueForKey("CCROW"));
				}
				hashMap.clear();
			}
			catch (global::System.Exception ex)
			{
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				log.error("Exception : ", ex2);
			}
			return manPdxM;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		[LineNumberTable(new byte[]
		{
			163, 237, 162, 127, 7, 130, 102, 141, 102, 127,
			1, 102, 42, 101, 43, 129, 113, 97, 48, 101,
			38, 133, 97, 48, 101, 38, 133, 97, 48, 101,
			38, 133, 113, 113, 145, 113, 113, 113, 113, 113,
			113, 159, 6, 98, 146
		})]
		public virtual ManSdxM manSdx(string sdx)
		{
			ManSdxM manSdxM = null;
			try
			{
				// An empty code returns null before any lookup. Otherwise the result is a new
				// ManSdxM even when no row matches, with its fields left at their defaults.
				if (Condition.isEmpty(sdx))
				{
					return null;
				}
				java.util.HashMap hashMap = new java.util.HashMap();
				hashMap.put("CODE", sdx);
				manSdxM = new ManSdxM();
				// The same query runs twice: once for the size check and once to fetch the first
				// row. Both calls use the same CODE filter and sort.
				if (c51i10.getRecords(hashMap, new SortOrdering("CODE")).size() > 0)
				{
					GenericRecord genericRecord = (GenericRecord)c51i10.getRecords(hashMap, new SortOrdering("CODE")).get(0);
					manSdxM.setCode(genericRecord.stringValueForKey("CODE"));
					manSdxM.setSex(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("SEX"), " "), 0));
					manSdxM.setAccPdx(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("ACCPDX"), " "), 0));
					manSdxM.setAgedUse(global::java.lang.String.instancehelper_charAt(FormatUtil.replaceNull(genericRecord.stringValueForKey("AGEDUSE"), " "), 0));
					manSdxM.setAgedMin(genericRecord.intValueForKey("AGEDMIN"));
					manSdxM.setAgeMin(genericRecord.intValueForKey("AGEMIN"));
					manSdxM.setAgeMax(genericRecord.intValueForKey("AGEMAX"));
					manSdxM.setPdc(genericRecord.stringValueForKey("PDC"));
					manSdxM.setMdc(genericRecord.stringValueForKey("MDC"));
					manSdxM.setTrauma(genericRecord.stringValueForKey("TRAUMA"));
					manSdxM.setCc(genericRecord.intValueForKey("CC"));
					manSdxM.setMainCC(genericRecord.stringValueForKey("MAINCC"));
					manSdxM.setCcRow(genericRecord.intValueForKey("CCROW"));
					hashMap.clear();
				}
			}
			catch (global::System.Exception ex)
			{
				// As in the other lookups, a mapped exception is logged and the method returns
				// what it has built so far, which may be a partly filled ManSdxM.
				global::java.lang.Exception ex2 = ByteCodeHelper.MapException<global::java.lang.Exception>(ex, ByteCodeHelper.MapFlags.None);
				if (ex2 == null)
				{
					throw;
				}
				log.error("Exception : ", ex2);
			}
			return manSdxM;
		}

		private static DRGDAOImpl drgImp = null;
		/// <summary>
		/// The length of this array comes from the TOTAL column, and its entries follow CCROW
		/// order. Being static, it is shared by all instances and loaded at most once while it is
		/// non-null.
		/// </summary>
		private static string[] cclMatrix = null;
		/// <summary>
		/// PdxMdc, manPdx and manSdx read this table directly, so it must be loaded before any
		/// lookup runs.
		/// </summary>
		private static DataTable c51i10 = null;
		private static DataTable c51bmdc = null;
		private static DataTable c51ax = null;
		private static DataTable c51prpdc = null;
		private static DataTable c51proc = null;
		private static DataTable c51da = null;
		private static DataTable c51dcv = null;
		private static DataTable c51drg = null;
		private static DataTable c51adjrw = null;
		private static DataTable c51dc = null;
		private static DataTable c51ccex = null;
		private static DataTable c51pcom = null;
	}
}
