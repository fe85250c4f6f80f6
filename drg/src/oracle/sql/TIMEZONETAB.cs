using java.lang;
using java.sql;
using java.util;


namespace oracle.sql
{
	/// <summary>
	/// Static cache of time-zone transition tables, keyed by the low nine bits of the zone id, each
	/// entry a Vector of OffsetDST in the order they appear in the transition buffer.
	/// </summary>
	public class TIMEZONETAB : Object
	{
public TIMEZONETAB()
{
}
		
		// New Time Zone Format
		// unsigned byte count of total transistion group [ fixed 1 byte ]
		// date [ fixed 2 bytes ]
		//              byte 1 :  YY - 100
		//              byte 2 :  YY - 100
		// date [ fixed 5 bytes ]
		//              byte 3 :  MM
		//              byte 4 :  DD
		//              byte 5 :  HH ( 0 ~ 23 )
		//              byte 6 :  mm
		//              byte 7 :  ss
		// time zone offset [ fixed 2 bytes ]
		//              byte 8 :  HH
		//              byte 9 :  mm
		// DST flag [ fixed 1 byte ]
		//              byte 10: DST status SIGNED BYTE
		// ===================================
		//
		// The first byte is number of ChangeRecord.
		// Followed by ten bytes each.
		//
		// The first two bytes are trasition time year,
		// followed by five byte of time ( MM DD HH mm ss ).
		// The next two bytes is absolute offset HH and mm.
		// The last byte tells whether DST is used.

		private static Hashtable zonetab = new Hashtable();

		/// <summary>
		/// Offset hour bytes are stored biased by 20, so a byte of 25 means +5 hours and 15 means
		/// -5 hours.
		/// </summary>
		private static int OFFSET_HOUR = 20;

		/// <summary>
		/// Offset minute bytes are stored biased by 60, so a byte of 90 means +30 minutes.
		/// </summary>
		private static int OFFSET_MINUTE = 60;

		private static int HOUR_MILLISECOND = 3600000;

		private static int MINUTE_MILLISECOND = 60000;

		/// <summary>
		/// Each transition record is ten bytes, following the one-byte record count.
		/// </summary>
		private static int BYTE_SIZE = 10;
		
		// this method checks if the id already exists in the time zone table
		public static bool checkID(int id)
		{
			// Only the low nine bits identify the zone, matching how keys are stored in addTrans.
			id &= 0x1FF;
			int[] ids = new int[TIMEZONETAB.zonetab.size()];
			int[] array = TIMEZONETAB.getIDs();
			int i;
			for (i = 0; i < TIMEZONETAB.zonetab.size(); i++)
			{
				if (id == array[i])
				{
					break;
				}
			}
			// Returns true when the id is NOT already in the table, since the loop only runs to
			// the end when no key matched.
			return i == TIMEZONETAB.zonetab.size();
		}
		
		// this method updates TIMEZONETAB
		public static void updateTable(Connection c, int hashkey)
		{
			byte[] barr = TRANSDUMP.getTransitions(c, hashkey);
			if (barr == null)
			{
				throw new NullPointerException();
			}
			TIMEZONETAB.addTrans(barr, hashkey);
		}
		
		// this method retrieve the absolute offset in GMT to get local time
		// from the time zone/time stamp
		public static int getOffset(Calendar c, int hashkey)
		{
			Vector v = new Vector();
			long timeMS = c.getTime().getTime();
			Timestamp d = new Timestamp(timeMS);
			// Throws if no table has been loaded for this zone; updateTable or addTrans must run
			// first.
			v = (Vector)TIMEZONETAB.zonetab.get(new Integer(hashkey & 0x1FF));
			Enumeration enumeration = v.elements();
			
			int i = 0;
			while (enumeration.hasMoreElements())
			{
				if (d.before(((OffsetDST)enumeration.nextElement()).getTimestamp()))
				{
					// A date earlier than the first transition has no offset to use.
					if (i == 0)
					{
						throw new SQLException();
					}
					break;
				}
				else
				{
					i++;
				}

			}
			// When the date is after every transition, i equals the size and the last record is
			// used.
			int i3 = i - 1;
			int offset = ((OffsetDST)v.elementAt(i3)).getOFFSET();
			return offset;
		}

