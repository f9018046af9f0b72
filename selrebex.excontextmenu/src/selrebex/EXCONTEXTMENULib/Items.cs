using System;
using System.Runtime.InteropServices;
using System.Collections;


namespace selrebex.EXCONTEXTMENULib
{
	#region Items

	/// <summary>
	/// Items object.
	/// </summary>
	public class Items : IEnumerable {
		#region -

		/// <summary>
		/// Every operation goes through this one native entry point, and the second argument
		/// selects it. Here 0 looks up an item, 1 counts, 2 adds, 3 removes, 4 clears, 5 lists
		/// handles, and 6 and up read and write properties in pairs. The int return carries either
		/// a count or an item handle.
		/// </summary>
		[System.Runtime.InteropServices.DllImport("excontextmenu.net", EntryPoint="ITMs")]
		private static extern int ITMs(System.IntPtr Handle,int ID,object P1,object P2,object P3,object P4,ref object result);
		#endregion
		#region MethodsPropertiesEvents

		// Methods, Properties and Events
		/// <summary>
		/// Returns a specific Item of the Items collection, giving its identifier.
		/// </summary>
		[System.ComponentModel.Description("Returns a specific Item of the Items collection, giving its identifier.")]
		public virtual selrebex.EXCONTEXTMENULib.Item get_item(
			object ID) {
			object result = null;
	
			// A zero handle means no item matched the identifier, so null is returned rather than
			// a wrapper around a zero handle.
			System.IntPtr ret = (System.IntPtr)ITMs(m_nHandle, 0, ID, null, null, null, ref result);
            return ret!=System.IntPtr.Zero ? new selrebex.EXCONTEXTMENULib.Item(ret) : null;
		}

        #region GetEnumerator
        public System.Collections.IEnumerator GetEnumerator()
        {
            // Enumerates a fresh snapshot taken when this is called, so items added or removed
            // during the loop are not seen.
            return (System.Collections.IEnumerator)innerList().GetEnumerator();
        }
        #endregion

		/// <summary>
		/// Returns a specific Item of the Items collection, giving its identifier.
		/// </summary>
		[System.ComponentModel.Description("Returns a specific Item of the Items collection, giving its identifier.")]
		public selrebex.EXCONTEXTMENULib.Item this[
			object ID]
		{
			get
			{
				return get_item(ID);
			}
		}

        // Methods, Properties and Events.
		/// <summary>
		/// Returns the number of objects in a collection.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Returns the number of objects in a collection.")]
		public int Count
		{
			get
			{
				object result = null;
	
			// Operation 1 reports the count through the return value; the result slot is not used.
			return ITMs(m_nHandle, 1, null, null, null, null, ref result);
			}
		}

		/// <summary>
		/// Adds an Item object and returns a reference to the newly created object.
		/// </summary>
		[System.ComponentModel.Description("Adds an Item object and returns a reference to the newly created object.")]
		public selrebex.EXCONTEXTMENULib.Item Add(
			string Caption,
			object ItemType,
			object ID) {
			object result = null;
	
			// The returned handle is wrapped as is. Omitted ItemType and ID are passed as null in
			// the other overloads.
			return new selrebex.EXCONTEXTMENULib.Item((System.IntPtr)ITMs(m_nHandle, 2,Caption, ItemType, ID, null, ref result));
		}

		/// <summary>
		/// Adds an Item object and returns a reference to the newly created object.
		/// </summary>
		[System.ComponentModel.Description("Adds an Item object and returns a reference to the newly created object.")]
		public selrebex.EXCONTEXTMENULib.Item Add(
			string Caption,
			object ItemType) {
			object result = null;
	
			return new selrebex.EXCONTEXTMENULib.Item((System.IntPtr)ITMs(m_nHandle, 2,Caption, ItemType, null, null, ref result));
		}

		/// <summary>
		/// Adds an Item object and returns a reference to the newly created object.
		/// </summary>
		[System.ComponentModel.Description("Adds an Item object and returns a reference to the newly created object.")]
		public selrebex.EXCONTEXTMENULib.Item Add(
			string Caption) {
			object result = null;
	
			return new selrebex.EXCONTEXTMENULib.Item((System.IntPtr)ITMs(m_nHandle, 2,Caption, null, null, null, ref result));
		}

