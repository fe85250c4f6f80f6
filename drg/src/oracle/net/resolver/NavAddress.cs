/*
 * Turns a single address into connection options: navigate creates one ConnOption that carries the
 * list text built so far plus this address's own text, while addToString only appends that text to
 * options still pending.
 */
namespace oracle.net.resolver
{
	public class NavAddress : oracle.net.TNSAddress.Address, NavSchemaObject
	{

		public NavAddress(oracle.net.TNSAddress.SchemaObjectFactoryInterface sofi):base(sofi)
		{
		}


		public virtual void  navigate(oracle.net.nt.ConnStrategy cs, java.lang.StringBuffer sb)
		{
			oracle.net.nt.ConnOption co = new oracle.net.nt.ConnOption();

			co.addr = this.addr;
			co.conn_data.append(sb.toString());
			co.conn_data.append(toString());
			cs.addOption(co);
		}


		public virtual void  addToString(oracle.net.nt.ConnStrategy cs)
		{
			string st = toString();
			// Walks back from the newest option and stops at the first one marked done.
			int cut = cs.cOpts.size() - 1;
			while (cut >= 0 && (!((oracle.net.nt.ConnOption) cs.cOpts.elementAt(cut)).done))
			{
				((oracle.net.nt.ConnOption) cs.cOpts.elementAt(cut)).conn_data.append(st);
				cut --;
			}
		}
	}
}
