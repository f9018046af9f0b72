namespace selrebex.EXGRIDLib
{

	using System;
	using System.Runtime.InteropServices;

	/// <summary>
	///		Items collection.
	/// </summary>
	public class Items
	{

        // Initialize unmanaged methods

		[DllImport("exgrid.net",EntryPoint="WIGInt")]
		private static extern int WIGInt(IntPtr Handle, int ID, int Item, object ColIndex);

		/// <summary>
		/// WIGInt2 takes six loosely typed slots, and each caller fills the slots it doesn't use
		/// with null. Which slot carries which argument differs per ID, so keep each caller's slot
		/// order as it is.
		/// </summary>
		[DllImport("exgrid.net",EntryPoint="WIGInt2")]
		private static extern int WIGInt2(IntPtr Handle, int ID, object P1, object P2, object P3, object P4 , object P5, object P6);

		[DllImport("exgrid.net",EntryPoint="WISInt")]
		private static extern void WISInt(IntPtr Handle, int ID, int Item, object ColIndex, int Value);

		[DllImport("exgrid.net",EntryPoint="WIGVar")]
		private static extern void WIGVar(IntPtr Handle, int ID, int Item, object ColIndex, ref object Result);

		[DllImport("exgrid.net",EntryPoint="WISVar")]
		private static extern void WISVar(IntPtr Handle, int ID, int Item, object ColIndex, object Value);

		[DllImport("exgrid.net",EntryPoint="WIGVar2")]
		private static extern void WIGVar2(IntPtr Handle, int ID, int Item, object ColIndex, object P1, object P2, object P3, object P4, ref object Result);

		[DllImport("gdi32.dll")]
		internal static extern bool DeleteObject(IntPtr hObject);

		/// <summary>
		/// This is the only state the instance holds, and every call forwards it. Two Items objects
		/// built over the same handle act on the same control.
		/// </summary>
		protected IntPtr m_nHandle = IntPtr.Zero;

		internal Items(IntPtr Handle)
		{
			// The handle is stored as given, with no check that it is non-zero or still valid.
			this.m_nHandle = Handle;
		}

		/// <summary>
		/// Adds a new item, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Adds a new item, and returns a handle to the newly created item.")]
		public virtual int AddItem(object Caption) 
		{
			// Every wrapper goes through one of a few native entry points, and the integer ID
			// picks which property or method the native side runs. The same ID is shared by a
			// getter and its setter, so changing an ID in one half breaks the pair.
			return WIGInt(m_nHandle, 1, 0, Caption);
		}

		/// <summary>
		/// Adds a new item, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Adds a new item, and returns a handle to the newly created item.")]
		public virtual int AddItem() 
		{
			// Same as AddItem(Caption) with a null caption in the column slot.
			return WIGInt(m_nHandle, 1, 0, null);
		}

		/// <summary>
		/// Inserts a new item, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item, and returns a handle to the newly created item.")]
		public virtual int InsertItem(int Parent, object UserData, object Value) 
		{
			// The parent handle rides in the first object slot, so it is boxed. UserData and Value
			// follow in the second and third slots.
			return WIGInt2(m_nHandle, 2, Parent, UserData, Value, null, null, null);
		}

		/// <summary>
		/// Inserts a new item, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item, and returns a handle to the newly created item.")]
		public virtual int InsertItem(int Parent, object Value) 
		{
			// Same native call as the three-argument overload, with null in the UserData slot.
			return WIGInt2(m_nHandle, 2, Parent, null, Value, null, null, null);
		}

		/// <summary>
		/// Removes a specific item
		/// </summary>
		[System.ComponentModel.Description("Removes a specific item")]
		public virtual void RemoveItem(int Item) 
		{
			WIGInt(m_nHandle, 3, Item, null);
		}

		/// <summary>
		/// Removes all items from the control.
		/// </summary>
		[System.ComponentModel.Description("Removes all items from the control.")]
		public virtual void RemoveAllItems() 
		{
			WIGInt(m_nHandle, 4, 0, null);
		}

		/// <summary>
		/// Ensures the given item is in the visible client area.
		/// </summary>
		[System.ComponentModel.Description("Ensures the given item is in the visible client area.")]
		public virtual void EnsureVisibleItem(int Item) 
		{
			// The trailing 0 only fills the value parameter that WISInt requires.
			WISInt(m_nHandle, 5, Item, null, 0);
		}

		/// <summary>
		/// Sorts the child items of the given parent item in the control.
		/// </summary>
		[System.ComponentModel.Description("Sorts the child items of the given parent item in the control.")]
		public virtual void SortChildren(int Item, object ColIndex, bool Ascending) 
		{
			// Ascending travels as 1 or 0 in the integer value slot.
			WISInt(m_nHandle, 6, Item, ColIndex, Ascending ? 1 : 0);
		}

		/// <summary>
		/// Changes the parent of the given item.
		/// </summary>
		[System.ComponentModel.Description("Changes the parent of the given item.")]
		public virtual void SetParent(int Item, int NewParent) 
		{
			// The new parent handle is sent through the integer value slot, not the column slot.
			WISInt(m_nHandle, 7, Item, null, NewParent);
		}

		/// <summary>
		/// Inserts a new item of ActiveX type, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item of ActiveX type, and returns a handle to the newly created item.")]
		public virtual int InsertControlItem(int Parent, string ControlID, string License) 
		{
			// ControlID goes in the second slot and License in the third. The overloads without a
			// license send null there.
			return WIGInt2(m_nHandle, 9, Parent, ControlID, License, null, null, null);
		}

		/// <summary>
		/// Inserts a new item of ActiveX type, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item of ActiveX type, and returns a handle to the newly created item.")]
		public virtual int InsertControlItem(int Parent, string ControlID) 
		{
			return WIGInt2(m_nHandle, 9, Parent, ControlID, null, null, null, null);
		}

		/// <summary>
		/// Inserts a new item of ActiveX type, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item of ActiveX type, and returns a handle to the newly created item.")]
		public virtual int InsertControlItem(string ControlID) 
		{
			// When no parent is given, 0 is passed as the parent handle.
			return WIGInt2(m_nHandle, 9, 0, ControlID, null, null, null, null);
		}

		/// <summary>
		/// Inserts a new item of ActiveX type, and returns a handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item of ActiveX type, and returns a handle to the newly created item.")]
		public virtual int InsertControlItem(string ControlID, string License) 
		{
			return WIGInt2(m_nHandle, 9, 0, ControlID, License, null, null, null);
		}

		/// <summary>
		/// Clears the cell's background color.
		/// </summary>
		[System.ComponentModel.Description("Clears the cell's background color.")]
		public virtual void ClearCellBackColor(int Item, object ColIndex) 
		{
			// The Clear methods pass 0 only to fill WISInt's value parameter. Each uses its own ID
			// and does not share one with the matching setter.
			WISInt(m_nHandle, 10, Item, ColIndex, 0);
		}

		/// <summary>
		/// Clears the cell's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Clears the cell's foreground color.")]
		public virtual void ClearCellForeColor(int Item, object ColIndex) 
		{
			WISInt(m_nHandle, 11, Item, ColIndex, 0);
		}

		/// <summary>
		/// Clears the item's background color.
		/// </summary>
		[System.ComponentModel.Description("Clears the item's background color.")]
		public virtual void ClearItemBackColor(int Item) 
		{
			WISInt(m_nHandle, 12, Item, null, 0);
		}

		/// <summary>
		/// Clears the item's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Clears the item's foreground color.")]
		public virtual void ClearItemForeColor(int Item) 
		{
			WISInt(m_nHandle, 13, Item, null, 0);
		}

		/// <summary>
		/// Retrieves the number of items.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of items.")]
		public virtual int ItemCount
		{
			get
			{
				// ID 108 is read with 0 in the item slot, because the count is not tied to any
				// item.
				return WIGInt(m_nHandle, 108, 0, null);
			}
		}

		/// <summary>
		/// Retrieves or sets the extra data for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the extra data for a specific item.")]
		public virtual object get_ItemData(int Item) 
		{
			object vResult = null;
			// The native side writes the variant into vResult. It starts as null so nothing stale
			// is returned if nothing is written.
			WIGVar(m_nHandle, 109, Item, null, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Retrieves or sets the extra data for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the extra data for a specific item.")]
		public virtual void set_ItemData(int Item, object pVal)
		{
			WISVar(m_nHandle, 109, Item, null, pVal);
		}

		/// <summary>
		/// Expands, or collapses, the child items of the specified item.
		/// </summary>
		[System.ComponentModel.Description("Expands, or collapses, the child items of the specified item.")]
		public virtual bool get_ExpandItem(int Item) 
		{
			// Any non-zero result counts as true, not only 1. All the bool getters below use the
			// same rule.
			if (WIGInt(m_nHandle, 110, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Expands, or collapses, the child items of the specified item.
		/// </summary>
		[System.ComponentModel.Description("Expands, or collapses, the child items of the specified item.")]
		public virtual void set_ExpandItem(int Item, bool pVal)
		{
			// Booleans cross as 1 and 0. The bool setters below follow the same encoding.
			WISInt(m_nHandle, 110, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a background color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a background color for a specific item.")]
		public virtual System.Drawing.Color get_ItemBackColor(int Item) 
		{
			// The native side stores OLE (BGR) colors. FromOle turns the raw int back into a
			// Color; for example, 0x000000FF reads back as Color.Red.
			return System.Drawing.ColorTranslator.FromOle((int)WIGInt(m_nHandle, 111, Item, null));
		}

		/// <summary>
		/// Retrieves or sets a background color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a background color for a specific item.")]
		public virtual void set_ItemBackColor(int Item, System.Drawing.Color pVal)
		{
			// ToOle packs the color as 0x00BBGGRR, so Color.Red is sent as 255.
			WISInt(m_nHandle, 111, Item, null, System.Drawing.ColorTranslator.ToOle(pVal));
		}

		/// <summary>
		/// Retrieves or sets a background color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a background color for a specific item.")]
		public virtual int get_ItemBackColor32(int Item) 
		{
			// Uses the same ID 111 as get_ItemBackColor, so the raw int here is the OLE value that
			// the Color overload converts.
			return WIGInt(m_nHandle, 111, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a background color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a background color for a specific item.")]
		public virtual void set_ItemBackColor32(int Item, int pVal)
		{
			// The int goes to the native side unchanged, so it must already be in OLE (BGR) form
			// and not ARGB.
			WISInt(m_nHandle, 111, Item, null, pVal);
		}

		/// <summary>
		/// Retrieves or sets a foreground color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a foreground color for a specific item.")]
		public virtual System.Drawing.Color get_ItemForeColor(int Item) 
		{
			// Same OLE conversion as the back color, on ID 112.
			return System.Drawing.ColorTranslator.FromOle((int)WIGInt(m_nHandle, 112, Item, null));
		}

		/// <summary>
		/// Retrieves or sets a foreground color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a foreground color for a specific item.")]
		public virtual void set_ItemForeColor(int Item, System.Drawing.Color pVal)
		{
			WISInt(m_nHandle, 112, Item, null, System.Drawing.ColorTranslator.ToOle(pVal));
		}

		/// <summary>
		/// Retrieves or sets a foreground color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a foreground color for a specific item.")]
		public virtual int get_ItemForeColor32(int Item) 
		{
			// Raw OLE value of the same ID 112 used by the Color overloads.
			return WIGInt(m_nHandle, 112, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a foreground color for a specific item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a foreground color for a specific item.")]
		public virtual void set_ItemForeColor32(int Item, int pVal)
		{
			WISInt(m_nHandle, 112, Item, null, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item should appear in bold.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in bold.")]
		public virtual bool get_ItemBold(int Item) 
		{
			if (WIGInt(m_nHandle, 113, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item should appear in bold.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in bold.")]
		public virtual void set_ItemBold(int Item, bool pVal)
		{
			WISInt(m_nHandle, 113, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item should appear in italic.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in italic.")]
		public virtual bool get_ItemItalic(int Item) 
		{
			if (WIGInt(m_nHandle, 114, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item should appear in italic.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in italic.")]
		public virtual void set_ItemItalic(int Item, bool pVal)
		{
			WISInt(m_nHandle, 114, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether  the item should appear in underline.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in underline.")]
		public virtual bool get_ItemUnderline(int Item) 
		{
			if (WIGInt(m_nHandle, 115, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether  the item should appear in underline.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in underline.")]
		public virtual void set_ItemUnderline(int Item, bool pVal)
		{
			WISInt(m_nHandle, 115, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether  the item should appear in strikeout.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in strikeout.")]
		public virtual bool get_ItemStrikeOut(int Item) 
		{
			if (WIGInt(m_nHandle, 116, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether  the item should appear in strikeout.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item should appear in strikeout.")]
		public virtual void set_ItemStrikeOut(int Item, bool pVal)
		{
			WISInt(m_nHandle, 116, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Returns or sets a value that determines whether a item can respond to user-generated events.
		/// </summary>
		[System.ComponentModel.Description("Returns or sets a value that determines whether a item can respond to user-generated events.")]
		public virtual bool get_EnableItem(int Item) 
		{
			if (WIGInt(m_nHandle, 117, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Returns or sets a value that determines whether a item can respond to user-generated events.
		/// </summary>
		[System.ComponentModel.Description("Returns or sets a value that determines whether a item can respond to user-generated events.")]
		public virtual void set_EnableItem(int Item, bool pVal)
		{
			WISInt(m_nHandle, 117, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets the item's height.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the item's height.")]
		public virtual int get_ItemHeight(int Item) 
		{
			return WIGInt(m_nHandle, 118, Item, null);
		}

		/// <summary>
		/// Retrieves or sets the item's height.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the item's height.")]
		public virtual void set_ItemHeight(int Item, int pVal)
		{
			WISInt(m_nHandle, 118, Item, null, pVal);
		}

		/// <summary>
		/// Retrieves the number of root objects into Items collection.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of root objects into Items collection.")]
		public virtual int RootCount
		{
			get
			{
				return WIGInt(m_nHandle, 119, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the handle of the root item giving its index into the root items collection.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the root item giving its index into the root items collection.")]
		public virtual int get_RootItem(int Position) 
		{
			// Position is a zero-based-or-not index into the root list, passed through the item
			// slot. The native side decides its range.
			return WIGInt(m_nHandle, 120, Position, null);
		}

		/// <summary>
		/// Retrieves the first child item of a specified item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the first child item of a specified item.")]
		public virtual int get_ItemChild(int Item) 
		{
			return WIGInt(m_nHandle, 121, Item, null);
		}

		/// <summary>
		/// Returns the handle of the parent item.
		/// </summary>
		[System.ComponentModel.Description("Returns the handle of the parent item.")]
		public virtual int get_ItemParent(int Item) 
		{
			return WIGInt(m_nHandle, 122, Item, null);
		}

		/// <summary>
		/// Retrieves the next sibling of the item in the parent's child list.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the next sibling of the item in the parent's child list.")]
		public virtual int get_NextSiblingItem(int Item) 
		{
			return WIGInt(m_nHandle, 123, Item, null);
		}

		/// <summary>
		/// Retrieves the previous sibling of the item in the parent's child list.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the previous sibling of the item in the parent's child list.")]
		public virtual int get_PrevSiblingItem(int Item) 
		{
			return WIGInt(m_nHandle, 124, Item, null);
		}

		/// <summary>
		/// Retrieves the number of children items.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of children items.")]
		public virtual int get_ChildCount(int Item) 
		{
			return WIGInt(m_nHandle, 125, Item, null);
		}

		/// <summary>
		/// Retrieves the handle of the first visible item into control.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the first visible item into control.")]
		public virtual int FirstVisibleItem
		{
			get
			{
				return WIGInt(m_nHandle, 126, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the handle of next visible item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of next visible item.")]
		public virtual int get_NextVisibleItem(int Item) 
		{
			return WIGInt(m_nHandle, 127, Item, null);
		}

		/// <summary>
		/// Retrieves the handle of previous visible item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of previous visible item.")]
		public virtual int get_PrevVisibleItem(int Item) 
		{
			return WIGInt(m_nHandle, 128, Item, null);
		}

		/// <summary>
		/// Checks if the specific item fits the control's client area.
		/// </summary>
		[System.ComponentModel.Description("Checks if the specific item fits the control's client area.")]
		public virtual bool get_IsItemVisible(int Item) 
		{
			if (WIGInt(m_nHandle, 129, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves the handle of item that has the focus.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of item that has the focus.")]
		public virtual int FocusItem
		{
			get
			{
				return WIGInt(m_nHandle, 130, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the cell's handle based on a specific column.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the cell's handle based on a specific column.")]
		public virtual int get_ItemCell(int Item, object ColIndex) 
		{
			// ColIndex stays an object all the way to the native side, so whatever the caller
			// passes is forwarded unchanged.
			return WIGInt(m_nHandle, 131, Item, ColIndex);
		}

		/// <summary>
		/// Gets the cell's display value.
		/// </summary>
		[System.ComponentModel.Description("Gets the cell's display value.")]
		public virtual string get_CellCaption(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 132, Item, ColIndex, ref vResult);
			// Any variant type is turned into text with ToString. Unlike get_FormatCell, no null
			// check comes before that call.
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Retrieves or sets the cell's background color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's background color.")]
		public virtual System.Drawing.Color get_CellBackColor(int Item, object ColIndex) 
		{
			// The cell colors use the same OLE conversion as the item colors, on IDs 133 and 134.
			return System.Drawing.ColorTranslator.FromOle((int)WIGInt(m_nHandle, 133, Item, ColIndex));
		}

		/// <summary>
		/// Retrieves or sets the cell's background color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's background color.")]
		public virtual void set_CellBackColor(int Item, object ColIndex, System.Drawing.Color pVal)
		{
			WISInt(m_nHandle, 133, Item, ColIndex, System.Drawing.ColorTranslator.ToOle(pVal));
		}

		/// <summary>
		/// Retrieves or sets the cell's background color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's background color.")]
		public virtual int get_CellBackColor32(int Item, object ColIndex) 
		{
			// Raw OLE value for ID 133, shared with the Color overloads.
			return WIGInt(m_nHandle, 133, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets the cell's background color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's background color.")]
		public virtual void set_CellBackColor32(int Item, object ColIndex, int pVal)
		{
			// Must already be an OLE (BGR) int; it is forwarded unchanged.
			WISInt(m_nHandle, 133, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets the cell's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's foreground color.")]
		public virtual System.Drawing.Color get_CellForeColor(int Item, object ColIndex) 
		{
			return System.Drawing.ColorTranslator.FromOle((int)WIGInt(m_nHandle, 134, Item, ColIndex));
		}

		/// <summary>
		/// Retrieves or sets the cell's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's foreground color.")]
		public virtual void set_CellForeColor(int Item, object ColIndex, System.Drawing.Color pVal)
		{
			WISInt(m_nHandle, 134, Item, ColIndex, System.Drawing.ColorTranslator.ToOle(pVal));
		}

		/// <summary>
		/// Retrieves or sets the cell's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's foreground color.")]
		public virtual int get_CellForeColor32(int Item, object ColIndex) 
		{
			// Raw OLE value for ID 134, shared with the Color overloads.
			return WIGInt(m_nHandle, 134, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets the cell's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's foreground color.")]
		public virtual void set_CellForeColor32(int Item, object ColIndex, int pVal)
		{
			// Must already be an OLE (BGR) int; it is forwarded unchanged.
			WISInt(m_nHandle, 134, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in bold.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in bold.")]
		public virtual bool get_CellBold(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 135, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in bold.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in bold.")]
		public virtual void set_CellBold(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 135, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in italic.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in italic.")]
		public virtual bool get_CellItalic(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 136, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in italic.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in italic.")]
		public virtual void set_CellItalic(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 136, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in underline.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in underline.")]
		public virtual bool get_CellUnderline(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 137, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in underline
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in underline")]
		public virtual void set_CellUnderline(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 137, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in strikeout.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in strikeout.")]
		public virtual bool get_CellStrikeOut(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 138, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the cell's caption should appear in strikeout
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the cell's caption should appear in strikeout")]
		public virtual void set_CellStrikeOut(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 138, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Returns or sets a value that determines whether a cell can respond to user-generated events.
		/// </summary>
		[System.ComponentModel.Description("Returns or sets a value that determines whether a cell can respond to user-generated events.")]
		public virtual bool get_CellEnabled(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 139, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Returns or sets a value that determines whether a cell can respond to user-generated events.
		/// </summary>
		[System.ComponentModel.Description("Returns or sets a value that determines whether a cell can respond to user-generated events.")]
		public virtual void set_CellEnabled(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 139, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets the extra data for a specific cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the extra data for a specific cell.")]
		public virtual object get_CellData(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 140, Item, ColIndex, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Retrieves or sets the extra data for a specific cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the extra data for a specific cell.")]
		public virtual void set_CellData(int Item, object ColIndex, object pVal)
		{
			WISVar(m_nHandle, 140, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a text that is used to show the tooltip's cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a text that is used to show the tooltip's cell.")]
		public virtual string get_CellToolTip(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 141, Item, ColIndex, ref vResult);
			// Converted with ToString, the same way as get_CellCaption.
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Retrieves or sets a text that is used to show the tooltip's cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a text that is used to show the tooltip's cell.")]
		public virtual void set_CellToolTip(int Item, object ColIndex, string pVal)
		{
			WISVar(m_nHandle, 141, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell's caption is painted using one or more lines.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell's caption is painted using one or more lines.")]
		public virtual bool get_CellSingleLine(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 142, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell's caption is painted using one or more lines.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell's caption is painted using one or more lines.")]
		public virtual void set_CellSingleLine(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 142, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a checkbox or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a checkbox or not.")]
		public virtual bool get_CellHasCheckBox(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 143, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a checkbox or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a checkbox or not.")]
		public virtual void set_CellHasCheckBox(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 143, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a radio button or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a radio button or not.")]
		public virtual bool get_CellHasRadioButton(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 144, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a radio button or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a radio button or not.")]
		public virtual void set_CellHasRadioButton(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 144, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a push button or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a push button or not.")]
		public virtual bool get_CellHasButton(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 145, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell has associated a push button or not.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell has associated a push button or not.")]
		public virtual void set_CellHasButton(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 145, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value indicating the radio group where the cell is contained.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating the radio group where the cell is contained.")]
		public virtual int get_CellRadioGroup(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 146, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value indicating the radio group where the cell is contained.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating the radio group where the cell is contained.")]
		public virtual void set_CellRadioGroup(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 146, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets the cell's state. Has effect only for check and radio cells.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's state. Has effect only for check and radio cells.")]
		public virtual int get_CellState(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 147, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets the cell's state. Has effect only for check and radio cells.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's state. Has effect only for check and radio cells.")]
		public virtual void set_CellState(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 147, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets the cell's state. Has effect only for check and radio cells.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's state. Has effect only for check and radio cells.")]
		public virtual int get_CellItem(int Cell) 
		{
			// A cell handle goes in the item slot here, not an item handle.
			return WIGInt(m_nHandle, 148, Cell, null);
		}

		/// <summary>
		/// Retrieves or sets an Image that is displayed on the cell's area.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets an Image that is displayed on the cell's area.")]
		public virtual int get_CellImage(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 149, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets an Image that is displayed on the cell's area.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets an Image that is displayed on the cell's area.")]
		public virtual void set_CellImage(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 149, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Selects or unselects a specific item.
		/// </summary>
		[System.ComponentModel.Description("Selects or unselects a specific item.")]
		public virtual bool get_SelectItem(int Item) 
		{
			if (WIGInt(m_nHandle, 150, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Selects or unselects a specific item.
		/// </summary>
		[System.ComponentModel.Description("Selects or unselects a specific item.")]
		public virtual void set_SelectItem(int Item, bool pVal)
		{
			WISInt(m_nHandle, 150, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Selects or unselects a specific item.
		/// </summary>
		[System.ComponentModel.Description("Selects or unselects a specific item.")]
		public virtual int SelectItem
		{
			get
			{
				// Returns the first entry of the selected items list, so with several items
				// selected only one handle comes back.
				return get_SelectedItem(0);
			}
			set
			{
				// Assigning only ever selects. It passes true, so this setter never unselects an
				// item.
				set_SelectItem(value, true);
			}
		}

		/// <summary>
		/// Counts the number of items that are selected into control.
		/// </summary>
		[System.ComponentModel.Description("Counts the number of items that are selected into control.")]
		public virtual int SelectCount
		{
			get
			{
				return WIGInt(m_nHandle, 151, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the selected item's handle given its index in selected items collection.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the selected item's handle given its index in selected items collection.")]
		public virtual int get_SelectedItem(int Index) 
		{
			// Index is a position in the selected list, not in the whole collection.
			return WIGInt(m_nHandle, 152, Index, null);
		}

		/// <summary>
		/// Adds an expand button to left side of the item even if the item has no child items.
		/// </summary>
		[System.ComponentModel.Description("Adds an expand button to left side of the item even if the item has no child items.")]
		public virtual bool get_ItemHasChildren(int Item) 
		{
			if (WIGInt(m_nHandle, 153, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Adds an expand button to left side of the item even if the item has no child items.
		/// </summary>
		[System.ComponentModel.Description("Adds an expand button to left side of the item even if the item has no child items.")]
		public virtual void set_ItemHasChildren(int Item, bool pVal)
		{
			WISInt(m_nHandle, 153, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves the number of visible items.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of visible items.")]
		public virtual int VisibleCount
		{
			get
			{
				return WIGInt(m_nHandle, 154, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the cell's handle that is checked on a specific radio group.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the cell's handle that is checked on a specific radio group.")]
		public virtual int get_CellChecked(int RadioGroup) 
		{
			// The radio group number travels in the item slot.
			return WIGInt(m_nHandle, 155, RadioGroup, null);
		}

		/// <summary>
		/// Retrieves the handle of the last visible item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the last visible item.")]
		public virtual int LastVisibleItem
		{
			get
			{
				// Sends 0 in the item slot, so it gives the same result as
				// get_LastVisibleItem(false).
				return WIGInt(m_nHandle, 157, 0, null);
			}
		}

		/// <summary>
		/// Retrieves the handle of the last visible item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the last visible item.")]
		public virtual int get_LastVisibleItem(bool Partially) 
		{
			// Partially is encoded as 1 or 0 in the item slot, not in the value slot.
			return WIGInt(m_nHandle, 157, Partially ? 1 : 0, null);
		}

		/// <summary>
		/// Retrieves a value indicating whether the SetParent method can be accomplished.
		/// </summary>
		[System.ComponentModel.Description("Retrieves a value indicating whether the SetParent method can be accomplished.")]
		public virtual bool AcceptSetParent(int Item, int NewParent) 
		{
			// NewParent is boxed into the column slot, which this ID reads as the candidate
			// parent.
			if (WIGInt(m_nHandle, 159, Item, NewParent) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Finds an item, looking for Caption in ColIndex colum. The searching starts at StartIndex item.
		/// </summary>
		[System.ComponentModel.Description("Finds an item, looking for Caption in ColIndex colum. The searching starts at StartIndex item.")]
		public virtual int get_FindItem(object Value, object ColIndex, int StartIndex) 
		{
			// The search value goes in the first slot, the column in the second and the start item
			// in the third. Compare get_FindItemData, which puts its start in the second slot.
			return WIGInt2(m_nHandle, 160, Value, ColIndex, StartIndex, null, null, null);
		}

		/// <summary>
		/// Finds an item, looking for Caption in ColIndex colum. The searching starts at StartIndex item.
		/// </summary>
		[System.ComponentModel.Description("Finds an item, looking for Caption in ColIndex colum. The searching starts at StartIndex item.")]
		public virtual int get_FindItem(object Value, object ColIndex) 
		{
			// The start defaults to 0.
			return WIGInt2(m_nHandle, 160, Value, ColIndex, 0, null, null, null);
		}

		/// <summary>
		/// Retrieves the item's ActiveX object being created when using the InsertControlItem property or the object being inserted using the InsertObjectItem property.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the item's ActiveX object being created when using the InsertControlItem property or the object being inserted using the InsertObjectItem property.")]
		public virtual object get_ItemObject(int Item) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 161, Item, null, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Specifies the item's appearance when the item hosts an ActiveX control.
		/// </summary>
		[System.ComponentModel.Description("Specifies the item's appearance when the item hosts an ActiveX control.")]
		public virtual AppearanceEnum get_ItemAppearance(int Item) 
		{
			// The raw int is cast to the enum without a range check, so undefined values pass
			// through as is.
			return (AppearanceEnum)WIGInt(m_nHandle, 162, Item, null);
		}

		/// <summary>
		/// Specifies the item's appearance when the item hosts an ActiveX control.
		/// </summary>
		[System.ComponentModel.Description("Specifies the item's appearance when the item hosts an ActiveX control.")]
		public virtual void set_ItemAppearance(int Item, AppearanceEnum pVal)
		{
			WISInt(m_nHandle, 162, Item, null, (int)pVal);
		}

		/// <summary>
		/// Retrieves the window's handle that hosts an ActiveX control when the item was created using InsertControlItem method.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the window's handle that hosts an ActiveX control when the item was created using InsertControlItem method.")]
		public virtual int get_ItemWindowHost(int Item) 
		{
			return WIGInt(m_nHandle, 163, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates a combination of window styles used to create the ActiveX window host.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates a combination of window styles used to create the ActiveX window host.")]
		public virtual int get_ItemWindowHostCreateStyle(int Item) 
		{
			return WIGInt(m_nHandle, 164, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates a combination of window styles used to create the ActiveX window host.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates a combination of window styles used to create the ActiveX window host.")]
		public virtual void set_ItemWindowHostCreateStyle(int Item, int pVal)
		{
			WISInt(m_nHandle, 164, Item, null, pVal);
		}

		/// <summary>
		/// Gets the cell's display value.
		/// </summary>
		[System.ComponentModel.Description("Gets the cell's display value.")]
		public virtual string get_ItemControlID(int Item) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 165, Item, null, ref vResult);
			// Converted with ToString, the same way as get_CellCaption.
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Retrieves the handle of the item given its index in Items collection.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the item given its index in Items collection.")]
		public virtual int this[int Index] 
		{
			get
			{
				// ID 0 maps an index to an item handle. get_ItemByIndex delegates here, so both
				// always agree.
				return WIGInt(m_nHandle, 0, Index, null);
			}
		}

		/// <summary>
		/// Retrieves the handle of the item given its index in Items collection.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the item given its index in Items collection.")]
		public virtual int get_ItemByIndex(int Index) 
		{
			return this[Index];
		}

		/// <summary>
		/// Returns the fully qualified path of the referenced item in the control.
		/// </summary>
		[System.ComponentModel.Description("Returns the fully qualified path of the referenced item in the control.")]
		public virtual string get_FullPath(int Item) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 166, Item, null, ref vResult);
			// The path text is produced by the native side using the current PathSeparator.
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Returns or sets the delimiter character used for the path returned by the FullPath and FindPath properties.
		/// </summary>
		[System.ComponentModel.Description("Returns or sets the delimiter character used for the path returned by the FullPath and FindPath properties.")]
		public virtual string PathSeparator
		{
			get
			{
				object sResult = null;
				WIGVar(m_nHandle, 167, 0, null, ref sResult);
				// The separator is not tied to any item, so 0 is passed in the item slot.
				return (string)sResult.ToString();
			}
			set
			{
				// The value is sent as a variant with no length check on the C# side.
				WISVar(m_nHandle, 167, 0, null, value);
			}
		}

		/// <summary>
		/// Finds an item given its path.
		/// </summary>
		[System.ComponentModel.Description("Finds an item given its path.")]
		public virtual int FindPath(string Path) 
		{
			// The path must use the current PathSeparator to match what get_FullPath returns.
			return WIGInt2(m_nHandle, 168, Path, null, null, null, null, null);
		}

		/// <summary>
		/// Retrieves the index of item into Items collection given its handle.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the index of item into Items collection given its handle.")]
		public virtual int get_ItemToIndex(int Item) 
		{
			return WIGInt(m_nHandle, 169, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the Picture object displayed by the cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the Picture object displayed by the cell.")]
		public virtual object get_CellPicture(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 170, Item, ColIndex, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the Picture object displayed by the cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the Picture object displayed by the cell.")]
		public virtual void set_CellPicture(int Item, object ColIndex, object pVal)
		{
			// The picture passes through IPDH.TRYImage before it is sent. The getter returns the
			// native variant without that step.
			WISVar(m_nHandle, 170, Item, ColIndex, IPDH.TRYImage(pVal));
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's position in the children list.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's position in the children list.")]
		public virtual int get_ItemPosition(int Item) 
		{
			return WIGInt(m_nHandle, 172, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's position in the children list.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's position in the children list.")]
		public virtual void set_ItemPosition(int Item, int pVal)
		{
			WISInt(m_nHandle, 172, Item, null, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell's button fits the cell's caption.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell's button fits the cell's caption.")]
		public virtual bool get_CellButtonAutoWidth(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 173, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the cell's button fits the cell's caption.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the cell's button fits the cell's caption.")]
		public virtual void set_CellButtonAutoWidth(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 173, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's width while it contains an ActiveX control.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's width while it contains an ActiveX control.")]
		public virtual int get_ItemWidth(int Item) 
		{
			return WIGInt(m_nHandle, 174, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's width while it contains an ActiveX control.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's width while it contains an ActiveX control.")]
		public virtual void set_ItemWidth(int Item, int pVal)
		{
			WISInt(m_nHandle, 174, Item, null, pVal);
		}

		/// <summary>
		/// Finds the item giving its data.
		/// </summary>
		[System.ComponentModel.Description("Finds the item giving its data.")]
		public virtual int get_FindItemData(object UserData, int StartIndex) 
		{
			// The start index sits in the second slot here, unlike get_FindItem, which puts it in
			// the third.
			return WIGInt2(m_nHandle, 175, UserData, StartIndex, null, null, null, null);
		}

		/// <summary>
		/// Finds the item giving its data.
		/// </summary>
		[System.ComponentModel.Description("Finds the item giving its data.")]
		public virtual int get_FindItemData(object UserData) 
		{
			// The start defaults to 0.
			return WIGInt2(m_nHandle, 175, UserData, 0, null, null, null, null);
		}

		/// <summary>
		/// Specifies whether the cell's is highlighted when the cursor mouse is over the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the cell's is highlighted when the cursor mouse is over the cell.")]
		public virtual bool get_CellHyperLink(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 176, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies whether the cell's is highlighted when the cursor mouse is over the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the cell's is highlighted when the cursor mouse is over the cell.")]
		public virtual void set_CellHyperLink(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 176, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates how the cell's caption is vertically aligned.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates how the cell's caption is vertically aligned.")]
		public virtual VAlignmentEnum get_CellVAlignment(int Item, object ColIndex) 
		{
			return (VAlignmentEnum)WIGInt(m_nHandle, 177, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates how the cell's caption is vertically aligned.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates how the cell's caption is vertically aligned.")]
		public virtual void set_CellVAlignment(int Item, object ColIndex, VAlignmentEnum pVal)
		{
			WISInt(m_nHandle, 177, Item, ColIndex, (int)pVal);
		}

		/// <summary>
		/// Retrieves or sets the item's font.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the item's font.")]
		public virtual System.Drawing.Font get_ItemFont(int Item) 
		{
			// The native side returns a font handle as a 32-bit int. FromHfont builds a new Font
			// object from it on every call.
			return System.Drawing.Font.FromHfont(new IntPtr(WIGInt(m_nHandle, 178, Item, null)));
		}

		/// <summary>
		/// Retrieves or sets the item's font.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the item's font.")]
		public virtual void set_ItemFont(int Item, System.Drawing.Font pVal)
		{
			// ToHfont creates a font handle each time, and it is passed as an int through the
			// value slot.
			IntPtr hFont = pVal.ToHfont();
			WISInt(m_nHandle, 178, Item, null, (int)hFont);
			DeleteObject(hFont);
		}

		/// <summary>
		/// Retrieves or sets the cell's font.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's font.")]
		public virtual System.Drawing.Font get_CellFont(int Item, object ColIndex) 
		{
			// Same handle-to-Font conversion as get_ItemFont.
			return System.Drawing.Font.FromHfont(new IntPtr(WIGInt(m_nHandle, 179, Item, ColIndex)));
		}

		/// <summary>
		/// Retrieves or sets the cell's font.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the cell's font.")]
		public virtual void set_CellFont(int Item, object ColIndex, System.Drawing.Font pVal)
		{
			// Same Font-to-handle conversion as set_ItemFont.
			IntPtr hFont = pVal.ToHfont();
			WISInt(m_nHandle, 179, Item, ColIndex, (int)hFont);
			DeleteObject(hFont);
		}

		/// <summary>
		/// Specifies how the cell's caption is displayed.
		/// </summary>
		[System.ComponentModel.Description("Specifies how the cell's caption is displayed.")]
		public virtual ValueFormatEnum get_CellValueFormat(int Item, object ColIndex) 
		{
			return (ValueFormatEnum)WIGInt(m_nHandle, 180, Item, ColIndex);
		}

		/// <summary>
		/// Specifies how the cell's caption is displayed.
		/// </summary>
		[System.ComponentModel.Description("Specifies how the cell's caption is displayed.")]
		public virtual void set_CellValueFormat(int Item, object ColIndex, ValueFormatEnum pVal)
		{
			WISInt(m_nHandle, 180, Item, ColIndex, (int)pVal);
		}

		/// <summary>
		/// Specifies an additional list of icons shown in the cell
		/// </summary>
		[System.ComponentModel.Description("Specifies an additional list of icons shown in the cell")]
		public virtual string get_CellImages(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 181, Item, ColIndex, ref vResult);
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Specifies an additional list of icons shown in the cell
		/// </summary>
		[System.ComponentModel.Description("Specifies an additional list of icons shown in the cell")]
		public virtual void set_CellImages(int Item, object ColIndex, string pVal)
		{
			WISVar(m_nHandle, 181, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the alignment of the cell's caption.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the alignment of the cell's caption.")]
		public virtual AlignmentEnum get_CellHAlignment(int Item, object ColIndex) 
		{
			return (AlignmentEnum)WIGInt(m_nHandle, 182, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the alignment of the cell's caption.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the alignment of the cell's caption.")]
		public virtual void set_CellHAlignment(int Item, object ColIndex, AlignmentEnum pVal)
		{
			WISInt(m_nHandle, 182, Item, ColIndex, (int)pVal);
		}

		/// <summary>
		/// Clears the cell's alignment.
		/// </summary>
		[System.ComponentModel.Description("Clears the cell's alignment.")]
		public virtual void ClearCellHAlignment(int Item, object ColIndex) 
		{
			WISInt(m_nHandle, 183, Item, ColIndex, 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the maximum height when the item's height is variable
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the maximum height when the item's height is variable")]
		public virtual int get_ItemMaxHeight(int Item) 
		{
			return WIGInt(m_nHandle, 184, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the maximum height when the item's height is variable
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the maximum height when the item's height is variable")]
		public virtual void set_ItemMaxHeight(int Item, int pVal)
		{
			WISInt(m_nHandle, 184, Item, null, pVal);
		}

		/// <summary>
		/// Specifies the number of items fixed on the top or bottom side of the control.
		/// </summary>
		[System.ComponentModel.Description("Specifies the number of items fixed on the top or bottom side of the control.")]
		public virtual int get_LockedItemCount(VAlignmentEnum Alignment) 
		{
			// The alignment enum is cast to int and carried in the item slot, so top and bottom
			// keep separate counts.
			return WIGInt(m_nHandle, 185, (int)Alignment, null);
		}

		/// <summary>
		/// Specifies the number of items fixed on the top or bottom side of the control.
		/// </summary>
		[System.ComponentModel.Description("Specifies the number of items fixed on the top or bottom side of the control.")]
		public virtual void set_LockedItemCount(VAlignmentEnum Alignment, int pVal)
		{
			// The alignment picks the side, and pVal is the count for that side.
			WISInt(m_nHandle, 185, (int)Alignment, null, pVal);
		}

		/// <summary>
		/// Retrieves the handle of the locked item.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the handle of the locked item.")]
		public virtual int get_LockedItem(VAlignmentEnum Alignment, int Index) 
		{
			// The alignment goes in the item slot and Index in the column slot.
			return WIGInt(m_nHandle, 186, (int)Alignment, Index);
		}

		/// <summary>
		/// Returns a value that indicates whether the item is locked or unlocked.
		/// </summary>
		[System.ComponentModel.Description("Returns a value that indicates whether the item is locked or unlocked.")]
		public virtual bool get_IsItemLocked(int Item) 
		{
			if (WIGInt(m_nHandle, 187, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies whether the item acts like a divider item. The value indicates the index of column used to define the divider's title.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item acts like a divider item. The value indicates the index of column used to define the divider's title.")]
		public virtual int get_ItemDivider(int Item) 
		{
			// The int is a column index, not a flag. How a non-divider item is reported is left to
			// the native side.
			return WIGInt(m_nHandle, 188, Item, null);
		}

		/// <summary>
		/// Specifies whether the item acts like a divider item. The value indicates the index of column used to define the divider's title.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item acts like a divider item. The value indicates the index of column used to define the divider's title.")]
		public virtual void set_ItemDivider(int Item, int pVal)
		{
			WISInt(m_nHandle, 188, Item, null, pVal);
		}

		/// <summary>
		/// Defines the type of line in the divider item.
		/// </summary>
		[System.ComponentModel.Description("Defines the type of line in the divider item.")]
		public virtual DividerLineEnum get_ItemDividerLine(int Item) 
		{
			return (DividerLineEnum)WIGInt(m_nHandle, 189, Item, null);
		}

		/// <summary>
		/// Defines the type of line in the divider item.
		/// </summary>
		[System.ComponentModel.Description("Defines the type of line in the divider item.")]
		public virtual void set_ItemDividerLine(int Item, DividerLineEnum pVal)
		{
			WISInt(m_nHandle, 189, Item, null, (int)pVal);
		}

		/// <summary>
		/// Defines the type of line in the divider item.
		/// </summary>
		[System.ComponentModel.Description("Defines the type of line in the divider item.")]
		public virtual DividerAlignmentEnum get_ItemDividerLineAlignment(int Item) 
		{
			// Reuses ID 190, which get_CellSortData and set_CellSortData also send with a column
			// argument.
			return (DividerAlignmentEnum)WIGInt(m_nHandle, 190, Item, null);
		}

		/// <summary>
		/// Defines the type of line in the divider item.
		/// </summary>
		[System.ComponentModel.Description("Defines the type of line in the divider item.")]
		public virtual void set_ItemDividerLineAlignment(int Item, DividerAlignmentEnum pVal)
		{
			WISInt(m_nHandle, 190, Item, null, (int)pVal);
		}

		/// <summary>
		/// Merges a list of cells.
		/// </summary>
		[System.ComponentModel.Description("Merges a list of cells.")]
		public virtual void MergeCells(object Cell1, object Cell2, object Options) 
		{
			// The return value of WIGInt2 is discarded. Options goes in the third slot.
			WIGInt2(m_nHandle, 191, Cell1, Cell2, Options, null, null, null);
		}

		/// <summary>
		/// Merges a list of cells.
		/// </summary>
		[System.ComponentModel.Description("Merges a list of cells.")]
		public virtual void MergeCells(object Cell1, object Cell2) 
		{
			// Forwards null as Options.
			MergeCells(Cell1, Cell2, null);
		}

		/// <summary>
		/// Unmerges a list of cells.
		/// </summary>
		[System.ComponentModel.Description("Unmerges a list of cells.")]
		public virtual void UnmergeCells(object Cell) 
		{
			// Only the first slot is used.
			WIGInt2(m_nHandle, 192, Cell, null, null, null, null, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the index of the cell that's merged to
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the index of the cell that's merged to")]
		public virtual object get_CellMerge(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 193, Item, ColIndex, ref vResult);
			// The variant is returned as is; its type depends on the native side.
			return (object)vResult;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the index of the cell that's merged to
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the index of the cell that's merged to")]
		public virtual void set_CellMerge(int Item, object ColIndex, object pVal)
		{
			WISVar(m_nHandle, 193, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Selects items by position.
		/// </summary>
		[System.ComponentModel.Description("Selects items by position.")]
		public virtual object SelectPos
		{
			get
			{
				object vResult = null;
				WIGVar(m_nHandle, 194, 0, null, ref vResult);
				return (object)vResult;
			}
			set
			{
				WISVar(m_nHandle, 194, 0, null, value);
			}
		}

		/// <summary>
		/// Splits a cell, and returns the inner created cell.
		/// </summary>
		[System.ComponentModel.Description("Splits a cell, and returns the inner created cell.")]
		public virtual int get_SplitCell(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 195, Item, ColIndex, ref vResult);
			// The variant is unboxed straight to int. A null or non-int result throws on this
			// cast.
			return (int)vResult;
		}

		/// <summary>
		/// Unsplits a cell.
		/// </summary>
		[System.ComponentModel.Description("Unsplits a cell.")]
		public virtual void UnsplitCell(int Item, object ColIndex) 
		{
			WISInt(m_nHandle, 196, Item, ColIndex, 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the width of the inner cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the width of the inner cell.")]
		public virtual int get_CellWidth(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 197, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the width of the inner cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the width of the inner cell.")]
		public virtual void set_CellWidth(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 197, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves the parent of an inner cell.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the parent of an inner cell.")]
		public virtual int get_CellParent(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 198, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves the inner cell
		/// </summary>
		[System.ComponentModel.Description("Retrieves the inner cell")]
		public virtual int get_InnerCell(int Item, object ColIndex, int Index) 
		{
			// The item, column and Index fill the first three slots.
			return WIGInt2(m_nHandle, 199, Item, ColIndex, Index, null, null, null);
		}

		/// <summary>
		/// Specifies whether the user can select the item.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the user can select the item.")]
		public virtual bool get_SelectableItem(int Item) 
		{
			if (WIGInt(m_nHandle, 200, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies whether the user can select the item.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the user can select the item.")]
		public virtual void set_SelectableItem(int Item, bool pVal)
		{
			WISInt(m_nHandle, 200, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether a user can resize the item at run-time.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether a user can resize the item at run-time.")]
		public virtual bool get_ItemAllowSizing(int Item) 
		{
			if (WIGInt(m_nHandle, 205, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether a user can resize the item at run-time.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether a user can resize the item at run-time.")]
		public virtual void set_ItemAllowSizing(int Item, bool pVal)
		{
			WISInt(m_nHandle, 205, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Specifies whether a column's editor is visible or hidden into the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether a column's editor is visible or hidden into the cell.")]
		public virtual EditorVisibleEnum get_CellEditorVisible(int Item, object ColIndex) 
		{
			return (EditorVisibleEnum)WIGInt(m_nHandle, 206, Item, ColIndex);
		}

		/// <summary>
		/// Specifies whether a column's editor is visible or hidden into the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether a column's editor is visible or hidden into the cell.")]
		public virtual void set_CellEditorVisible(int Item, object ColIndex, EditorVisibleEnum pVal)
		{
			WISInt(m_nHandle, 206, Item, ColIndex, (int)pVal);
		}

		/// <summary>
		/// Creates an gets the cell's built-in editor.
		/// </summary>
		[System.ComponentModel.Description("Creates an gets the cell's built-in editor.")]
		public virtual Editor get_CellEditor(int Item, object ColIndex) 
		{
			// Each call wraps the returned int in a new IntPtr and a new Editor object. Two calls
			// give two wrappers for the same editor.
			return new Editor(new IntPtr(WIGInt(m_nHandle, 207, Item, ColIndex)));
		}

		/// <summary>
		/// Creates an gets the cell's built-in editor.
		/// </summary>
		[System.ComponentModel.Description("Creates an gets the cell's built-in editor.")]
		public virtual void DeleteCellEditor(int Item, object ColIndex) 
		{
			// 0 only fills the value parameter.
			WISInt(m_nHandle, 208, Item, ColIndex, 0);
		}

		/// <summary>
		/// Specifies whether a cell has a built-in editor.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether a cell has a built-in editor.")]
		public virtual bool get_HasCellEditor(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 209, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies the cell's value.
		/// </summary>
		[System.ComponentModel.Description("Specifies the cell's value.")]
		public virtual object get_CellValue(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 210, Item, ColIndex, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Specifies the cell's value.
		/// </summary>
		[System.ComponentModel.Description("Specifies the cell's value.")]
		public virtual void set_CellValue(int Item, object ColIndex, object pVal)
		{
			WISVar(m_nHandle, 210, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Checks whether the item is included in the control's filter.
		/// </summary>
		[System.ComponentModel.Description("Checks whether the item is included in the control's filter.")]
		public virtual bool get_ItemFiltered(int Item) 
		{
			if (WIGInt(m_nHandle, 215, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Selects all items.
		/// </summary>
		[System.ComponentModel.Description("Selects all items.")]
		public virtual void SelectAll() 
		{
			// SelectAll and UnselectAll act on the whole control, so the item, column and value
			// are all left at 0 or null.
			WISInt(m_nHandle, 220, 0, null, 0);
		}

		/// <summary>
		/// Unselects all items.
		/// </summary>
		[System.ComponentModel.Description("Unselects all items.")]
		public virtual void UnselectAll() 
		{
			WISInt(m_nHandle, 221, 0, null, 0);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the width of the cell's picture.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the width of the cell's picture.")]
		public virtual int get_CellPictureWidth(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 222, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the width of the cell's picture.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the width of the cell's picture.")]
		public virtual void set_CellPictureWidth(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 222, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the height of the cell's picture.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the height of the cell's picture.")]
		public virtual int get_CellPictureHeight(int Item, object ColIndex) 
		{
			return WIGInt(m_nHandle, 223, Item, ColIndex);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the height of the cell's picture.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the height of the cell's picture.")]
		public virtual void set_CellPictureHeight(int Item, object ColIndex, int pVal)
		{
			WISInt(m_nHandle, 223, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Specifies the arrangement of the fields inside the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies the arrangement of the fields inside the cell.")]
		public virtual string get_CellFormatLevel(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 300, Item, ColIndex, ref vResult);
			return (string)vResult.ToString();
		}

		/// <summary>
		/// Specifies the arrangement of the fields inside the cell.
		/// </summary>
		[System.ComponentModel.Description("Specifies the arrangement of the fields inside the cell.")]
		public virtual void set_CellFormatLevel(int Item, object ColIndex, string pVal)
		{
			WISVar(m_nHandle, 300, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Expands or collapses the card.
		/// </summary>
		[System.ComponentModel.Description("Expands or collapses the card.")]
		public virtual bool get_ExpandCard(int Item) 
		{
			if (WIGInt(m_nHandle, 301, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Expands or collapses the card.
		/// </summary>
		[System.ComponentModel.Description("Expands or collapses the card.")]
		public virtual void set_ExpandCard(int Item, bool pVal)
		{
			WISInt(m_nHandle, 301, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Expands all the cards.
		/// </summary>
		[System.ComponentModel.Description("Expands all the cards.")]
		public virtual void ExpandAllCards() 
		{
			// Card expansion applies to every item, so no item handle is passed.
			WISInt(m_nHandle, 302, 0, null, 0);
		}

		/// <summary>
		/// Collapses all the cards.
		/// </summary>
		[System.ComponentModel.Description("Collapses all the cards.")]
		public virtual void CollapseAllCards() 
		{
			WISInt(m_nHandle, 303, 0, null, 0);
		}

		/// <summary>
		/// Specifies whether the cell performs owner draw using the DrawCell/DrawCelllBk events.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the cell performs owner draw using the DrawCell/DrawCelllBk events.")]
		public virtual bool get_CellOwnerDraw(int Item, object ColIndex) 
		{
			if (WIGInt(m_nHandle, 310, Item, ColIndex) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies whether the cell performs owner draw using the DrawCell/DrawCelllBk events.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the cell performs owner draw using the DrawCell/DrawCelllBk events.")]
		public virtual void set_CellOwnerDraw(int Item, object ColIndex, bool pVal)
		{
			WISInt(m_nHandle, 310, Item, ColIndex, pVal ? 1 : 0);
		}

		/// <summary>
		/// Gets the index of the virtual item giving the handle of the item.
		/// </summary>
		[System.ComponentModel.Description("Gets the index of the virtual item giving the handle of the item.")]
		public virtual int get_ItemToVirtual(int Item) 
		{
			// The item handle maps to its virtual index through ID 311. ID 312 maps the other way.
			return WIGInt(m_nHandle, 311, Item, null);
		}

		/// <summary>
		/// Gets the handle of the item giving the index of the virtual item.
		/// </summary>
		[System.ComponentModel.Description("Gets the handle of the item giving the index of the virtual item.")]
		public virtual int get_VirtualToItem(int Index) 
		{
			return WIGInt(m_nHandle, 312, Index, null);
		}

		/// <summary>
		/// Retrieves the number of visible items in the control.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of visible items in the control.")]
		public virtual int VisibleItemCount
		{
			get
			{
				return WIGInt(m_nHandle, 313, 0, null);
			}
		}

		/// <summary>
		/// Specifies the cell's sort data.
		/// </summary>
		[System.ComponentModel.Description("Specifies the cell's sort data.")]
		public virtual object get_CellSortData(int Item, object ColIndex) 
		{
			object vResult = null;
			// Shares ID 190 with get_ItemDividerLineAlignment. What the ID does with a column is
			// decided on the native side.
			WIGVar(m_nHandle, 190, Item, ColIndex, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Specifies the cell's sort data.
		/// </summary>
		[System.ComponentModel.Description("Specifies the cell's sort data.")]
		public virtual void set_CellSortData(int Item, object ColIndex, object pVal)
		{
			WISVar(m_nHandle, 190, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Inserts a new item that hosts the giving object, and returns the handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item that hosts the giving object, and returns the handle to the newly created item.")]
		public virtual int InsertObjectItem(int Parent, object UserData, object Obj) 
		{
			// ID 232 is used for all three InsertObjectItem overloads.
			int nAction = 232;
			// A null Obj skips the Control branch and goes out with null in both object slots.
			if (Obj != null)
				if (Obj is System.Windows.Forms.Control)
					return WIGInt2(m_nHandle, nAction, Parent, UserData, ((System.Windows.Forms.Control)Obj).Handle, Obj, null, null);
			// Objects that are not Controls are sent in both the third and fourth slots, with no
			// window handle.
			return WIGInt2(m_nHandle, nAction, Parent, UserData, Obj, Obj, null, null);
		}

		/// <summary>
		/// Inserts a new item that hosts the giving object, and returns the handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item that hosts the giving object, and returns the handle to the newly created item.")]
		public virtual int InsertObjectItem(int Parent, object Obj) 
		{
			// UserData defaults to null.
			return InsertObjectItem(Parent, null, Obj);
		}

		/// <summary>
		/// Inserts a new item that hosts the giving object, and returns the handle to the newly created item.
		/// </summary>
		[System.ComponentModel.Description("Inserts a new item that hosts the giving object, and returns the handle to the newly created item.")]
		public virtual int InsertObjectItem(object Obj) 
		{
			// Parent 0 is the handle used when none is given, as in InsertControlItem.
			return InsertObjectItem(0, null, Obj);
		}

		/// <summary>
		/// Computes the value of a specified formula.
		/// </summary>
		[System.ComponentModel.Description("Computes the value of a specified formula.")]
		public virtual object get_ComputeValue(object Expression, object Item, object ColIndex, object ValueFormatType) 
		{
			object vResult = null;
			// Convert.ToInt32 turns a null Item into 0. A non-numeric string throws
			// FormatException before the native call. Expression goes in P1 and ValueFormatType in
			// P2.
			WIGVar2(m_nHandle, 233, Convert.ToInt32(Item), ColIndex, Expression, ValueFormatType, null, null, ref vResult);
			return (object)vResult;
		}

		/// <summary>
		/// Specifies whether the item is sortable.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item is sortable.")]
		public virtual bool get_SortableItem(int Item) 
		{
			if (WIGInt(m_nHandle, 234, Item, null) == 0)
				return false;
			else
				return true;
		}

		/// <summary>
		/// Specifies whether the item is sortable.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item is sortable.")]
		public virtual void set_SortableItem(int Item, bool pVal)
		{
			WISInt(m_nHandle, 234, Item, null, pVal ? 1 : 0);
		}

		/// <summary>
		/// Specifies the custom format to display the cell's content.
		/// </summary>
		[System.ComponentModel.Description("Specifies the custom format to display the cell's content.")]
		public virtual string get_FormatCell(int Item, object ColIndex) 
		{
			object vResult = null;
			WIGVar(m_nHandle, 235, Item, ColIndex, ref vResult);
			// A null variant yields an empty string here, not an exception.
			if (vResult != null) {
				return (string)vResult.ToString();
			}
			return "";

		}

		/// <summary>
		/// Specifies the custom format to display the cell's content.
		/// </summary>
		[System.ComponentModel.Description("Specifies the custom format to display the cell's content.")]
		public virtual void set_FormatCell(int Item, object ColIndex, string pVal)
		{
			WISVar(m_nHandle, 235, Item, ColIndex, pVal);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the minimum height when the item's height is sizing.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the minimum height when the item's height is sizing.")]
		public virtual int get_ItemMinHeight(int Item) 
		{
			return WIGInt(m_nHandle, 236, Item, null);
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the minimum height when the item's height is sizing.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the minimum height when the item's height is sizing.")]
		public virtual void set_ItemMinHeight(int Item, int pVal)
		{
			WISInt(m_nHandle, 236, Item, null, pVal);
		}

		/// <summary>
		/// Indicates a group item if positive, and the value specifies the index of the column that has been grouped.
		/// </summary>
		[System.ComponentModel.Description("Indicates a group item if positive, and the value specifies the index of the column that has been grouped.")]
		public virtual int get_GroupItem(int Item) 
		{
			// Per its description, a positive value marks a group item and gives the grouped
			// column's index.
			return WIGInt(m_nHandle, 237, Item, null);
		}

		/// <summary>
		/// Selects items by index.
		/// </summary>
		[System.ComponentModel.Description("Selects items by index.")]
		public virtual object Selection
		{
			get
			{
				object vResult = null;
				// The selection is not tied to any item, so 0 is passed in the item slot. The
				// variant's shape is decided on the native side.
				WIGVar(m_nHandle, 238, 0, null, ref vResult);
				return (object)vResult;
			}
			set
			{
				// The assigned value is sent unchanged as a variant.
				WISVar(m_nHandle, 238, 0, null, value);
			}
		}

		/// <summary>
		/// Retrieves the number of items that match the filter.
		/// </summary>
		[System.ComponentModel.Description("Retrieves the number of items that match the filter.")]
		public virtual int MatchItemCount
		{
			get
			{
				// Counts the items that match the filter (ID 314). This is a separate ID from
				// VisibleItemCount (313) and VisibleCount (154).
				return WIGInt(m_nHandle, 314, 0, null);
			}
		}
	}

}