		/// <summary>
		/// Adds an Item object and returns a reference to the newly created object.
		/// </summary>
		[System.ComponentModel.Description("Adds an Item object and returns a reference to the newly created object.")]
		public selrebex.EXCONTEXTMENULib.Item Add(
			string Caption,
			selrebex.EXCONTEXTMENULib.ItemTypeEnum ItemType,
			int ID) {
			object result = null;
	
			// ItemType goes to the native side as a boxed enum; its underlying value is what
			// counts, so ItemTypeEnum member order matters.
			return new selrebex.EXCONTEXTMENULib.Item((System.IntPtr)ITMs(m_nHandle, 2,Caption, ItemType, ID, null, ref result));
		}

		/// <summary>
		/// Adds an Item object and returns a reference to the newly created object.
		/// </summary>
		[System.ComponentModel.Description("Adds an Item object and returns a reference to the newly created object.")]
		public selrebex.EXCONTEXTMENULib.Item Add(
			string Caption,
			selrebex.EXCONTEXTMENULib.ItemTypeEnum ItemType) {
			object result = null;
	
			return new selrebex.EXCONTEXTMENULib.Item((System.IntPtr)ITMs(m_nHandle, 2,Caption, ItemType, null, null, ref result));
		}

		/// <summary>
		/// Removes a specific member from the Items collection, using its identifier or its reference.
		/// </summary>
		[System.ComponentModel.Description("Removes a specific member from the Items collection, using its identifier or its reference.")]
		public void Remove(
			object ID) {
			object result = null;

			// A null identifier is ignored and nothing is removed.
			if (ID == null) return;

			// The type check is exact, so only an Item itself is turned into its ID here.
			// Instances of a type derived from Item are passed through unchanged.
			if (ID.GetType() == typeof(selrebex.EXCONTEXTMENULib.Item))
			{
				selrebex.EXCONTEXTMENULib.Item it = ID as selrebex.EXCONTEXTMENULib.Item;
				ID = it.ID;
			}
	
			ITMs(m_nHandle, 3,ID, null, null, null, ref result);
		}

		/// <summary>
		/// Removes all objects in a collection.
		/// </summary>
		[System.ComponentModel.Description("Removes all objects in a collection.")]
		public void Clear() {
			object result = null;
	
			ITMs(m_nHandle, 4, null, null, null, null, ref result);
		}

        /// <summary>
        /// Builds a new list on each call from the handles that operation 5 returns. A null result
        /// yields an empty list.
        /// </summary>
        protected System.Collections.Generic.List<Item> innerList()
        {
            System.Collections.Generic.List<Item> _InnerList = new System.Collections.Generic.List<Item>();
            object result = null;
            ITMs(m_nHandle, 5, null, null, null, null, ref result);
            if (result != null)
            {
                System.Array ar = result as System.Array;
                foreach (object r in ar)
                {
                    // Each handle passes through Int32, and Convert.ToInt32 throws
                    // OverflowException for values outside that range.
                    _InnerList.Add(new Item((System.IntPtr)System.Convert.ToInt32(r)));
                }
            }
            return _InnerList;
        }

        public Item[] ToArray()
        {
            return innerList().ToArray();
        }

