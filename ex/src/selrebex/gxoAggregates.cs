/*
 * Wraps an aggregate collection that a native library exposes through handles. Aggregates turns
 * each collection call into one AGRs call, selected by an operation ID and taking up to four
 * arguments. Lookups, Add and enumeration return new Aggregate wrappers around the handles that
 * come back. Each Aggregate property then reads or writes one field by ID through AGRGVar and
 * AGRSVar, so nothing is cached on the managed side and every read goes to the native object.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Drawing.Design;

namespace selrebex
{
	namespace EXPIVOTLib
	{
	
		public class Aggregate
		{
			[DllImport("expivot.net", EntryPoint = "AGRGVar")]
			internal static extern void AGRGVar(IntPtr Handle, int ID, ref Object Result);

			[DllImport("expivot.net", EntryPoint = "AGRSVar")]
			private static extern int AGRSVar(IntPtr Handle, int ID, Object Value);

			/// <summary>
			/// Result starts as an empty string, so if the native call leaves it unchanged the
			/// property reads as empty.
			/// </summary>
			string AGRGStr(IntPtr Handle, int ID)
			{		
				Object Result = "";
				AGRGVar(Handle, ID, ref Result); 
				return Result.ToString();
			}
			/// <summary>
			/// Handle given by Aggregates; each property passes it together with its field ID.
			/// </summary>
			internal System.IntPtr m_nHandle = System.IntPtr.Zero;
			internal Aggregate(System.IntPtr nHandle)
			{
				m_nHandle = nHandle;
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Indicates the key of the Aggregate object.")]
			public virtual System.String Key
			{
				get 
				{
					// Key has no setter. The field IDs used are 0 for Key, 1 for Base, 2 for Name,
					// 3 for Caption, 4 for ToolTip, 5 for FormatValue and 6 for FormatResult.
					return AGRGStr(m_nHandle, 0);
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the name of the Base Aggregate function to be used by current Aggregate object.")]
			public virtual string Base
			{
				get
				{			
					return AGRGStr(m_nHandle, 1);
				}
				set
				{	
					// The status returned by AGRSVar is discarded, here and in every other setter.
					AGRSVar(m_nHandle, 1, value);
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the name of the Aggregate to be displayed on the context menu.")]
			public virtual string Name
			{
				get
				{			
					return AGRGStr(m_nHandle, 2);
				}
				set
				{	
					AGRSVar(m_nHandle, 2, value);
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the caption of the Aggregate to be displayed on the column.")]
			public virtual string Caption
			{
				get
				{			
					return AGRGStr(m_nHandle, 3);
				}
				set
				{	
					AGRSVar(m_nHandle, 3, value);
				}
			}
	        
			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the expression to be applied on the value before passing to the aggregate function.")]
			public virtual string FormatValue
			{
				get
				{			
					return AGRGStr(m_nHandle, 5);
				}
				set
				{	
					AGRSVar(m_nHandle, 5, value);
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the expression to be applied on the result of the aggregate function.")]
			public virtual string FormatResult
			{
				get
				{			
					return AGRGStr(m_nHandle, 6);
				}
				set
				{	
					AGRSVar(m_nHandle, 6, value);
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Specifies the tooltip of the Aggregate to be displayed when the cursor hovers the object")]
			public virtual string ToolTip
			{
				get
				{			
					return AGRGStr(m_nHandle, 4);
				}
				set
				{	
					AGRSVar(m_nHandle, 4, value);
				}
			}            
		}

		public class Aggregates : IEnumerable
		{
			[DllImport("expivot.net", EntryPoint = "AGRs")]
			private static extern int AGRs(System.IntPtr Handle, int ID, Object P1, Object P2, Object P3, Object P4, ref Object result);

			protected IntPtr m_nHandle = System.IntPtr.Zero;

			internal Aggregates(System.IntPtr Handle)
			{
				 m_nHandle = Handle;
			}

			[Description("Returns a specific Aggregate of the Aggregates collection, giving its key.")]
			public Aggregate this[Object Key]
			{
				get
				{					
					object result = null;					
 					// Operation 0 looks up Key. Its int return is taken as the handle, and zero
 					// means there is no such aggregate, which gives null.
 					IntPtr pObj = (IntPtr)AGRs(m_nHandle, 0, Key, null, null, null, ref result);
					if (pObj != System.IntPtr.Zero)
					{
						return new Aggregate( pObj );
					}
					return null;
				}
			}

			[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
			[Category("Behavior")]
			[Description("Returns the number of objects in a collection.")]
			public int Count
			{
				get
				{					
 					object result = null;					
					// Operation 1 reports the count as its return value; result is not used.
					return AGRs(m_nHandle, 1, null, null, null, null, ref result);
				}
			}
			
			[Description("Adds a Aggregate object to the collection and returns a reference to the newly created o.")]
			public Aggregate Add(String Key, Object Base, Object Name, Object Caption)
			{
				object result = null;
	        	// Operation 2 creates the aggregate. The shorter overloads pass null for the
	        	// arguments they omit, so Add("k") is the same as Add("k", null, null, null).
	        	return new Aggregate( (IntPtr)AGRs(m_nHandle, 2, Key, Base, Name, Caption, ref result)); 
			}

			[Description("Adds a Aggregate object to the collection and returns a reference to the newly created o.")]
			public Aggregate Add(String Key, Object Base, Object Name)
			{
		        return Add(Key, Base, Name, null);
			}
			[Description("Adds a Aggregate object to the collection and returns a reference to the newly created o.")]
			public Aggregate Add(String Key, Object Base)
			{
				return Add(Key, Base, null, null);
			}

			[Description("Adds a Aggregate object to the collection and returns a reference to the newly created o.")]
			public Aggregate Add(String Key)
			{
				return Add(Key, null, null, null);
			}

			[Description("Removes a specific member from the Aggregates collection, using its key or its reference.")]
			public void Remove(Object Key)
			{    
                if ( Key != null )
                {
				    // An Aggregate passed in is replaced by its Key string before operation 3
				    // runs. The exact type is compared, so a subclass instance is passed through
				    // as it is. A null key removes nothing.
				    if (Key.GetType() == typeof(Aggregate))
				    {
					    Aggregate pAggregate = Key as Aggregate;
					    Key = pAggregate.Key;
			    	}
				    Object result = null;
				    AGRs(m_nHandle, 3, Key, null, null, null, ref result);
                }
			}

			[Description("Removes all objects in a collection.")]
			public void Clear()
			{		        
				object result = null;
				// Operation 4 empties the collection.
				AGRs(m_nHandle, 4, null, null, null, null, ref result);
			}

			protected List<Aggregate> innerList()
			{
				// Each call builds a fresh snapshot, so the arrays and enumerators made from it do
				// not follow later Add or Remove calls.
				List<Aggregate> list = new List<Aggregate>(); 

				object result = null;
				// Operation 5 fills result with an array of handles, and each one is converted
				// through Int32. A null result yields an empty list.
				AGRs(m_nHandle, 5, null, null, null, null, ref result);
				if (result != null)
				{
					Array pArr = result as Array;
					foreach (object a in pArr)
						list.Add(new Aggregate((IntPtr)Convert.ToInt32(a)));
				}

                return list;
			}

			public Aggregate[] ToArray()
			{
                return innerList().ToArray();
			}

			public System.Collections.IEnumerator GetEnumerator()
			{
				// Enumerates the snapshot from innerList; each item is a new Aggregate wrapper.
				return (System.Collections.IEnumerator)(innerList().GetEnumerator());
			}
		}
	}
}