		/// <summary>
		/// Looks up the zone records around the first day of the date's month, stores the offset
		/// and DST flag that apply in odst, and returns 1 when the date falls in the hour a DST
		/// change makes ambiguous, otherwise 0.
		/// </summary>
		public static byte getLocalOffset(Calendar c, int hashkey, OffsetDST odst)
		{
			Vector d = new Vector();
			int count = 0;
			int retinfo = 0;
			Calendar cal = Calendar.getInstance();
			Calendar cal2 = Calendar.getInstance();
			Calendar cal3 = Calendar.getInstance();
			// cal4 is the same object as cal3, so this sets the date being tested.
			Calendar cal4 = cal3;
			cal4.setTime(new Timestamp(c.getTime().getTime()));
			int i1 = 0;
			int dstFlag2 = 0;
			Calendar cal5 = Calendar.getInstance();
			cal5.set(1, cal3.get(1));
			cal5.set(2, cal3.get(2));
			cal5.set(5, 1);
			cal5.set(11, 0);
			cal5.set(12, 0);
			cal5.set(13, 0);
			cal5.set(14, 0);
			Timestamp timestamp = new Timestamp(cal5.getTime().getTime());
			Vector vector = (Vector)TIMEZONETAB.zonetab.get(new Integer(hashkey & 0x1FF));
			Enumeration enumeration = vector.elements();
			int i;
			for (i = 0; enumeration.hasMoreElements(); i++)
			{
				if (timestamp.before(((OffsetDST)enumeration.nextElement()).getTimestamp()))
				{
					if (i == 0)
					{
						throw new SQLException();
					}
					i1 = i - 1;
					dstFlag2 = i;
					count = i;
					break;
				}
			}
			// If no transition follows the start of the month, the last record applies and no
			// ambiguity check is made.
			if (i == vector.size())
			{
				count = i - 1;
			}
			else
			{
				int offset = ((OffsetDST)vector.elementAt(i1)).getOFFSET();
				int offset2 = ((OffsetDST)vector.elementAt(dstFlag2)).getOFFSET();
				int dstFlag = (sbyte)((OffsetDST)vector.elementAt(i1)).getDSTFLAG();
				int dstFlag3 = (sbyte)((OffsetDST)vector.elementAt(dstFlag2)).getDSTFLAG();
				cal.setTime(((OffsetDST)vector.elementAt(i1)).getTimestamp());
				cal2.setTime(((OffsetDST)vector.elementAt(dstFlag2)).getTimestamp());
				// The transition times are shifted by their own offsets so they compare against
				// local time.
				cal.add(10, offset / TIMEZONETAB.HOUR_MILLISECOND);
				cal.add(12, offset % TIMEZONETAB.HOUR_MILLISECOND / TIMEZONETAB.MINUTE_MILLISECOND);
				cal2.add(10, offset2 / TIMEZONETAB.HOUR_MILLISECOND);
				cal2.add(12, offset2 % TIMEZONETAB.HOUR_MILLISECOND / TIMEZONETAB.MINUTE_MILLISECOND);
				if (cal3.before(cal))
				{
					count -= 2;
				}
				else if (cal3.before(cal2) && !cal3.equals(cal2))
				{
					count--;
				}
				else if (dstFlag < dstFlag3)
				{
					// Going into DST, the hour just before the change still belongs to the earlier
					// record.
					cal3.add(10, -1);
					if (cal3.before(cal))
					{
						count--;
					}
				}
				if (dstFlag < dstFlag3)
				{
					cal2.add(10, -1);
					if (cal2.after(c))
					{
						retinfo = 0;
					}
					else
					{
						cal2.add(10, 1);
						if (cal2.after(c))
						{
							retinfo = 1;
						}
						else
						{
							retinfo = 0;
						}
					}
				}
				else if (dstFlag3 < dstFlag)
				{
					cal2.add(10, 1);
					if (cal2.before(c))
					{
						retinfo = 0;
					}
					else
					{
						cal2.add(10, -1);
						if (cal2.after(c))
						{
							retinfo = 0;
						}
						else
						{
							retinfo = 1;
						}
					}
				}
			}
			odst.setOFFSET(((OffsetDST)vector.elementAt(count)).getOFFSET());
			odst.setDSTFLAG(((OffsetDST)vector.elementAt(count)).getDSTFLAG());
			return (byte)retinfo;
		}
		