		/// <summary>
		/// Loads or saves the Items collection using string representation.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Loads or saves the Items collection using string representation.")]
		public string ToString
		{
			get
			{
				// This property hides the inherited ToString() method. Operation 6 reads the text
				// and operation 7 loads it, and null reads come back as an empty string.
				object result = null;
	
				ITMs(m_nHandle, 6, null, null, null, null, ref result);
				return result == null ? "" : result.ToString();
			}
			set
			{
				object value2 = value;
			
				// Setters pass the new value in the ref result slot, not in P1, for every property
				// write in this class.
				ITMs(m_nHandle, 7, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Sorts the items in the submenu.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Sorts the items in the submenu.")]
		public virtual selrebex.EXCONTEXTMENULib.SubMenuSortOrderEnum SortOrder
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 8, null, null, null, null, ref result);
				// A null result maps to 0 (exSubMenuUnsorted). Unboxing with (int) requires a
				// boxed Int32, and any other boxed type throws InvalidCastException.
				return result == null ? ((selrebex.EXCONTEXTMENULib.SubMenuSortOrderEnum)(0)) : (selrebex.EXCONTEXTMENULib.SubMenuSortOrderEnum)(int)result;
			}
			set
			{
				object value2 = (object)value;
			
				ITMs(m_nHandle, 9, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the maximum number of visible items at one time.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the maximum number of visible items at one time.")]
		public virtual int VisibleItemsCount
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 10, null, null, null, null, ref result);
				// A null result reads as 0.
				return result == null ? 0 : (int)result;
			}
			set
			{
				object value2 = value;
			
				ITMs(m_nHandle, 11, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Retrieves or sets the popup's appearance.
		/// </summary>
		[System.ComponentModel.DefaultValue((selrebex.EXCONTEXTMENULib.MenuBorderEnum)(-1))]
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Retrieves or sets the popup's appearance.")]
		public virtual selrebex.EXCONTEXTMENULib.MenuBorderEnum PopupAppearance
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 12, null, null, null, null, ref result);
				// A null result reads as NoBorder (0).
				return result == null ? ((selrebex.EXCONTEXTMENULib.MenuBorderEnum)(0)) : (selrebex.EXCONTEXTMENULib.MenuBorderEnum)(int)result;
			}
			set
			{
				object value2 = (object)value;
			
				ITMs(m_nHandle, 13, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the padding (space between the menu border and the item content) to display the items.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the padding (space between the menu border and the item content) to display the items.")]
		public virtual string Padding
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 14, null, null, null, null, ref result);
				return result == null ? "" : result.ToString();
			}
			set
			{
				object value2 = value;
			
				ITMs(m_nHandle, 15, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the background color of the items.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the background color of the items.")]
		public virtual System.Drawing.Color BackColor
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 16, null, null, null, null, ref result);
				// BackColor and BackColor32 share operations 16 and 17. The Color form converts
				// through a Win32 COLORREF (0x00BBGGRR), so Color.Red becomes 255. A null result
				// gives Black, the same as 0 from BackColor32.
				return result == null ? System.Drawing.Color.Black : System.Drawing.ColorTranslator.FromWin32((int)result);
			}
			set
			{
				object value2 = System.Drawing.ColorTranslator.ToWin32(value);
			
				ITMs(m_nHandle, 17, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the background color of the items.
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the background color of the items.")]
		public virtual int BackColor32
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 16, null, null, null, null, ref result);
				// This is the raw COLORREF value of the same slot that BackColor reads; 255 here
				// is red.
				return result == null ? 0 : (int)result;
			}
			set
			{
				object value2 = value;
			
				ITMs(m_nHandle, 17, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the hot background color of the items ( when the cursor hovers the items ).
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the hot background color of the items ( when the cursor hovers the items ).")]
		public virtual System.Drawing.Color HotBackColor
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 18, null, null, null, null, ref result);
				// HotBackColor and HotBackColor32 share operations 18 and 19, with the same
				// COLORREF conversion as BackColor.
				return result == null ? System.Drawing.Color.Black : System.Drawing.ColorTranslator.FromWin32((int)result);
			}
			set
			{
				object value2 = System.Drawing.ColorTranslator.ToWin32(value);
			
				ITMs(m_nHandle, 19, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Specifies the hot background color of the items ( when the cursor hovers the items ).
		/// </summary>
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Specifies the hot background color of the items ( when the cursor hovers the items ).")]
		public virtual int HotBackColor32
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 18, null, null, null, null, ref result);
				return result == null ? 0 : (int)result;
			}
			set
			{
				object value2 = value;
			
				ITMs(m_nHandle, 19, null, null, null, null, ref value2);
			}
		}

		/// <summary>
		/// Indicates additional colors, text, images that can be displayed on the items's background using the EBN string format.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Indicates additional colors, text, images that can be displayed on the items's background using the EBN string format.")]
		public virtual string BackgroundExt
		{
			get
			{
				object result = null;
	
				ITMs(m_nHandle, 20, null, null, null, null, ref result);
				return result == null ? "" : result.ToString();
			}
			set
			{
				object value2 = (object)value;
			
				ITMs(m_nHandle, 21, null, null, null, null, ref value2);
			}
		}

		#endregion
		#region Public & Private Members
		/// <summary>
		/// This is the native collection handle that every call passes. The internal constructor
		/// keeps Items creation inside this library.
		/// </summary>
		protected System.IntPtr m_nHandle = System.IntPtr.Zero;
		internal Items(System.IntPtr Handle) { m_nHandle = Handle; }
		#endregion
	}

	#endregion
}
#if EX_STANDALONE
namespace ex {
	#region HResultCode
	/// <summary>
	/// The type is uint because these HRESULT failure codes have the high bit set and exceed
	/// int.MaxValue.
	/// </summary>
	enum HResultCode : uint {
		#region General
		E_POINTER = 0x80004003,
		E_FAIL = 0x80004005,
		DISP_E_UNKNOWNNAME = 0x80020006,
		#endregion
	}
	#endregion
}
#endif
