/*
 * Resolves a connect name by asking naming adapters in a configured order. The constructor stores
 * the TNS admin value. When that value is non-null, it builds the read path from the
 * oracle.net.names.directory_path system property, or uses the default TNSNAMES, HOSTNAME order,
 * and registers an adapter under each of those two names in adapterHash. resolveName then tries
 * each adapter on the read path until one returns a non-null result. When there is no TNS admin
 * value, resolveName uses a new HostnameNamingAdapter directly. Only TNSNAMES and HOSTNAME are
 * accepted as read-path entries.
 */
using IKVM.Attributes;
using IKVM.Runtime;
using System;
using System.Runtime.CompilerServices;

using java.util;
using oracle.net.ns;
using oracle.net.nl;

namespace oracle.net.resolver{

[ SourceFile(null) ]
public class NameResolver : java.lang.Object{
  
  private string tnsAdmin;
  
  /// <summary>
  /// Upper-cased adapter names in lookup order. It stays null when tnsAdmin is null, which is why
  /// resolveName takes a separate branch in that case.
  /// </summary>
  private string[] readPath;
  
  /// <summary>
  /// Keys are the same upper-case names stored in readPath, so a readPath entry missing from this
  /// map would yield a null adapter.
  /// </summary>
  private Hashtable adapterHash;
  
  private const bool DEBUG = false;
  
  [ Modifiers(Modifiers.Private | Modifiers.Static | Modifiers.Final) ]
  private static string[] DEFAULT_SEARCH_PATH;
  
  private const string TNS_ADMIN_PROPERTY = "oracle.net.tns_admin";
  
  private const string READ_PATH_PROPERTY = "oracle.net.names.directory_path";
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ SpecialName ]
  public static void staticInit(){}
  