		private static int[] getIDs()
		{
			int[] values = new int[TIMEZONETAB.zonetab.size()];
			int cnt = 0;
			Enumeration enumeration = TIMEZONETAB.zonetab.keys();
			while (enumeration.hasMoreElements())
			{
				values[cnt++] = ((Integer)enumeration.nextElement()).intValue();
			}
			return values;
		}
		
		// this method puts ids and latest transition time stamp to the time zone hashtable
		public static void addTrans(byte[] barr, int key)
		{
			int[] buf = new int[TIMEZONETAB.BYTE_SIZE];
			// barr[0] is a signed byte, so a count above 127 comes out negative and no records are
			// read.
			int count = (int)barr[0];
			Vector v = new Vector(count);
			int num;
			// Records start at index 1; the bound count*10 still covers the last record because
			// each starts at 1 + k*10.
			for (num = 1; num < count * TIMEZONETAB.BYTE_SIZE; num += TIMEZONETAB.BYTE_SIZE)
			{
				int i;
				for (i = 0; i < TIMEZONETAB.BYTE_SIZE; i++)
				{
					buf[i] = (int)barr[i + num];
				}
				// Each year byte is stored plus 100, so bytes 120 and 105 give year 2005.
				i = (buf[0] - 100) * 100 + (buf[1] - 100);
				Calendar cal = Calendar.getInstance();
				cal.set(1, i);
				cal.set(2, buf[2] - 1);
				cal.set(5, buf[3]);
				// Hour, minute and second bytes are stored plus one, so a byte of 1 means 0.
				cal.set(11, buf[4] - 1);
				cal.set(12, buf[5] - 1);
				cal.set(13, buf[6] - 1);
				cal.set(14, 0);
				long timeInMS = cal.getTime().getTime();
				int offset2 = (buf[7] - TIMEZONETAB.OFFSET_HOUR) * TIMEZONETAB.HOUR_MILLISECOND + (buf[8] - TIMEZONETAB.OFFSET_MINUTE) * TIMEZONETAB.MINUTE_MILLISECOND;
				int dstFlag = (sbyte)buf[9];
				v.addElement(new OffsetDST(new Timestamp(timeInMS), offset2, (byte)dstFlag));
			}
			// Replaces any earlier table for the same zone.
			TIMEZONETAB.zonetab.put(new Integer(key & 0x1FF), v);
		}
		
		// this method displays the Vector type time zone table
		public static void displayTable(int i)
		{
			Vector v = new Vector();
			Timestamp buf = new Timestamp(0L);
			v = (Vector)TIMEZONETAB.zonetab.get(new Integer(i));
			v.elements();
			int i2;
			for (i2 = 0; i2 < v.size(); i2++)
			{
				java.lang.System.@out.print(((OffsetDST)v.elementAt(i2)).getTimestamp().toString());
				java.lang.System.@out.print("    " + ((OffsetDST)v.elementAt(i2)).getOFFSET());
				java.lang.System.@out.println("    " + (int)(sbyte)((OffsetDST)v.elementAt(i2)).getDSTFLAG());
			}
		}
	}
}
