using System;
using System.Collections;
using System.ComponentModel;
using System.Collections.Generic;
using System.Windows.Forms;
	
namespace selrebex.EXPIVOTLib
{
  /// <summary>
  /// The FormatContent object used by FormatContents collection.
  /// </summary>
  public class FormatContent
  {
    [System.Runtime.InteropServices.DllImport("expivot.net", EntryPoint="FCTGVar")]
    internal static extern void FCTGVar(IntPtr Handle,int ID,ref object Result);
    /// <summary>
    /// Calls FCTSVar method (see DLL specs)
    /// </summary>
    [System.Runtime.InteropServices.DllImport("expivot.net", EntryPoint="FCTSVar")]
    static extern int FCTSVar(IntPtr Handle,int ID,object Value);

    /// <summary>
    /// The native call overwrites val; if it leaves null, ToString throws.
    /// </summary>
    private string FCTGStr(IntPtr Handle, int ID)
    {
      object val = "";
      FCTGVar(Handle, ID, ref val);
      return val.ToString();
    }

    /// <summary>
    /// Native handle owned by the library; this wrapper never frees it.
    /// </summary>
    internal IntPtr m_nHandle = System.IntPtr.Zero; 
    internal FormatContent(IntPtr nHandle)
    {
      m_nHandle = nHandle;
    }
    /// <summary>
    /// Indicates the key of the FormatContent object.
    /// </summary>
    [Category("Behavior"), Description("Indicates the key of the FormatContent object."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
    public virtual string Key
    {
      get 
      {
        // Key is read-only here; the IDs passed to the native library select the property.
        return FCTGStr(m_nHandle, 0);
      }
    }

    /// <summary>
    /// Specifies the name of the FormatContent to be displayed on the context menu.
    /// </summary>
    [Category("Behavior"), Description("Specifies the name of the FormatContent to be displayed on the context menu."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
    public virtual string Name
    {
      get 
      {
        return FCTGStr(m_nHandle, 2);
      }
      set 
      {
        FCTSVar(m_nHandle, 2, value);
      }
    }

    /// <summary>
    /// Specifies the tooltip of the FormatContent to be displayed when the cursor hovers the object
    /// </summary>
    [Category("Behavior"), Description("Specifies the tooltip of the FormatContent to be displayed when the cursor hovers the object"), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
    public virtual string ToolTip
    {
      get
      {
        return FCTGStr(m_nHandle, 4);
      }
      set
      {
        FCTSVar(m_nHandle, 4, value);
      }
    }

    /// <summary>
    /// Specifies the expression to be applied on the result of the aggregate function.
    /// </summary>
    [Category("Behavior"), Description("Specifies the expression to be applied on the result of the aggregate function."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
    public virtual string Expression
    {
      get
      {
        return FCTGStr(m_nHandle, 6);
      }
      set
      {
        FCTSVar(m_nHandle, 6, value);
      }
    }

  }
  /// <summary>
  /// The FormatContents and FormatContent objects are used to programmatically customize the appearance of the pivot table. The FormatContents collection object includes a collection of FormatContent objects. Use the Add method to create a new FormatContent object, the Remove method to delete a specified FormatContent object, the Count property ot get the number of elements from the collection, or Clear method to remove all FormatContent objects.Use the Key property of the FormatContent object to define a custom format for a specified metric, or dimension.
  /// </summary>
  public class FormatContents : IEnumerable
  {

    /// <summary>
    /// Calls FCTs method (see DLL specs)
    /// </summary>
    [System.Runtime.InteropServices.DllImport("expivot.net", EntryPoint="FCTs")]
    static extern int FCTs(IntPtr Handle,int ID,object P1,object P2,object P3,object P4,ref object result);

    protected IntPtr m_nHandle = System.IntPtr.Zero;
    internal FormatContents(IntPtr Handle)
    {
      m_nHandle = Handle;
    }

    /// <summary>
    /// Returns a specific FormatContent of the FormatContents collection, giving its key.
    /// </summary>
    [Description("Returns a specific FormatContent of the FormatContents collection, giving its key.")]
    public FormatContent this[Object Key]
		{
			get
			{
        object retVal = null;
        // The native result doubles as a handle; zero means no item has that key, and null is
        // returned.
        IntPtr ret = (IntPtr)FCTs(m_nHandle, /*Item*/0, Key, null, null, null, ref retVal);
        if (ret != System.IntPtr.Zero)
        {
          return new FormatContent(ret);
        }
        return null;
			}
		}

    /// <summary>
    /// Returns the number of objects in a collection.
    /// </summary>
		[Category("Behavior"), Description("Returns the number of objects in a collection."), DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public int Count
		{
			get
			{
        object retVal = null;
        return FCTs(m_nHandle, /*Count*/1, null, null, null, null, ref retVal);
			}
		}


    /// <summary>
    /// Adds a FormatContent object to the collection and returns a reference to the newly created o.
    /// </summary>
    [Description("Adds a FormatContent object to the collection and returns a reference to the newly created o.")]
    public FormatContent Add(String Key, String Expression, Object Name)
    {
      object retVal = null;
      // The returned handle is wrapped without a zero check, unlike the indexer.
      return new FormatContent((IntPtr)FCTs(m_nHandle, /*Add*/2, Key, Expression, Name, null, ref retVal));
    }
    /// <summary>
    /// Adds a FormatContent object to the collection and returns a reference to the newly created o.
    /// </summary>
    [Description("Adds a FormatContent object to the collection and returns a reference to the newly created o.")]
    public FormatContent Add(String Key, String Expression)
    {
      return Add(Key, Expression, (Object)null);
    }

    /// <summary>
    /// Removes a specific member from the FormatContents collection, using its key or its reference.
    /// </summary>
    [Description("Removes a specific member from the FormatContents collection, using its key or its reference.")]
    public void Remove(Object Key)
    {
      if (Key != null)
      {
        // Only an exact FormatContent is unwrapped to its Key; subclasses are passed through as
        // they are.
        if (Key.GetType() == typeof(FormatContent))
        {
          FormatContent fc = Key as FormatContent;
          Key = fc.Key;
        }
        object retVal = null;
        FCTs(m_nHandle, /*Remove*/3, Key, null, null, null, ref retVal);
      }
    }

    /// <summary>
    /// Removes all objects in a collection.
    /// </summary>
    [Description("Removes all objects in a collection.")]
    public void Clear()
    {
      object retVal = null;
      FCTs(m_nHandle, /*Clear*/4, null, null, null, null, ref retVal);
    }

    /// <summary>
    /// Each call builds a new snapshot, so enumerating does not follow later changes to the
    /// collection.
    /// </summary>
    protected List<FormatContent> innerList()
    {
      List<FormatContent> collection = new List<FormatContent>();
      object obj = null;
      FCTs(m_nHandle, /*GetArray*/5, null, null, null, null, ref obj);
      if (obj != null)
      {
        System.Array vArray = obj as System.Array;
        foreach (object o in vArray)
        {
          // Converting through Int32 truncates handles that do not fit in 32 bits on 64-bit
          // processes.
          collection.Add(new FormatContent((System.IntPtr)Convert.ToInt32(o)));
        }
      }
      return collection;
    }

    /// <summary>
    /// Converts the collection to an array.
    /// </summary>
    public FormatContent[] ToArray()
    {
      List<FormatContent> collection = innerList();
      return collection.ToArray();
    }

    /// <summary>
    /// Returns an enumerator object that iterates through the collection
    /// </summary>
    public IEnumerator GetEnumerator()
    {
      return (IEnumerator)this.innerList().GetEnumerator();
    }


  }

}