  static NameResolver()
  {
    // The default order also serves as the list of valid names for checkForValidAdapter.
    NameResolver.DEFAULT_SEARCH_PATH = new string[]{ "TNSNAMES", "HOSTNAME" };
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  public virtual string resolveName(string str)
  {
    // A null name, or one that is blank after trimming, fails early with code 120.
    if (str == null)
    {
      int num = 120;
      throw new NetException(num);
    }
    string str1 = java.lang.String.instancehelper_trim(str);
    if (java.lang.String.instancehelper_length(str1) == 0)
    {
      int num1 = 120;
      throw new NetException(num1);
    }
    string empty = null;
    if (this.tnsAdmin == null)
    {
      // Without a TNS admin value only the host-name adapter is consulted, and a null result from
      // it is returned as is instead of raising code 122.
      empty = new HostnameNamingAdapter().resolve(str1);
    }
    else
    {
      // The loop stops at the first non-null result. A NetException from one adapter is swallowed
      // so the next one is tried. With the path TNSNAMES, HOSTNAME, a TNSNAMES failure, whether
      // thrown or returned as null, falls through to HOSTNAME.
      for (int i = 0; (empty == null) && i < this.readPath.Length; i++)
      {
        NamingAdapterInterface namingAdapterInterface = (NamingAdapterInterface) this.adapterHash.get((object) this.readPath[i]);
        try
        {
          empty = namingAdapterInterface.resolve(str1);
        }
        catch (NetException)
        {
        }
      }
      if (empty == null)
      {
        int num2 = 122;
        // The error message quotes the original name as passed in, before trimming.
        string str2 = new java.lang.StringBuffer().append("\"").append(str).append("\"").toString();
        throw new NetException(num2, str2);
      }
    }
    return empty;
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  private void bootNameResolver()
  {
    if (this.tnsAdmin != null)
    {
      // The read path is validated before any adapter is built, so an invalid property throws
      // before adapterHash is filled.
      this.setReadPath();
      this.addAdapters();
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  private void setReadPath()
  {
    bool flag = true;
    string[] userReadPath = this.getUserReadPath();
    if (userReadPath == null)
    {
      this.setDefaultPath();
    }
    else
    {
      java.util.ArrayList arrayList = new java.util.ArrayList();
      for (int i = 0; i < userReadPath.Length; i++)
      {
        // Unknown names are dropped without error, and duplicates are removed case-insensitively
        // in first-seen order. For example, "hostname, TNSNAMES, HOSTNAME" becomes HOSTNAME,
        // TNSNAMES.
        if (this.checkForValidAdapter(userReadPath[i]) == flag)
        {
          string str = userReadPath[i];
          str = java.lang.String.instancehelper_toUpperCase(str);
          if (!arrayList.contains((object) str))
          {
            arrayList.add((object) java.lang.String.instancehelper_toUpperCase(userReadPath[i]));
          }
        }
      }
      int count = arrayList.size();
      // A property that names only unknown adapters fails with code 121 instead of falling back to
      // the default path.
      if (count == 0)
      {
        int num = 121;
        string str1 = " The Read path did not contain any valid adapters.";
        throw new NetException(num, str1);
      }
      this.readPath = new string[count];
      // toArray fills the pre-sized array in place because its length equals the list size.
      arrayList.toArray((object[]) this.readPath);
    }
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  private void addAdapters()
  {
    if ((object) this.adapterHash == null)
    {
      this.adapterHash = new Hashtable();
    }
    Hashtable obj = this.adapterHash;
    string str = "TNSNAMES";
    // The TNSNAMES adapter is built from the TNS admin value; the HOSTNAME adapter takes no
    // settings.
    object obj1 = new TNSNamesNamingAdapter(this.tnsAdmin);
    Hashtable hashtable = this.adapterHash;
    string str1 = "HOSTNAME";
    object obj2 = new HostnameNamingAdapter();
    obj.put((object) str, obj1);
    hashtable.put((object) str1, obj2);
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  private string[] getUserReadPath()
  {
    string[] stringArray;
    string str = java.lang.System.getProperty("oracle.net.names.directory_path");
    if (str == null)
    {
      stringArray = null;
    }
    else
    {
      str = java.lang.String.instancehelper_trim(str);
      if (java.lang.String.instancehelper_length(str) == 0)
      {
        stringArray = null;
      }
      else
      {
        // Wraps the property in name-value syntax so it parses as a list. "TNSNAMES,HOSTNAME"
        // becomes "(path=(TNSNAMES,HOSTNAME))", while a value that already starts with "(" only
        // gains "(path=" in front and ")" at the end.
        java.lang.StringBuffer stringBuffer = new java.lang.StringBuffer(str);
        if (stringBuffer.charAt(0) == '(')
        {
          stringBuffer.insert(0, "(path=").append(')');
        }
        else
        {
          stringBuffer.insert(0, "(path=(").append("))");
        }
        string str1 = stringBuffer.toString();
        NVFactory nVFactory = new NVFactory();
        try
        {
          NVPair nVPair = nVFactory.createNVPair(str1);
          // A parse result that is not a comma-separated list is rejected with code 121.
          if (nVPair.getRHSType() != NVPair.RHS_LIST || nVPair.getListType() != NVPair.LIST_COMMASEP)
          {
            int num = 121;
            string str2 = new java.lang.StringBuffer().append(" Read path specified is ").append(str).toString();
            throw new NetException(num, str2);
          }
          int listSize = nVPair.getListSize();
          string[] strArray = new string[listSize];
          for (int i = 0; i < listSize; i++)
          {
            strArray[i] = nVPair.getListElement(i).getName();
          }
          stringArray = strArray;
        }
        catch (InvalidSyntaxException)
        {
          int num1 = 121;
          string str3 = new java.lang.StringBuffer().append(" Read path specified is ").append(str).toString();
          throw new NetException(num1, str3);
        }
        catch (NLException)
        {
          int num2 = 121;
          // Unlike the syntax-error case above, this message shows the wrapped string rather than
          // the trimmed property value.
          string str4 = new java.lang.StringBuffer().append(" Read path specified is ").append(str1).toString();
          throw new NetException(num2, str4);
        }
      }
    }
    return stringArray;
  }
  
  private void setDefaultPath()
  {
    this.readPath = NameResolver.DEFAULT_SEARCH_PATH;
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  private bool checkForValidAdapter(string str)
  {
    // Case-insensitive membership test against the default adapter names.
    for (int i = 0; i < NameResolver.DEFAULT_SEARCH_PATH.Length; i++)
    {
      if (java.lang.String.instancehelper_equalsIgnoreCase(NameResolver.DEFAULT_SEARCH_PATH[i], str))
      {
        return true;
      }
    }
    return false;
  }
  
  [ MethodImpl(MethodImplOptions.NoInlining) ]
  [ Throws(new string[]{ "oracle.net.ns.NetException" }) ]
  protected internal NameResolver(string str){
    // tnsAdmin must be assigned before bootNameResolver runs, because that method reads it.
    this.tnsAdmin = str;
    this.bootNameResolver();
  }
}
}
