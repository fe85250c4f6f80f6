/*
 * Maps a schema type code from 0 to 4 to the matching navigation subclass: address, address list,
 * description, description list or service alias. It passes itself to each new object as the
 * factory, so nested objects are built the same way. Any other code returns null.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;

using oracle.net.TNSAddress;

namespace oracle.net.resolver{

[ Implements(new string[]{ "oracle.net.TNSAddress.SchemaObjectFactoryInterface" })]
[ SourceFile(null) ]
public class NavSchemaObjectFactory : java.lang.Object, SchemaObjectFactoryInterface{
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public NavSchemaObjectFactory(){}
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  public virtual SchemaObject create(int i)
  {
    SchemaObject result = null;
    switch (i)
    {
      case 0:
        result = new NavAddress(this);
        break;
      case 1:
        result = new NavAddressList(this);
        break;
      case 2:
        result = new NavDescription(this);
        break;
      case 3:
        result = new NavDescriptionList(this);
        break;
      case 4:
        result = new NavServiceAlias(this);
        break;
    }
    return result;
  }
}
}
