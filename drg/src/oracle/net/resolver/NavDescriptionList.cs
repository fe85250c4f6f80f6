/*
 * Expands a description list during navigation. setActiveChildren chooses which child descriptions
 * to visit from the failover and load-balance flags. navigate appends the opening DESCRIPTION_LIST
 * text to the buffer, then asks each chosen child to navigate into the same buffer with the same
 * connection strategy. descProcessed holds the index of the next child to visit.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;

using java.lang;

namespace oracle.net.resolver{

[ Implements(new string[]{ "oracle.net.resolver.NavSchemaObject" })]
[ SourceFile(null) ]
public class NavDescriptionList : oracle.net.TNSAddress.DescriptionList, oracle.net.TNSAddress.SchemaObject, NavSchemaObject
{

  private java.util.Vector activeChildren;
  
  private int descProcessed;
  
  private bool done;
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public static java.util.Vector setActiveChildren(java.util.Vector v, bool b1, bool b2)
  {
    // There are four cases. With neither flag, only the first child is kept. With load balance
    // alone, one child is picked at random. With failover alone, v itself is kept in its original
    // order. With both flags, all children are returned in random order.
    int num = b1 ? 1 : 0;
    int num1 = b2 ? 1 : 0;
    int num2 = v.size();
    java.util.Vector vector = new java.util.Vector(1, 10);
    java.util.Random random = new java.util.Random();
    java.util.BitSet bitSet = new java.util.BitSet(num2);
    if (num == 0)
    {
      if (num1 == 0)
      {
        // v must not be empty here, or elementAt(0) throws.
        vector.addElement((object) v.elementAt(0));
      }
      else
      {
        int num3 = java.lang.Math.abs(random.nextInt());
        int num4 = num2;
        int num5 = (num2 == -1) ? 0 : num3 % num4;
        vector.addElement((object) v.elementAt(num5));
      }
    }
    else if (num1 == 0)
    {
      // Returns the caller's vector itself, not a copy.
      vector = v;
    }
    else
    {
      for (int i = 0; i < num2; i++)
      {
        int num6;
        // Redraws until an index not yet marked in bitSet comes up, so each child is added once.
        // With 3 children, the last pick may take several draws.
        do
        {
          int num7 = java.lang.Math.abs(random.nextInt());
          int num8 = num2;
          int num9 = (num2 == -1) ? 0 : num7 % num8;
          num6 = num9;
        }
        while (bitSet.get(num6));
        bitSet.set(num6);
        vector.addElement((object) v.elementAt(num6));
      }
    }
    return vector;
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public NavDescriptionList(oracle.net.TNSAddress.SchemaObjectFactoryInterface sofi) : base(sofi){
    this.activeChildren = new java.util.Vector(1, 10);
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public virtual void navigate(oracle.net.nt.ConnStrategy cs, java.lang.StringBuffer sb)
  {
    sb.append("(DESCRIPTION_LIST=");
    // The choice is recomputed from the inherited children, failover and loadBalance each time
    // navigate runs.
    this.activeChildren = NavDescriptionList.setActiveChildren(this.children, this.failover, this.loadBalance);
    while (true)
    {
      // Visits children starting at descProcessed through to the end of activeChildren.
      if (this.descProcessed >= this.activeChildren.size())
      {
        break;
      }
      ((NavSchemaObject) this.activeChildren.elementAt(this.descProcessed)).navigate(cs, sb);
      this.descProcessed += 1;
    }
  }
  
  public virtual void addToString(oracle.net.nt.ConnStrategy cs){}
}
}
