namespace gov.brivavik.tools.data
{
	/// <summary>
	/// A table held in memory: its attributes and records, searched by equality on attributes.
	/// </summary>
	public class DataTable : java.lang.Object
	{
		private string tableName;

		private java.util.ArrayList attributes;

		private java.util.ArrayList records = new java.util.ArrayList();

		public DataTable(string name, java.util.ArrayList attributes)
		{
			this.tableName = name;
			this.attributes = attributes;
		}

		public virtual void add(GenericRecord record)
		{
			records.add(record);
		}

		/// <summary>
		/// A new list of the records whose value for every key of the filter equals the filter's
		/// value, in the given order (records that compare equal keep their table order).
		/// </summary>
		public virtual java.util.List getRecords(java.util.Map equalsFilter, SortOrdering ordering)
		{
			java.util.ArrayList result = new java.util.ArrayList();
			for (int i = 0; i < records.size(); i++)
			{
				GenericRecord record = (GenericRecord)records.get(i);
				bool match = true;
				java.util.Iterator keys = equalsFilter.keySet().iterator();
				while (match && keys.hasNext())
				{
					string key = (string)keys.next();
					object wanted = equalsFilter.get(key);
					object value = record.valueForKey(key);
					match = (wanted == null) ? (value == null) : wanted.Equals(value);
				}
				if (match)
				{
					result.add(record);
				}
			}
			if (ordering != null && result.size() > 1)
			{
				object[] sorted = result.toArray();
				java.util.Arrays.sort(sorted, ordering);
				result = new java.util.ArrayList(java.util.Arrays.asList(sorted));
			}
			return result;
		}
	}
}
