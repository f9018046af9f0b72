using System;
using System.Runtime.InteropServices;


namespace selrebex.EXGRIDLib
{

	/// <summary>
	/// The editor used by the grid in edit mode. Use the BeginEdit method of the 
	/// Grid object to display the editor. An Editor object is created by using 
	/// the Editor property of the Grid object. Please check the BeginEdit event 
	/// to create new  Editor objects when the cells are edited.
	/// </summary>
	///
	public class Editor
	{
		#region API Functions


		/// <summary>
		/// Every Editor property and method goes through these five native entry points. The
		/// integer ID chooses which property or action the native side handles, so each ID in this
		/// class must stay paired with its member.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WEdtGInt")]
		private static extern int WEdtGInt(IntPtr Handle, int ID);

		/// <summary>
		/// Writes an integer property selected by ID. Booleans pass through here as 1 or 0.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WEdtSInt")]
		private static extern void WEdtSInt(IntPtr Handle, int ID, int Value);

		/// <summary>
		/// Reads a variant property selected by ID. P1 carries an extra argument such as an option
		/// name or item value, and the result comes back through the by-ref object.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WEdtGVar")]
		private static extern void WEdtGVar(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] object P1, [In, Out, MarshalAs(UnmanagedType.Struct)] ref object Result);

		/// <summary>
		/// Writes a variant property selected by ID. P1 is the extra argument, as in WEdtGVar.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WEdtSVar")]
		private static extern void WEdtSVar(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] object P1, [In, Out, MarshalAs(UnmanagedType.Struct)] object Value);

		/// <summary>
		/// Runs a method selected by ID with up to six variant arguments. Arguments left null are
		/// passed as empty variants, which is how the shorter overloads leave out optional
		/// parameters.
		/// </summary>
		[DllImport("exgrid.net", EntryPoint = "WEdtVar")]
		private static extern void WEdtVar(IntPtr Handle, int ID, [In, Out, MarshalAs(UnmanagedType.Struct)] object P1, [In, Out, MarshalAs(UnmanagedType.Struct)] object P2, [In, Out, MarshalAs(UnmanagedType.Struct)] object P3, [In, Out, MarshalAs(UnmanagedType.Struct)] object P4, [In, Out, MarshalAs(UnmanagedType.Struct)] object P5, [In, Out, MarshalAs(UnmanagedType.Struct)] object P6);


		#endregion

		/// <summary>
		/// Native editor handle supplied by the grid. No member checks it, so every call uses
		/// whatever handle the constructor received.
		/// </summary>
		protected IntPtr m_nHandle = System.IntPtr.Zero;
		/// <summary>
		/// Internal, so only the grid library can create an Editor around a handle it owns.
		/// </summary>
		internal Editor(IntPtr Handle)
		{
			m_nHandle = Handle;
		}


		/// <summary>
		/// Retrieves or sets a value that indicates the appearance of the editor.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the control's appearance."),
		System.ComponentModel.DefaultValue(InplaceAppearanceEnum.NoApp)]
		public virtual InplaceAppearanceEnum Appearance
		{
			get
			{
				// ID 1 is shared by the getter and setter. The native integer is cast to the enum
				// without a range check.
				return (InplaceAppearanceEnum)WEdtGInt(m_nHandle, 1);
			}
			set
			{
				WEdtSInt(m_nHandle, 1, (int)value);
			}
		}


		/// <summary>
		/// Retrives or sets a value that indicates whether the editor is read only or has a drop down list.
		/// </summary>
		[System.ComponentModel.DefaultValue(EditTypeEnum.ReadOnly),
		System.ComponentModel.Description("Specifies the type of the editor.")]
		public virtual EditTypeEnum EditType
		{
			get
			{
				// ID 2 selects the editor type.
				return (EditTypeEnum)WEdtGInt(m_nHandle, 2);
			}
			set
			{
				WEdtSInt(m_nHandle, 2, (int)value);
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the associated check box has two or three states.
		/// </summary>
		[System.ComponentModel.DefaultValue(false),
		System.ComponentModel.Description("Retrieves or sets a value that indicates whether the associated check box has two or three states.")]
		public virtual bool PartialCheck
		{
			get
			{
				// Any nonzero native value reads as true, not only 1.
				if( WEdtGInt(m_nHandle, 4) == 0 )
					return false;
				return true;
			}
			set
			{
				WEdtSInt(m_nHandle, 4, value ? 1 : 0);
			}
		}

		/// <summary>

		/// Retrieves or sets a value that indicates the mask used by the editor.

		/// </summary>

		[System.ComponentModel.DefaultValue(""),

		System.ComponentModel.Description("Retrieves or sets a value that indicates the mask used by the editor.")]

		public virtual string Mask

		{

			get

			{
				object nRet = null;
				// ID 5 is the mask. A null P1 means the property takes no extra argument.
				WEdtGVar(m_nHandle, 5, null, ref nRet);
				// ToString is called on the returned variant, so a null result here would throw
				// NullReferenceException.
				return nRet.ToString();

			}

			set

			{
				WEdtSVar(m_nHandle, 5, null, value);
				return;

			}

		}


		/// <summary>

		/// Retrieves or sets a value that indicates the character used for masking.

		/// </summary>

		[System.ComponentModel.DefaultValue((int)('_')),
		System.ComponentModel.Description("Retrieves or sets a value that indicates the character used for masking.")]

		public virtual int MaskChar

		{

			get

			{

				// ID 6 holds the mask character as an int, so callers convert to and from char.
				// The default shown above is the code of '_'.
				return WEdtGInt(m_nHandle, 6);

			}

			set

			{

				WEdtSInt(m_nHandle, 6, value);

			}

		}


		/// <summary>

		/// Retrieves or sets a value that indicates the appearance of the popup window seen by the user when editing.

		/// </summary>

		[System.ComponentModel.DefaultValue(InplaceAppearanceEnum.ShadowApp),

		System.ComponentModel.Description("Retrieves or sets a value that controls the drop-down window's appearance.")]

		public virtual InplaceAppearanceEnum PopupAppearance

		{

			get

			{

				// ID 7 is the popup appearance. It uses the same enum as Appearance but a separate
				// ID.
				return (InplaceAppearanceEnum)WEdtGInt(m_nHandle, 7);

			}

			set

			{

				WEdtSInt(m_nHandle, 7, (int)value);

			}

		}

		/// <summary>

		/// Retrieves or sets a value that indicates the maximum number of rows to be displayed on editor's drop-down list.

		/// </summary>

		[System.ComponentModel.DefaultValue(7),

		System.ComponentModel.Description("Retrieves or sets a value that indicates the maximum number of visible rows in the editor's drop- down list.")]

		public virtual int DropDownRows

		{

			get

			{

				// ID 8 is the maximum number of visible drop-down rows.
				return WEdtGInt(m_nHandle, 8);

			}

			set

			{

				WEdtSInt(m_nHandle, 8, value);

			}

		}


		/// <summary>

		/// Adds a new button to the editor, aligned to left or right.

		/// </summary>

		/// <param name="Key">String.  An unique Key for the button we're adding.</param>

		[System.ComponentModel.Description("Adds a new button to the editor with the given Key and aligned to the left or to the right side.")]

		public void AddButton( object Key, int Image, AlignmentEnum Align, string ToolTip, string ToolTipTitle, int ShortcutKey )
		{
			// ID 10 adds a button. The arguments are passed in the order Key, Image, Align,
			// ToolTip, ToolTipTitle, ShortcutKey.
			WEdtVar(m_nHandle, 10, Key, Image, Align, ToolTip, ToolTipTitle, ShortcutKey);
		}
		[System.ComponentModel.Description("Adds a new button to the editor with the given Key and aligned to the left or to the right side.")]
		public void AddButton( object Key, int Image, AlignmentEnum Align )
		{
			// Same call as the full overload, with the tooltip, title and shortcut sent as empty
			// variants.
			WEdtVar(m_nHandle, 10, Key, Image, Align, null, null, null);
		}


		/// <summary>

		/// Removes a button given its key.

		/// </summary>

		/// <param name="Key">String.  An unique Key for the button we're removing.</param>

		[System.ComponentModel.Description("Removes a button given its key.")]

		public void RemoveButton( object Key)
		{
			// ID 11 removes a button. The Key must match the one passed to AddButton.
			WEdtVar(m_nHandle, 11, Key, null, null, null, null, null);
		}


		/// <summary>

		/// Removes all buttons.

		/// </summary>

		[System.ComponentModel.Description("Clears the buttons collection.")]

		public void ClearButtons()
		{
			// ID 12 clears every button. No arguments are needed.
			WEdtVar(m_nHandle, 12, null, null, null, null, null, null);

		}


		/// <summary>

		/// Adds a new item to ListItems collection.

		/// </summary>

		[System.ComponentModel.Description("Adds a new item to editor's predefined list.")]

		public void AddItem( int Value, string Caption, int Image )
		{
			// ID 13 adds an item. Value identifies the item for RemoveItem, FindItem, ExpandItem
			// and ItemToolTip.
			WEdtVar(m_nHandle, 13, Value, Caption, Image, null, null, null);
		}
		[System.ComponentModel.Description("Adds a new item to editor's predefined list.")]
		public void AddItem( int Value, string Caption )
		{
			// Same ID 13, with the image slot left as an empty variant.
			WEdtVar(m_nHandle, 13, Value, Caption, null, null, null, null);
		}


		/// <summary>

		/// Removes an item from ListItems collection.

		/// </summary>

		[System.ComponentModel.Description("Removes an item from the editor's predefined values list.")]

		public void RemoveItem( int Value )
		{
			// ID 14 removes an item by the Value it was added with.
			WEdtVar(m_nHandle, 14, Value, null, null, null, null, null);
		}


		/// <summary>

		/// Removes all items from editor's predefined values list.

		/// </summary>

		[System.ComponentModel.Description("Clears the items collection.")]

		public void ClearItems()
		{
			// ID 15 clears the predefined item list.
			WEdtVar(m_nHandle, 15, null, null, null, null, null, null);
		}


		/// <summary>
		/// Alignment of items in the drop-down list, stored under ID 16.
		/// </summary>
		[System.ComponentModel.DefaultValue(AlignmentEnum.LeftAlignment),

		System.ComponentModel.Description("Retrieves or sets a value that indicates the item's alignment in the editor's drop-down list.")]

		public virtual AlignmentEnum DropDownAlignment

		{

			get

			{

				// ID 16 holds the alignment of drop-down items.
				return (AlignmentEnum)WEdtGInt(m_nHandle, 16);

			}

			set

			{

				WEdtSInt(m_nHandle, 16, (int)value);

			}

		}


		/// <summary>

		/// Specifies whether the list is automatically adjusted to the minimum needed width

		/// </summary>

		[System.ComponentModel.DefaultValue(DropDownWidthType.exDropDownAutoWidth),

		System.ComponentModel.Description("Retrieves or sets a value that indicates whether the editor's drop-down window list is automatically computed to fit the entire list.")]

		public virtual DropDownWidthType DropDownAutoWidth

		{

			get

			{

				// ID 17 holds the width mode. DropDownMinWidth (ID 18) depends on the mode chosen
				// here.
				return (DropDownWidthType)WEdtGInt(m_nHandle, 17);

			}

			set

			{

				WEdtSInt(m_nHandle, 17, (int)value);

			}

		}

		/// <summary>

		///Specifies the item minimum width applied if the DropDownAutoWidth is exDropDownKeepWidth.
		///

		/// </summary>

		[System.ComponentModel.DefaultValue(164),

		System.ComponentModel.Description("Specifies the minimum drop-down list width if the DropDownAutoWidth is False.")]

		public virtual int DropDownMinWidth

		{

			get

			{

				// ID 18 holds the minimum list width.
				return WEdtGInt(m_nHandle, 18);

			}

			set

			{

				WEdtSInt(m_nHandle, 18, value);

			}

		}


		/// <summary>

		/// Displays the drop-down list.

		/// </summary>

		[System.ComponentModel.Description("Displays the drop down list.")]

		public void DropDown()
		{
			// ID 19 is an action rather than a property. It opens the list immediately.
			WEdtVar(m_nHandle, 19, null, null, null, null, null, null);
		}


		/// <summary>

		/// Retrieves or sets a value that indicates whether the editor's drop-down button is visible or hidden.

		/// </summary>

		[System.ComponentModel.DefaultValue(true),

		System.ComponentModel.Description("Retrieves or sets a value that indicates whether the editor's drop down button is visible  or hidden.")]

		public virtual bool DropDownVisible

		{

			get

			{

				// ID 20 holds drop-down button visibility. Nonzero reads as true.
				if( WEdtGInt(m_nHandle, 20) == 0 )

					return false;

				return true;

			}

			set

			{

				WEdtSInt(m_nHandle, 20, value ? 1 : 0);

			}

		}


		/// <summary>

		/// Specifies the width of the both buttons, the drop down button and the other buttons.

		/// </summary>

		[System.ComponentModel.DefaultValue(13),

		System.ComponentModel.Description("Specifies the width of the buttons in the editor.")]

		public virtual int ButtonWidth

		{

			get

			{

				// ID 21 holds the width shared by the drop-down button and the added buttons.
				return WEdtGInt(m_nHandle, 21);

			}

			set

			{

				WEdtSInt(m_nHandle, 21, value);

			}

		}


		/// <summary>

		/// Specifies whether locking is on or off for this item

		/// </summary>

		[System.ComponentModel.DefaultValue(false),

		System.ComponentModel.Description("Determines whether the editor is locked or unlocked.")]

		public virtual bool Locked

		{

			get

			{

				// ID 22 holds the lock state.
				if( WEdtGInt(m_nHandle, 22) == 0 )

					return false;

				return true;

			}

			set

			{

				WEdtSInt(m_nHandle, 22, value ? 1 : 0);

			}

		}


		/// <summary>

		/// Sets the control's identifier and the control's runtime license key when the grid  control edits a cell. If this property is not set, the grid control uses the default Editor  object for the cell.

		/// </summary>

		[System.ComponentModel.Description("Specifies the control's identifier and the control's runtime license key when EditType is UserEditor.")]

		public virtual void UserEditor( string ControlID, string License )
		{
			// ID 23 sets the hosted control's identifier and license key, in that order.
			WEdtVar(m_nHandle, 23, ControlID, License, null, null, null, null);
		}
		
		/// <summary>

		/// Sets the control's identifier and the control's runtime license key when the grid  control edits a cell. If this property is not set, the grid control uses the default Editor  object for the cell.

		/// </summary>

		[System.ComponentModel.Description("Specifies the control's identifier and the control's runtime license key when EditType is UserEditor.")]

		public virtual void UserEditor( string ControlID )
		{
			// Same ID 23 with no license, sent as an empty variant.
			WEdtVar(m_nHandle, 23, ControlID, null, null, null, null, null);
		}



		/// <summary>

		/// Returns the IUnknown of the user editor used as editor.

		/// </summary>

		[System.ComponentModel.Description("Gets the user editor object when EditType is UserEditorType.")]

		public virtual object UserEditorObject

		{

			// Read-only. No setter uses ID 24.
			get

			{
				object nRet = null;
				// ID 24 returns the hosted editor object. A null result is passed back unchanged.
				WEdtGVar(m_nHandle, 24, null, ref nRet);
				return nRet;
			}

		}


		/// <summary>

		/// Specifies whether any character or only numeric chars are accepted when the editor is visible.

		/// </summary>

		[System.ComponentModel.DefaultValue(NumericEnum.exAllChars),

		System.ComponentModel.Description("Specifies whether the editor enables numeric values only.")]

		public virtual NumericEnum Numeric

		{

			get

			{

				// ID 25 controls numeric-only input.
				return (NumericEnum)WEdtGInt(m_nHandle, 25);

			}

			set

			{

				WEdtSInt(m_nHandle, 25, (int)value);

			}

		}


		/// <summary>
		/// Sorts the predefined items in the editor's list.
		/// </summary>
		[System.ComponentModel.Description("Sorts the list of items in the editor.")]

		public virtual void SortItems( bool Ascending, object Reserved )
		{
			// ID 26 sorts. The Reserved argument is forwarded to native code unchanged.
			WEdtVar(m_nHandle, 26, Ascending, Reserved, null, null, null, null);
		}
		[System.ComponentModel.Description("Sorts the list of items in the editor.")]
		public virtual void SortItems()
		{
			// Overload that sorts ascending, with Reserved left as an empty variant.
			WEdtVar(m_nHandle, 26, true, null, null, null, null, null);
		}

		#region VB Specific
		/// <summary>

		/// Property Option(eOption As EditorOptionEnum) As Variant

		/// </summary>
		[System.ComponentModel.Description("Specifies an option for the editor.")]
		public virtual object get_Option( EditorOptionEnum Name )
		{
			object nRet = null;
			// ID 27 is an indexed property. The option name travels in P1 and the value comes back
			// as an untyped variant.
			WEdtGVar(m_nHandle, 27, Name, ref nRet);
			return nRet;
		}

		/// <summary>
		/// Property Option(eOption As EditorOptionEnum) As Variant

		/// </summary>
		[System.ComponentModel.Description("Specifies an option for the editor.")]
		public virtual void set_Option( EditorOptionEnum Name, object pVal )
		{
			// Writes the option value for the given name under ID 27.
			WEdtSVar(m_nHandle, 27, Name, pVal);
		}




		/// <summary>

		/// Gets the FindItem property

		/// </summary>
		[System.ComponentModel.Description("Finds an item given its value or caption.")]
		public virtual object get_FindItem( object Value )
		{
			object nRet = null;
			// ID 28 looks up an item by value or caption. It returns the raw variant.
			WEdtGVar(m_nHandle, 28, Value, ref nRet);
			return nRet;
		}

		/// <summary>
		/// Reads whether an item in the editor's list is expanded.
		/// </summary>
		[System.ComponentModel.Description("Expandes or collapses an item in the editor's list.")]
		public virtual bool get_ExpandItem( object Value )
		{
			// ID 29 is shared by the get and set of ExpandItem. The item value travels in P1.
			object nRet = null;
			WEdtGVar(m_nHandle, 29, Value, ref nRet);
			// Unboxing to bool throws if the variant is null or not a bool, for example when the
			// item does not exist.
			return (bool)nRet;
		}
		/// <summary>

		/// Expands or collapses an item in the editor's list.

		/// </summary>
		[System.ComponentModel.Description("Expandes or collapses an item in the editor's list.")]
		public virtual void set_ExpandItem( object Value, bool pVal )
		{
			// Expands (true) or collapses (false) the item given by Value.
			WEdtSVar(m_nHandle, 29, Value, pVal);
		}



		/// <summary>

		/// Expands all items in the editor's list.

		/// </summary>
		[System.ComponentModel.Description("Expands all items in the editor's list.")]
		public virtual void ExpandAll()
		{
			// ID 30 expands every item. No arguments are needed.
			WEdtVar(m_nHandle, 30, null, null, null, null, null, null);
		}




		/// <summary>
/// Inserts a child item to the editor's list.
/// </summary>
		[System.ComponentModel.Description("Inserts a child item to the editor's list.")]

		public void InsertItem( int Value, string Caption, int Image, int Parent )
		{
			// ID 31 inserts a child item. The argument order is Value, Caption, Image, Parent.
			WEdtVar(m_nHandle, 31, Value, Caption, Image, Parent, null, null);
		}
		/// <summary>
		/// Inserts a child item with no image.
		/// </summary>
		[System.ComponentModel.Description("Inserts a child item to the editor's list.")]
		public void InsertItem( int Value, string Caption, int Parent )
		{
			// The image slot is left as an empty variant while Parent keeps its fourth position.
			WEdtVar(m_nHandle, 31, Value, Caption, null, Parent, null, null);
		}
		/// <summary>
		/// Inserts an item with no image and no parent.
		/// </summary>
		[System.ComponentModel.Description("Inserts a child item to the editor's list.")]
		public void InsertItem( int Value, string Caption )
		{
			// Image and Parent are both empty variants.
			WEdtVar(m_nHandle, 31, Value, Caption, null, null, null, null);
		}


		/// <summary>

		/// Gets the item's tool tip.

		/// </summary>
		[System.ComponentModel.Description("Gets or sets the text displayed when the mouse pointer hovers over a predefined item.")]
		public virtual string get_ItemToolTip( object Value )
		{
			object nRet = null;
			// ID 32 is an item's tooltip, keyed by the item value in P1.
			WEdtGVar(m_nHandle, 32, Value, ref nRet);
			// ToString on a null result would throw NullReferenceException.
			return nRet.ToString();
		}

		/// <summary>
		/// Sets a value that indicates the item's tool tip.

		/// </summary>
		[System.ComponentModel.Description("Gets or sets the text displayed when the mouse pointer hovers over a predefined item.")]
		 public virtual void set_ItemToolTip( object Value, string pVal )
		{
			// Sets the tooltip shown for the item given by Value.
			WEdtSVar(m_nHandle, 32, Value, pVal);
		}




#endregion
	}
}
