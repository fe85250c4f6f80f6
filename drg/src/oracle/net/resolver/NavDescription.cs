/*
 * Builds the connection options for one description into a ConnStrategy. The navigate method
 * resets the buffer, starts a DESCRIPTION, applies SDU, TDU and keep-alive settings, and then has
 * its children navigate. Without source routing, failover and load balancing pick those children;
 * with source routing, they are walked in order. Then closeNVPair adds CONNECT_DATA and the
 * service identifiers to every connection option in cs.cOpts added since the last close, and marks
 * each one done.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using oracle.net.nt;
using oracle.net.TNSAddress;
using System.Runtime.CompilerServices;


namespace oracle.net.resolver
{
	[SourceFile("Oracle_Net/oracle/net/resolver/NavDescription.java")]
	[Implements(new string[] { "oracle.net.resolver.NavSchemaObject" })]
public class NavDescription : Description, SchemaObject, NavSchemaObject
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		public NavDescription(SchemaObjectFactoryInterface sofi) : 
			base(sofi)
		{
			activeChildren = new java.util.Vector(1, 10);
			done = false;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private bool backwardCompatibilityCase(java.util.Vector a, ConnStrategy b)
		{
			// The case needs exactly one child, that child's isA must report 1, and that address
			// list must not itself use source routing.
			if (a.size() != 1 || ((NavSchemaObject) a.elementAt(0)).isA() != 1 || ((NavAddressList) a.elementAt(0)).sourceRoute)
			{
				return false;
			}
			NavAddressList c = (NavAddressList) a.elementAt(0);
			int d = c.getChildrenSize();
			// An empty list fails, and the loop below rejects any child whose type is not 0, so
			// only a non-empty list of type-0 children qualifies.
			if (d == 0)
			{
				return false;
			}
			for (int e = 0; e < d; e++)
			{
				if (c.getChildrenType(e) != 0)
				{
					return false;
				}
			}
			return true;
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		private void setConnectionOption(ConnStrategy a, java.lang.StringBuffer b)
		{
			b.append("(ADDRESS_LIST=");
			NavAddressList c = (NavAddressList) children.elementAt(0);
			NavAddress d = c.getChild(0);
			int e = c.getChildrenSize();
			d.navigate(a, b);
			
			// The other addresses only append through addToString; the closing parenthesis goes to
			// the newest connection option, not to b.
			for (int f = 1; f < e; f++)
			{
				c.getChild(f).addToString(a);
			}
			((ConnOption) a.cOpts.elementAt(a.cOpts.size() - 1)).conn_data.append(")");
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void closeNVPair(ConnStrategy cs)
		{
			// Walks back from the newest option and stops at the first one already done. For
			// example, with three options where only index 0 is done, indices 2 and 1 are closed.
			int a = cs.cOpts.size() - 1;
			while (a >= 0 && !((ConnOption) cs.cOpts.elementAt(a)).done)
			{
				ConnOption b = (ConnOption) cs.cOpts.elementAt(a);
				if (sourceRoute)
				{
					b.conn_data.append("(SOURCE_ROUTE=yes)");
				}
				
				b.conn_data.append("(CONNECT_DATA=");
				b.conn_data.append("(CID=(PROGRAM=)(HOST=__jdbc__)(USER=))");
				b.conn_data.append(connectData);
				b.conn_data.append(")");
				if (SID != null)
				{
					b.sid = SID;
				}
				
				if (serviceName != null)
				{
					b.service_name = serviceName;
				}
				
				if (instanceName != null)
				{
					b.instance_name = instanceName;
				}
				
				if (sslServerCertDN != null)
				{
					b.sslServerCertDN = sslServerCertDN;
				}
                
				// This second parenthesis, after the one ending CONNECT_DATA, ends the enclosing
				// element in conn_data.
				b.conn_data.append(")");
				b.done = true;
				a += -1;
			}
		}

		private java.util.Vector activeChildren;
		private int descProcessed;
		private bool done;

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual void navigate(ConnStrategy cs, java.lang.StringBuffer sb)
		{
			sb.setLength(0);
			sb.append("(DESCRIPTION=");
			// A non-numeric SDU throws before TDU is parsed, so both keep their earlier values and
			// the exception is ignored.
			try
			{
				if (SDU != null)
				{
					cs.sdu = global::java.lang.Integer.parseInt(SDU);
				}	
				
				if (TDU != null)
				{
					cs.tdu = global::java.lang.Integer.parseInt(TDU);
				}
			}
			catch (java.lang.Exception)
			{
			}
			cs.addSocketOptions(keepAlive);
			if (!sourceRoute)
			{
				// Without source routing, failover and load balancing choose which children take
				// part, and each one navigates in turn.
				activeChildren = NavDescriptionList.setActiveChildren(children, failover, loadBalance);
				for (int a = 0; a < activeChildren.size(); a++)
				{
					((NavSchemaObject) activeChildren.elementAt(a)).navigate(cs, sb);
				}
				closeNVPair(cs);
				done = true;
				return;
			}
			
			if (backwardCompatibilityCase(children, cs))
			{
				setConnectionOption(cs, sb);
			}
			else
			{
				// With source routing, only the first child navigates, and the rest add their text
				// to the newest option through addToString.
				activeChildren = children;
				((NavSchemaObject) activeChildren.elementAt(0)).navigate(cs, sb);
				int i;
				for (i = 1; i < activeChildren.size(); i++)
				{
					((NavSchemaObject) activeChildren.elementAt(i)).addToString(cs);
				}
			}
			closeNVPair(cs);
			done = true;
		}

		// Does nothing, so a description reached through addToString adds no text.
		public virtual void addToString(ConnStrategy cs)
		{
		}
	}
} // namespace oracle.net.resolver
