/*
 * Maps a numeric type code to a new schema object built with this factory: 0 gives an Address, 1
 * an AddressList, 2 a Description, 3 a DescriptionList and 4 a ServiceAlias.
 */
using System;
using IKVM.Attributes;
using IKVM.Runtime;
using System.Runtime.CompilerServices;


namespace oracle.net.TNSAddress
{
    [Implements(new string[] { "oracle.net.TNSAddress.SchemaObjectFactoryInterface" })]
	[SourceFile("Oracle_Net/oracle/net/TNSAddress/SchemaObjectFactory.java")]
public class SchemaObjectFactory : java.lang.Object, SchemaObjectFactoryInterface
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		public SchemaObjectFactory()
		{
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public virtual SchemaObject create(int i)
		{
			switch (i)
			{
				case 0:
					return new Address(this);
				case 1:
					return new AddressList(this);
				case 2:
					return new Description(this);
				case 3:
					return new DescriptionList(this);
				case 4:
					return new ServiceAlias(this);
				// Any other code, including negatives, yields null instead of throwing, so callers
				// must check the result.
				default:
					return null;
			}
		}
	}
}
