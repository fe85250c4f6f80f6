/*
 * Stores one row's values in a hash map keyed by attribute name, which DataTable filtering and
 * SortOrdering read through valueForKey. The typed readers convert whatever is stored: a missing
 * or null value gives null for text and zero for numbers.
 */
namespace gov.brivavik.tools.data
{
	/// <summary>
	/// One row of a DataTable: values by attribute name, with typed readers.
	/// </summary>
	public class GenericRecord : java.lang.Object
	{
		private DataTable table;

		private java.util.HashMap values = new java.util.HashMap();

		public GenericRecord(DataTable table)
		{
			this.table = table;
		}

		public virtual void setValueForKey(object value, string key)
		{
			values.put(key, value);
		}

		public virtual object valueForKey(string key)
		{
			return values.get(key);
		}

		public virtual string stringValueForKey(string key)
		{
			object value = values.get(key);
			return (value == null) ? null : java.lang.String.valueOf(value);
		}

		public virtual int intValueForKey(string key)
		{
			object value = values.get(key);
			// A missing key and a stored null both read as 0, so neither can be told apart from a
			// real zero.
			if (value == null)
			{
				return 0;
			}
			if (value is java.lang.Number)
			{
				// A fractional number is truncated, so 3.7 gives 3.
				return ((java.lang.Number)value).intValue();
			}
			// Other values are parsed from their trimmed text, so " 42 " gives 42.
			return java.lang.Integer.parseInt(java.lang.String.instancehelper_trim(java.lang.String.valueOf(value)));
		}

		public virtual double doubleValueForKey(string key)
		{
			object value = values.get(key);
			if (value == null)
			{
				return 0.0;
			}
			if (value is java.lang.Number)
			{
				return ((java.lang.Number)value).doubleValue();
			}
			return java.lang.Double.parseDouble(java.lang.String.valueOf(value));
		}
	}
}
