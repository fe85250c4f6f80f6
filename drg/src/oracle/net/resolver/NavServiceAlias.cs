/*
 * Lets a service alias take part in navigation by handing the connection strategy to its single
 * child, which must implement NavSchemaObject, otherwise the cast fails. addToString does nothing.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System.Runtime.CompilerServices;

using java.lang;

namespace oracle.net.resolver{
[ Implements(new string[]{ "oracle.net.resolver.NavSchemaObject" })]
[ SourceFile(null) ]
public class NavServiceAlias : oracle.net.TNSAddress.ServiceAlias, oracle.net.TNSAddress.SchemaObject, NavSchemaObject
{
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public virtual void navigate(oracle.net.nt.ConnStrategy cs, java.lang.StringBuffer sb)
  {
    java.lang.StringBuffer stringBuffer = new java.lang.StringBuffer("");
    ((NavSchemaObject) this.child).navigate(cs, stringBuffer);
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public NavServiceAlias(oracle.net.TNSAddress.SchemaObjectFactoryInterface sofi) : base(sofi){}
  
  public virtual void addToString(oracle.net.nt.ConnStrategy cs){}
}
}
