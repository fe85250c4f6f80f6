/*
 * Hands out one NameResolver per trimmed TNS admin value and keeps them in a static map, so
 * repeated calls with the same value get the same instance. Lookup and creation happen under a
 * monitor on the factory's Class object. That Class object is fetched lazily through classForName,
 * using a CallerID from the nested CallerIdImpl. Null is accepted as a key and yields a resolver
 * that resolves by host name only.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;

using ikvm.@internal;
using oracle.net.ns;

namespace oracle.net.resolver{

[ SourceFile(null) ]
public class NameResolverFactory : java.lang.Object{
  
  private static java.util.HashMap resolverMap;
  
  private const string TNS_ADMIN_PROPERTY = "oracle.net.tns_admin";
  
  private const bool DEBUG = false;
  
  internal static java.lang.Class factoryClass;
  
  [ SpecialName ]
  private static CallerID callerId;
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ SpecialName ]
  public static void staticInit(){}
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  public static NameResolver getNameResolver(string str)
  {
    if (str != null)
    {
      str = java.lang.String.instancehelper_trim(str);
    }
    // A value that is empty after trimming fails with code 119. Null passes this check and is used
    // as its own map key.
    if (str != null && java.lang.String.instancehelper_length(str) == 0)
    {
      int num = 119;
      throw new NetException(num);
    }
    java.lang.Class lockClass;
    if ((object) NameResolverFactory.factoryClass == null)
    {
      lockClass = NameResolverFactory.classForName("oracle.net.resolver.NameResolverFactory");
      NameResolverFactory.factoryClass = lockClass;
    }
    else
    {
      lockClass = NameResolverFactory.factoryClass;
    }
    java.lang.Class obj = lockClass;
    // The lock makes lookup and insert one step, so concurrent callers with the same value share
    // one resolver. The NameResolver constructor runs inside the lock, and if it throws
    // NetException no map entry is added.
    System.Threading.Monitor.Enter((object) obj);
    try
    {
      NameResolver nameResolver = (NameResolver) NameResolverFactory.resolverMap.get((object) str);
      if ((object) nameResolver == null)
      {
        nameResolver = new NameResolver(str);
        NameResolverFactory.resolverMap.put((object) str, (object) nameResolver);
      }
      return nameResolver;
    }
    finally
    {
      System.Threading.Monitor.Exit((object) obj);
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  internal static java.lang.Class classForName(string str)
  {
    try
    {
      // A ClassNotFoundException is rethrown as NoClassDefFoundError with the same message, so
      // callers see an unchecked error.
      return java.lang.Class.forName(str, NameResolverFactory.getCallerId());
    }
    catch (java.lang.ClassNotFoundException classNotFoundException)
    {
      string message = classNotFoundException.getMessage();
      throw new java.lang.NoClassDefFoundError(message);
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public NameResolverFactory(){}
  
  static NameResolverFactory()
  {
    NameResolverFactory.resolverMap = new java.util.HashMap();
  }
  
  [ SpecialName ]
  private static CallerID getCallerId()
  {
    // The CallerID is created on first use and reused for every later class lookup.
    if ((object) NameResolverFactory.callerId == null)
    {
      NameResolverFactory.callerId = new NameResolverFactory.CallerIdImpl();
    }
    return NameResolverFactory.callerId;
  }
  
  private sealed class CallerIdImpl : CallerID{
    internal CallerIdImpl(){}
  }
}
}
