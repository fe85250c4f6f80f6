namespace gov.brivavik.tools.data
{
	/// <summary>
	/// Orders records ascending by the value of one attribute; records without a value come first.
	/// </summary>
	public class SortOrdering : java.lang.Object, java.util.Comparator
	{
		private string key;

		public SortOrdering(string key)
		{
			this.key = key;
		}

		public virtual int compare(object o1, object o2)
		{
			object v1 = ((GenericRecord)o1).valueForKey(key);
			object v2 = ((GenericRecord)o2).valueForKey(key);
			if (v1 == null)
			{
				return (v2 == null) ? 0 : -1;
			}
			if (v2 == null)
			{
				return 1;
			}
			return java.lang.Comparable.__Helper.compareTo(v1, v2);
		}
	}
}
