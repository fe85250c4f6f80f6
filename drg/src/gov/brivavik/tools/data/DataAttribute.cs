namespace gov.brivavik.tools.data
{
	/// <summary>
	/// One column of an in-memory table: its name (also the database column it is read from), the
	/// class of its values and whether it is part of the key.
	/// </summary>
	public class DataAttribute : java.lang.Object
	{
		private string attributeName;

		private java.lang.Class valueClass;

		private bool key;

		public DataAttribute(string name, java.lang.Class valueClass, bool isKey)
		{
			this.attributeName = name;
			this.valueClass = valueClass;
			this.key = isKey;
		}

		public DataAttribute(string name, System.Type valueType, bool isKey)
			: this(name, java.lang.Class.of(valueType), isKey)
		{
		}

		public virtual string name()
		{
			return attributeName;
		}
	}
}
