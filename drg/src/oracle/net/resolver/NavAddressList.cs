/*
 * Expands an address list into connection options on a ConnStrategy. navigate2 pushes
 * "(ADDRESS_LIST=" onto the shared prefix buffer and lets each active child add its options,
 * recursing into nested lists. It then closes the still-open options and cuts the buffer back to
 * its earlier length. With source routing only the first child creates options and the rest are
 * appended as text; otherwise the children come from NavDescriptionList.setActiveChildren, which
 * is given the failover and load-balance flags.
 */
using System;
using oracle.net.TNSAddress;
using oracle.net.nt;

namespace oracle.net.resolver
{
	public class NavAddressList : oracle.net.TNSAddress.AddressList, NavSchemaObject
	{
		private java.util.Vector activeChildren;
		private int sBuflength;

		public NavAddressList(oracle.net.TNSAddress.SchemaObjectFactoryInterface sofi):base(sofi)
		{
				activeChildren = new java.util.Vector(1, 10);
		}


		public virtual void  navigate(oracle.net.nt.ConnStrategy cs, java.lang.StringBuffer sb)
		{
			navigate2(cs, sb, 0);
		}


		private void  navigate2(oracle.net.nt.ConnStrategy cs, java.lang.StringBuffer sb, int level)
		{
			int childrenType = 0;
			// level counts nesting depth. The outermost call starts at 0 and is back at 0 only
			// after its own decrement, so nested lists never see 0 below.
			level ++;	
			sBuflength = sb.length();
			sb.append("(ADDRESS_LIST=");
			if (sourceRoute)
			{
				activeChildren = children;
                ((NavSchemaObject)activeChildren.elementAt(0)).navigate(cs, sb);
				for (int i = 1; i < activeChildren.size(); i++)
				{
                    ((NavSchemaObject)activeChildren.elementAt(i)).addToString(cs);
				}
			}
			else
			{
				activeChildren = oracle.net.resolver.NavDescriptionList.setActiveChildren(children, failover, loadBalance);
                for (int i = 0; i < activeChildren.size(); i++)
				{
                    // An isA() of 1 marks a nested address list, which is recursed into with the
                    // current depth instead of going through navigate.
                    if (((NavSchemaObject)activeChildren.elementAt(i)).isA() == 1)
					{
						childrenType = 1;
                        ((NavAddressList)activeChildren.elementAt(i)).navigate2(cs, sb, level);
					}
					else
					{
                        ((NavSchemaObject)activeChildren.elementAt(i)).navigate(cs, sb);
					}
				}
			}
			level --;
			// The outermost list that held nested lists, and any source-routed list, closes every
			// pending option; other lists close only as many options as they have children.
			if (level == 0 && childrenType == 1)
			{
				closeNVPair(cs, true);
			}
			else if (!sourceRoute) 
			{
				closeNVPair(cs, false);
			}
			else
			{
				closeNVPair(cs, true);
			}
			// Restoring the prefix length keeps this list's opening text out of options created by
			// later siblings.
			sb.setLength(sBuflength);
		}

		public virtual int getChildrenType(int i)
		{
            return ((NavSchemaObject)children.elementAt(i)).isA();
		}
        
		private void  closeNVPair(oracle.net.nt.ConnStrategy cs, bool v)
		{
			int closeAll;
			if (v)
			closeAll = 1;
			else
			closeAll = 0;
			// Example with closeAll 0, three pending options and two children: the newest two get
			// ')' and the loop stops at the third, because two have already been closed.
			int cut = cs.cOpts.size() - 1;
			while (cut >= 0 && (!((ConnOption) cs.cOpts.elementAt(cut)).done))
			{
				if (closeAll == 0)
				{
					if (cs.cOpts.size() - 1 - cut >= getChildrenSize())
					{
						break;
					}
				}
				// The source-route tags go inside the list, before its closing parenthesis.
				if (sourceRoute)
				{
					((ConnOption) cs.cOpts.elementAt(cut)).conn_data.append("(SOURCE_ROUTE=yes)");
					((ConnOption) cs.cOpts.elementAt(cut)).conn_data.append("(HOP_COUNT=0)");
				}
				((ConnOption) cs.cOpts.elementAt(cut)).conn_data.append(")");
				cut --;
			}	
		}


		/// <summary>
		/// Renders all children, not only the active ones; FAILOVER is written only when it is off
		/// and LOAD_BALANCE only when it is on.
		/// </summary>
		public override System.String toString()
		{
            string buf = "";
			buf = buf + "(ADDRESS_LIST=";
			for (int i = 0; i < children.size(); i++)
			{
				buf = buf + ((oracle.net.resolver.NavSchemaObject) children.elementAt(i)).ToString();
			}
			if (sourceRoute)
			{
				buf = buf + "(SOURCE_ROUTE=yes)(HOP_COUNT=0)";
			}
			if (loadBalance)
			{
				buf = buf + "(LOAD_BALANCE=yes)";
			}
			if (!failover)
			{
				buf = buf + "(FAILOVER=false)";
			}
			buf = buf + ")";
			return buf;
		}

		public virtual int getChildrenSize()
		{
			return children.size();
		}

		public virtual void  addToString(oracle.net.nt.ConnStrategy cs)
		{
			string st = toString();
			int cut = cs.cOpts.size() - 1;
			while (cut >= 0 && (!((ConnOption) cs.cOpts.elementAt(cut)).done))
			{
				((ConnOption) cs.cOpts.elementAt(cut)).conn_data.append(st);
				cut --;
			}
		}

		public virtual NavAddress getChild(int i)
		{
            return (NavAddress)children.elementAt(i);
		}
	}
}
