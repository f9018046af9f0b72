using System;
using System.Runtime.InteropServices;

namespace selrebex.EXCONTEXTMENULib
{
	#region Appearance

		/// <summary>
		/// Represents an Appearance object. The Appearance object specifies the visual appearance for a specific object, such as EBN or HTML control object. This object cannot be used directly.
		/// </summary>
		public class Appearance
		{
			#region  Private Definitions

			/// <summary>
			/// Every Appearance operation goes through this one entry point. The second argument
			/// selects the operation (1 add, 2 remove, 3 clear, 5 set RenderType, -5 get
			/// RenderType), and the third carries the skin ID where one applies.
			/// </summary>
			[ DllImport("excontextmenu.net") ]
			private static extern int WAppInt(IntPtr Handle, int ID, int Property, [MarshalAs(UnmanagedType.Struct)] object Value);
			#endregion

			/// <summary>
			/// This is the native handle passed with every call. The shown code never checks it for
			/// zero, so it must be a valid handle from the component.
			/// </summary>
			protected IntPtr m_nHandle = IntPtr.Zero;

			/// <summary>
			/// The constructor is internal, so only this assembly creates Appearance objects,
			/// always wrapping a handle it already holds.
			/// </summary>
			internal Appearance( IntPtr Handle )
			{
				m_nHandle = Handle;
			}


			#region  Public Methods


			/// <summary>
			/// Adds or replaces a skin object to the control.
			/// </summary>
			/// <param name="ID">A Long expression that indicates the object ID to be added/replaced.</param>
			/// <param name="Skin">An Skin object, or EBN string expression that indicates the Skin/EBN object you want to add.</param>
			[ System.ComponentModel.Description("Adds or replaces a skin object to the control.") ]
			public virtual bool Add( int ID, object Skin )
			{
				// Operation 1 adds or replaces a skin. A zero result from the native side is
				// reported as false, and any non-zero result counts as success.
				if ( WAppInt(m_nHandle, 1, ID, Skin) == 0 )
					return false; 
				return true; 
			}


			/// <summary>
			/// Adds or replaces a skin object to the control.
			/// </summary>
			/// <param name="ID">A Long expression that indicates the object ID to be added/replaced.</param>
			/// <param name="Skin">An Skin object, or EBN string expression that indicates the Skin/EBN object you want to add.</param>
			[ System.ComponentModel.Description("Adds or replaces a skin object to the control.") ]
			public virtual bool Add( int ID, string Skin )
			{
				// This is the same operation 1 as the object overload. The string is boxed into a
				// VARIANT, so an EBN string and a Skin object take the same native path.
				if ( WAppInt(m_nHandle, 1, ID, Skin) == 0 )
					return false; 
				return true; 
			}


			/// <summary>
			/// Removes a specific skin from the control
			/// </summary>
			/// <param name="ID">A Long expression that indicates the object ID to be hidden.</param>
			[ System.ComponentModel.Description("Removes a specific skin from the control") ]
			public virtual void Remove( int ID )
			{
				// Operation 2 removes one skin by ID. No value is needed, so null is passed, and
				// the native result is dropped, so removing an unknown ID gives no signal.
				WAppInt(m_nHandle, 2,ID,null); 
			}

			/// <summary>
			/// Removes all skins in the control
			/// </summary>
			[ System.ComponentModel.Description("Removes all skins in the control") ]
			public virtual void Clear()
			{
				// Operation 3 clears all skins. The ID and value arguments are not used, so 0 and
				// null are passed.
				WAppInt(m_nHandle, 3,0,null); 
			}

			#endregion

			#region  Public Properties


			/// <summary>
            /// Specifies the way colored EBN objects are displayed on the component.
			/// </summary>
			[ System.ComponentModel.Description("Specifies the way colored EBN objects are displayed on the component.") ]		
			public virtual uint RenderType
			{
				get
				{
					// The getter uses the negated code of the setter (-5 against 5). The int
					// result is reinterpreted as uint, so a native value with the high bit set
					// comes back as a large unsigned number rather than a negative one.
					return (uint) WAppInt(m_nHandle, -5,0,null); 
				}
				set
				{
					// The uint is boxed as the VARIANT value, and the native result is ignored.
					WAppInt(m_nHandle, 5, 0,value); 
				}
			}


			#endregion


		}
		#endregion

	#region Item

	/// <summary>
	/// Represents an Item object.
	/// </summary>
	public class Item
	{
		#region  Private Definitions

		/// <summary>
		/// This reads property ID of the item into Result. The caller must set Result before the
		/// call, because the native side may leave it unchanged.
		/// </summary>
		[DllImport("excontextmenu.net")]
		private static extern void ITMGVar( IntPtr Handle, int ID, [MarshalAs(UnmanagedType.Struct,SizeConst = 260)]  ref object Result);
		/// <summary>
		/// This writes property ID of the item from a boxed VARIANT. Every setter in Item ignores
		/// the returned int, so a rejected value is not reported.
		/// </summary>
		[DllImport("excontextmenu.net")]
		private static extern int ITMSVar( IntPtr Handle, int ID, [MarshalAs(UnmanagedType.Struct)]  object Value);
		/// <summary>
		/// This is the two-argument form of the read, used for indexed properties. P1 and P2 select
		/// the entry, and the result comes back through Result.
		/// </summary>
		[DllImport("excontextmenu.net")]
		private static extern void ITMGVar2( IntPtr Handle, int ID, [MarshalAs(UnmanagedType.Struct)]  object P1,[MarshalAs(UnmanagedType.Struct)]  object P2, [MarshalAs(UnmanagedType.Struct,SizeConst = 260)] ref object Result);
		/// <summary>
		/// This is the two-argument form of the write, used for indexed properties. P1 and P2
		/// select the entry, and Value is the new content.
		/// </summary>
		[DllImport("excontextmenu.net")]
		private static extern int ITMSVar2( IntPtr Handle, int ID, [MarshalAs(UnmanagedType.Struct)]  object P1, [MarshalAs(UnmanagedType.Struct)] object P2,[MarshalAs(UnmanagedType.Struct)]  object Value);

		/// <summary>
		/// This reads a string property. The result starts as an empty string, so if the native
		/// side leaves it alone the caller gets "" rather than a null.
		/// </summary>
		private string ITMGStr( IntPtr Handle , int ID )
		{
			object aRes = "";
			ITMGVar( Handle, ID, ref aRes);
			return aRes.ToString(); 
		}
		/// <summary>
		/// This reads a numeric property. A null result maps to 0, and any other boxed numeric type
		/// is converted to int. For example, a boxed short 5 gives 5.
		/// </summary>
		private int ITMGInt( IntPtr Handle, int ID )
		{
			object aRes = null; 
			ITMGVar( Handle, ID, ref aRes); 
			if ( aRes != null) return System.Convert.ToInt32( aRes); else return 0; 
		}		
		/// <summary>
		/// Integer properties, including the booleans stored as 1 or 0, go through this helper.
		/// </summary>
		private void ITMSInt( IntPtr Handle, int ID, int value )
		{
			ITMSVar( Handle, ID, value);
		}
		#endregion

		/// <summary>
		/// This is the native item handle used by every property. Parent and SubMenu build their
		/// new wrappers from handles read through it.
		/// </summary>
		internal IntPtr m_nHandle = IntPtr.Zero;

		/// <summary>
		/// The constructor is internal. Items are only created by this assembly around a native
		/// item handle.
		/// </summary>
		internal Item( IntPtr nHandle )
		{
			m_nHandle = nHandle;
		}

		#region Public Properies

		
		/// <summary>
		/// Returns the type of the item.
		/// </summary>
		[System.ComponentModel.Description("Returns the type of the item.")]
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual ItemTypeEnum ItemType
		{
			get
			{
				// This property has no setter. Property 1 is read-only, and the raw int is cast to
				// ItemTypeEnum without any range check.
				return (ItemTypeEnum) ITMGInt( m_nHandle , 1); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's caption.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's caption.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string Caption
		{
			get
			{
				// Property 2 is read back through ITMGStr, so it comes back as "" when the native
				// side leaves the result untouched.
				return ITMGStr( m_nHandle, 2);
			}
			set
			{
				// The string is sent as a boxed VARIANT. A null caption is passed on to the native
				// side as is.
				ITMSVar( m_nHandle , 2 , value); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that specifies the item's identifier.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves or sets a value that specifies the item's identifier.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int ID
		{
			get
			{
				// Property 3 holds the item's identifier. It is 0 when the native side returns no
				// value.
				return ITMGInt( m_nHandle , 3); 
			}
			set
			{
				ITMSInt( m_nHandle, 3 , value); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's index image.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[ System.ComponentModel.Description("Retrieves or sets a value that indicates the item's index image.")]		
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int Image
		{
			get
			{
				// Property 4 holds an image index, not an image. It reads as 0 when the native
				// side returns nothing.
				return ITMGInt( m_nHandle , 4); 
			}
			set
			{
				ITMSInt( m_nHandle , 4, value); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item is enabled or disabled.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item is enabled or disabled.")]
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Enabled
		{
			get
			{
				// Any non-zero native value reads as true, so a value of -1 from the native side
				// also means enabled.
				return (ITMGInt( m_nHandle , 5) == 0) ? false : true; 
			}
			set
			{
				// The setter always writes exactly 1 or 0.
				ITMSInt( m_nHandle , 5, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item is of check type.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item is of check type.")]
		public virtual bool Check
		{
			get
			{
				// Property 6 holds the check-type flag. It is separate from Checked (property 8),
				// which holds the current state.
				return (ITMGInt( m_nHandle , 6) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 6, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item is of radio type.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item is of radio type.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Category("Behavior")]
		public virtual bool Radio
		{
			get
			{
				// Property 7 holds the radio-type flag. The group the item belongs to is kept in
				// RadioGroup (property 10).
				return (ITMGInt( m_nHandle , 7) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 7, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the item's state.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the item's state.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Checked
		{
			get
			{
				// Property 8 holds the check state shown for Check or Radio items. Any non-zero
				// value means checked.
				return (ITMGInt( m_nHandle , 8) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 8, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Retrieves an Items collection that indicates the item's sub menu. Retrieves Nothing, if the item contains no sub menu.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Retrieves an Items collection that indicates the item's sub menu. Retrieves Nothing, if the item contains no sub menu.")]
		public virtual Items SubMenu
		{
			get
			{
				// The native side returns the sub-menu as an integer handle, and it is turned into
				// an IntPtr here.
				IntPtr pIDispatch = (IntPtr) ITMGInt( m_nHandle , 9); 
				// A zero handle means the item has no sub-menu, so null is returned. Otherwise a
				// new Items wrapper is built on every read, so two reads give two distinct
				// objects.
				return ( pIDispatch != IntPtr.Zero ) ? new Items(pIDispatch) : null;
			}
		}

		/// <summary>
		/// Indicates the group of radio items that the current item belongs.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Indicates the group of radio items that the current item belongs.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int RadioGroup
		{
			get
			{
				// Property 10 holds the radio group number. Items that share this value form one
				// radio group.
				return ITMGInt( m_nHandle , 10); 
			}
			set
			{
				ITMSInt( m_nHandle , 10, value); 
			}
		}

		/// <summary>
		/// Retrieves or sets a value indicating whether the item contains an edit control.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[ System.ComponentModel.DefaultValue( AllowEditEnum.exItemDisableEdit )]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Retrieves or sets a value indicating whether the item contains an edit control.")]
		public virtual AllowEditEnum AllowEdit
		{
			get
			{
				// The raw value is cast to AllowEditEnum without a range check. The designer
				// default is exItemDisableEdit.
				return (AllowEditEnum) ITMGInt( m_nHandle , 11); 
			}
			set
			{
				ITMSInt( m_nHandle , 11, (int) value); 
			}
		}

		/// <summary>
		/// Specifies the edit's caption when the item contains an edit control.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the edit's caption when the item contains an edit control.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string EditCaption
		{
			get
			{
				// This is the edit control's caption (property 12), kept separate from the item's
				// own Caption (property 2).
				return ITMGStr( m_nHandle , 12); 
			}
			set
			{
				ITMSVar( m_nHandle , 12, value); 
			}
		}

		/// <summary>
		/// Renders as bold text.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( false )]
		[System.ComponentModel.Description("Renders as bold text.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Bold
		{
			get
			{
				// Properties 13 to 16 are the font style flags. Each one reads as true for any
				// non-zero value and is written as 1 or 0.
				return (ITMGInt( m_nHandle , 13) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 13, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Renders as italic text.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( false )]
		[System.ComponentModel.Description("Renders as italic text.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Italic
		{
			get
			{
				return (ITMGInt( m_nHandle , 14) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 14, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Underlines the text.
		/// </summary>
		[ System.ComponentModel.DefaultValue( false )]
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Underlines the text.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Underline
		{
			get
			{
				return (ITMGInt( m_nHandle , 15) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 15, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies that the text should appear as strikeout.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( false )]
		[System.ComponentModel.Description("Specifies that the text should appear as strikeout.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool StrikeOut
		{
			get
			{
				return (ITMGInt( m_nHandle , 16) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 16, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies the item's background color.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( 0 )]
		[System.ComponentModel.Description("Specifies the item's background color.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color BackColor
		{
			get
			{
				// Property 17 stores an OLE colour, which is BGR packed into an int. For example,
				// an OLE value of 255 (0x0000FF) reads as red, and 16711680 (0xFF0000) reads as
				// blue.
				return System.Drawing.ColorTranslator.FromOle( ITMGInt( m_nHandle , 17)); 
			}
			set
			{
				// ToOle converts a named or system colour to its OLE form before it is stored, so
				// reading it back may not give a Color equal to the one that was set.
				ITMSInt( m_nHandle , 17, System.Drawing.ColorTranslator.ToOle(value)); 
			}
		}

		/// <summary>
		/// Specifies the item's background color.
		/// </summary>
		[System.ComponentModel.Description("Specifies the item's background color.")]
		[ System.ComponentModel.DefaultValue( 0 )]
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int BackColor32
		{
			get
			{
				// BackColor32 shares property 17 with BackColor but exposes the raw int. A change
				// through either property shows up in the other.
				return ITMGInt( m_nHandle , 17); 
			}
			set
			{
				// The value is written unchanged, so the caller must supply the OLE/BGR layout.
				// For example, 255 means red, not blue.
				ITMSInt( m_nHandle , 17, value); 
			}
		}

		/// <summary>
		/// Specifies the item's foreground color.
		/// </summary>
		[System.ComponentModel.Description("Specifies the item's foreground color.")]
		[ System.ComponentModel.DefaultValue( 0 )]
		[System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color ForeColor
		{
			get
			{
				// Property 18 holds the foreground colour in the same OLE form as BackColor.
				return System.Drawing.ColorTranslator.FromOle( ITMGInt( m_nHandle , 18)); 
			}
			set
			{
				ITMSInt( m_nHandle , 18, System.Drawing.ColorTranslator.ToOle(value)); 
			}
		}

		/// <summary>
		/// Gets the item's parent, if the current item belongs to a submenu/popup..
		/// </summary>
		[System.ComponentModel.Category("Misc")]
		[System.ComponentModel.Description("Gets the item's parent, if the current item belongs to a submenu/popup..")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual Item Parent
		{
			get
			{
				// The parent item comes back as an integer handle. It is zero for a top-level
				// item.
				IntPtr pIDispatch = (IntPtr) ITMGInt( m_nHandle , 19); 
				// A zero handle gives null. Otherwise a new Item wrapper is built on every read.
				return ( pIDispatch != IntPtr.Zero ) ? new Item(pIDispatch) : null;
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the item's submenu is up or down oriented
		/// </summary>
		[ System.ComponentModel.DefaultValue( false )]
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Retrieves or sets a value that indicates whether the item's submenu is up or down oriented")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool ShowDown
		{
			get
			{
				return (ITMGInt( m_nHandle , 20) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 20, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Retrieves or sets the item's caption alignment.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves or sets the item's caption alignment.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual AlignmentEnum Alignment
		{
			get
			{
				// The raw int is cast to AlignmentEnum without validation.
				return (AlignmentEnum) ITMGInt( m_nHandle , 21); 
			}
			set
			{
				ITMSInt( m_nHandle , 21, (int) value); 
			}
		}

		/// <summary>
		/// Specifies the item's tooltip.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the item's tooltip.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string Tooltip
		{
			get
			{
				// Tooltip (property 22) and TooltipTitle (property 23) are two separate strings.
				return ITMGStr( m_nHandle , 22); 
			}
			set
			{
				ITMSVar( m_nHandle , 22, value); 
			}
		}

		/// <summary>
		/// Specifies the title of the item's tooltip.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the title of the item's tooltip.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string TooltipTitle
		{
			get
			{
				return ITMGStr( m_nHandle , 23); 
			}
			set
			{
				ITMSVar( m_nHandle , 23, value); 
			}
		}

		/// <summary>
		/// Specifies whether the item is visible or hidden
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( true )]
		[System.ComponentModel.Description("Specifies whether the item is visible or hidden")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool Visible
		{
			get
			{
				// Visible has a designer default of true, unlike the other flags here, which
				// default to false.
				return (ITMGInt( m_nHandle , 24) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 24, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies the width for the inside edit control.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[ System.ComponentModel.DefaultValue( 32 )]
		[System.ComponentModel.Description("Specifies the width for the inside edit control.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int EditWidth
		{
			get
			{
				// Property 25 holds the width of the inner edit control. The designer default is
				// 32.
				return ITMGInt( m_nHandle , 25); 
			}
			set
			{
				ITMSInt( m_nHandle , 25, value); 
			}
		}

		/// <summary>
		/// Specifies the shape of the cursor when mouse hovers the item.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Specifies the shape of the cursor when mouse hovers the item.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual object Cursor
		{
			get
			{
				// The result starts as null and is returned exactly as the native side fills it.
				// Callers must allow for null and for any VARIANT type.
				object aRes = null; 
				ITMGVar( m_nHandle , 26 ,ref aRes ); 
				return aRes; 
			}
			set
			{
				ITMSVar( m_nHandle , 26 , value); 
			}
		}

		/// <summary>
		/// Specifies the border for the inside edit control.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the border for the inside edit control.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual EditBorderEnum EditBorder
		{
			get
			{
				// The raw value is cast to EditBorderEnum without validation.
				return (EditBorderEnum) ITMGInt( m_nHandle , 27); 
			}
			set
			{
				ITMSInt( m_nHandle , 27, (int) value); 
			}
		}

		/// <summary>
		/// Associates an extra data to the object.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Associates an extra data to the object.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual object UserData
		{
			get
			{
				// The user data is passed through untouched as an object. A null result means no
				// data has been associated.
				object aRes = null; 
				ITMGVar( m_nHandle , 28 , ref aRes); 
				return aRes; 
			}
			set
			{
				ITMSVar( m_nHandle , 28, value); 
			}
		}

		/// <summary>
		/// Retrieves an Items collection that indicates the item's sub menu. Retrieves Nothing, if the item contains no sub menu.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Description("Retrieves an Items collection that indicates the item's sub menu. Retrieves Nothing, if the item contains no sub menu.")]
		public virtual Items Items
		{
			get
			{
				// Items is an alias of SubMenu. It gives the same null result when there is no
				// sub-menu, and it builds a new wrapper on every read.
				return this.SubMenu; 
			}
		}

		/// <summary>
		/// Retrieves the Control object that holds information about item's inside component.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves the Control object that holds information about item's inside component.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual Control SubControl
		{
			get
			{
				// Property 30 returns an integer handle. Zero means there is no inner component,
				// so null is returned.
				IntPtr pDispatch = (IntPtr) ITMGInt( m_nHandle , 30); 
				return ( pDispatch != IntPtr.Zero ) ? new Control(pDispatch) : null;
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the key of the image (HTMLPicture method) to be displayed on the item ( left side ).
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Retrieves or sets a value that indicates the key of the image (HTMLPicture method) to be displayed on the item ( left side ).")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string HTMLImage
		{
			get
			{
				// This returns the key of a picture, not the picture itself. It is "" when the
				// native side leaves the result untouched.
				return ITMGStr( m_nHandle , 31); 
			}
			set
			{
				ITMSVar( m_nHandle , 31, value); 
			}
		}

		/// <summary>
		/// Specifies the key combination that the user can press to select the item quickly.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the key combination that the user can press to select the item quickly.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string Shortcut
		{
			get
			{
				// The shortcut is exchanged as a string, with no parsing on this side.
				return ITMGStr( m_nHandle , 32); 
			}
			set
			{
				ITMSVar( m_nHandle , 32, value); 
			}
		}

		/// <summary>
		/// Specifies whether the checked items shows as selected.
		/// </summary>
		[ System.ComponentModel.Category("Misc")]
		[ System.ComponentModel.DefaultValue( ShowCheckedAsSelectedEnum.exDisplayItemCheckInherit )]
		[System.ComponentModel.Description("Specifies whether the checked items shows as selected.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual ShowCheckedAsSelectedEnum ShowCheckedAsSelected
		{
			get
			{
				// The designer default is exDisplayItemCheckInherit. The raw value is cast without
				// validation.
				return (ShowCheckedAsSelectedEnum) ITMGInt( m_nHandle , 33); 
			}
			set
			{
				ITMSInt( m_nHandle , 33, (int) value); 
			}
		}

		/// <summary>
		/// Specifies whether the item is shown as disabled.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[ System.ComponentModel.DefaultValue( false )]
		[System.ComponentModel.Description("Specifies whether the item is shown as disabled.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool ShowAsDisabled
		{
			get
			{
				// Property 34 only changes how the item is drawn. It is separate from Enabled
				// (property 5).
				return (ITMGInt( m_nHandle , 34) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 34, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies the edit's mask when the item contains an masked edit control.
		/// </summary>
		[System.ComponentModel.Description("Specifies the edit's mask when the item contains an masked edit control.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[ System.ComponentModel.Category("Behavior")]
		public virtual string EditMask
		{
			get
			{
				// The mask applies only when the item holds a masked edit control.
				return ITMGStr( m_nHandle , 35); 
			}
			set
			{
				ITMSVar( m_nHandle , 35, value); 
			}
		}

		/// <summary>
		/// Specifies the edit's value when the item contains an edit control.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the edit's value when the item contains an edit control.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual object EditValue
		{
			get
			{
				// The edit value is returned as whatever VARIANT type the native side supplies,
				// and it may be null.
				object aRes = null; 
				ITMGVar( m_nHandle , 36 , ref aRes); 
				return aRes; 
			}
			set
			{
				ITMSVar( m_nHandle , 36, value); 
			}
		}
		/// <summary>
		/// Specifies different options for item's edit control.
		/// </summary>
		[System.ComponentModel.Description("Specifies different options for item's edit control.")]
		public virtual object get_EditOption( EditOptionEnum Option )
		{
			// Property 37 is indexed by Option. The second selector is not used and is passed as
			// null.
			object aRes = null; 
			// The enum is boxed and marshalled as a VARIANT selector, and the result comes back
			// through aRes, which may stay null.
			ITMGVar2( m_nHandle , 37 , Option, null , ref aRes); 
			return aRes; 
		}
		/// <summary>
		/// Specifies different options for item's edit control.
		/// </summary>
		[System.ComponentModel.Description("Specifies different options for item's edit control.")]
		public virtual void set_EditOption( EditOptionEnum Option, object pVal )
		{
			// The write uses the same indexing as get_EditOption: Option is the selector, null the
			// unused second selector, and pVal the new value.
			ITMSVar2( m_nHandle , 37 , Option, null, pVal); 
		}

		/// <summary>
		/// Specifies the way the sub-menu items are shown for the current item ( sub-menu item )
		/// </summary>
		[ System.ComponentModel.DefaultValue( GroupPopupEnum.exNoGroupPopup )]
		[ System.ComponentModel.Category("Misc")]
		[System.ComponentModel.Description("Specifies the way the sub-menu items are shown for the current item ( sub-menu item )")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual GroupPopupEnum GroupPopup
		{
			get
			{
				// The designer default is exNoGroupPopup. The raw value is cast without
				// validation.
				return (GroupPopupEnum) ITMGInt( m_nHandle , 38); 
			}
			set
			{
				ITMSInt( m_nHandle , 38, (int) value); 
			}
		}

		/// <summary>
		/// Specifies whether the item's sub menu is shown only if the item is checked.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item's sub menu is shown only if the item is checked.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[System.ComponentModel.Category("Behavior")]
		public virtual bool ShowPopupOnChecked
		{
			get
			{
				return (ITMGInt( m_nHandle , 39) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 39, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies whether the item is shown as a button.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies whether the item is shown as a button.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual ShowAsButtonEnum ShowAsButton
		{
			get
			{
				// The raw value is cast to ShowAsButtonEnum without validation.
				return (ShowAsButtonEnum) ITMGInt( m_nHandle , 40); 
			}
			set
			{
				ITMSInt( m_nHandle , 40, (int) value); 
			}
		}

		/// <summary>
		/// Specifies the fixed width to display the item's caption.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DefaultValue( -1 )]
		[System.ComponentModel.Description("Specifies the fixed width to display the item's caption.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int CaptionWidth
		{
			get
			{
				// Property 41 holds the caption width. The designer default is -1.
				return ITMGInt( m_nHandle , 41); 
			}
			set
			{
				ITMSInt( m_nHandle , 41, value); 
			}
		}

		/// <summary>
		/// Specifies the fixed height to display the item.
		/// </summary>
		[System.ComponentModel.Description("Specifies the fixed height to display the item.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[ System.ComponentModel.DefaultValue( -1 )]
		[System.ComponentModel.Category("Appearance")]
		public virtual int ItemHeight
		{
			get
			{
				// Property 42 holds the item height. The designer default is -1.
				return ITMGInt( m_nHandle , 42); 
			}
			set
			{
				ITMSInt( m_nHandle , 42, value); 
			}
		}

		/// <summary>
		/// Specifies the way the owner menu is closed once the user clicks the item.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[ System.ComponentModel.DefaultValue( CloseOnClickEnum.exCloseOnNonClickable )]
		[System.ComponentModel.Description("Specifies the way the owner menu is closed once the user clicks the item.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual CloseOnClickEnum CloseOnClick
		{
			get
			{
				// The designer default is exCloseOnNonClickable. The raw value is cast without
				// validation.
				return (CloseOnClickEnum) ITMGInt( m_nHandle , 43); 
			}
			set
			{
				ITMSInt( m_nHandle , 43, (int) value); 
			}
		}

		/// <summary>
		/// Specifies whether the item's popup is shown as local. Clicking any item inside a local popup makes the popup itself to close including all its descendent sub-menus, without closing any ascendant sub-menus.
		/// </summary>
		[System.ComponentModel.Description("Specifies whether the item's popup is shown as local. Clicking any item inside a local popup makes the popup itself to close including all its descendent sub-menus, without closing any ascendant sub-menus.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[ System.ComponentModel.Category("Behavior")]
		public virtual bool ShowLocalPopup
		{
			get
			{
				return (ITMGInt( m_nHandle , 44) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 44, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies the identifier of the item/tab where the current group popup is shown instead.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the identifier of the item/tab where the current group popup is shown instead.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int Tab
		{
			get
			{
				// Tab holds the identifier of another item or tab, not an index. It reads as 0
				// when the native side returns no value.
				return ITMGInt( m_nHandle , 45); 
			}
			set
			{
				ITMSInt( m_nHandle , 45, value); 
			}
		}

		/// <summary>
		/// Specifies the padding (space between the menu border and the item content) to display the item.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the padding (space between the menu border and the item content) to display the item.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual string Padding
		{
			get
			{
				// Padding is exchanged as a string, with no parsing or validation on this side.
				return ITMGStr( m_nHandle , 46); 
			}
			set
			{
				ITMSVar( m_nHandle , 46, value); 
			}
		}

		/// <summary>
		/// Specifies the hot background color of the item ( when the cursor hovers the item ).
		/// </summary>
		[ System.ComponentModel.DefaultValue( 0 )]
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Specifies the hot background color of the item ( when the cursor hovers the item ).")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color HotBackColor
		{
			get
			{
				// Properties 47, 48 and 49 hold the hot, selected and selected-hot colours. All of
				// them use the same OLE conversion as BackColor.
				return System.Drawing.ColorTranslator.FromOle( ITMGInt( m_nHandle , 47)); 
			}
			set
			{
				ITMSInt( m_nHandle , 47, System.Drawing.ColorTranslator.ToOle(value)); 
			}
		}
		/// <summary>
		/// Specifies the background color of the item when it is selected.
		/// </summary>
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.DefaultValue( 0 )]
		[System.ComponentModel.Description("Specifies the background color of the item when it is selected.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual System.Drawing.Color SelBackColor
		{
			get
			{
				return System.Drawing.ColorTranslator.FromOle( ITMGInt( m_nHandle , 48)); 
			}
			set
			{
				ITMSInt( m_nHandle , 48, System.Drawing.ColorTranslator.ToOle(value)); 
			}
		}

		/// <summary>
		/// Specifies the background color of the selected item when the cursor hovers it.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		[ System.ComponentModel.DefaultValue( 0 )]
		[ System.ComponentModel.Category("Appearance")]
		[System.ComponentModel.Description("Specifies the background color of the selected item when the cursor hovers it.")]
		public virtual System.Drawing.Color SelHotBackColor
		{
			get
			{
				return System.Drawing.ColorTranslator.FromOle( ITMGInt( m_nHandle , 49)); 
			}
			set
			{
				ITMSInt( m_nHandle , 49, System.Drawing.ColorTranslator.ToOle(value)); 
			}
		}

		/// <summary>
		/// Loads or saves the item using string representation.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Loads or saves the item using string representation.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public string ToString
		{
			// This property hides object.ToString() on Item. Code that wants the object method
			// must call it through a base or object reference.
			get
			{
				object aRes = null; 
				ITMGVar( m_nHandle , 50 , ref aRes); 
				// A null native result gives "". Any other value is turned into a string.
				if ( aRes != null ) return aRes.ToString(); else return ""; 
			}
			set
			{
				// Setting property 50 loads the item from a string. The value read back from the
				// same property can be fed in again here.
				ITMSVar( m_nHandle , 50, value); 
			}
		}
		/// <summary>
		/// Gets or sets a value that indicates whether an item that has a sub-menu shows or hides its popup arrow.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Gets or sets a value that indicates whether an item that has a sub-menu shows or hides its popup arrow.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual bool ShowPopupArrow
		{
			get
			{
				// Property 51 only affects items that have a sub-menu.
				return (ITMGInt( m_nHandle , 51) == 0) ? false : true; 
			}
			set
			{
				ITMSInt( m_nHandle , 51, (value == true) ? 1 : 0); 
			}
		}

		/// <summary>
		/// Specifies the position of the item within its collection.
		/// </summary>
		[ System.ComponentModel.Category("Behavior")]
		[System.ComponentModel.Description("Specifies the position of the item within its collection.")]
		[System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)]
		public virtual int Position
		{
			get
			{
				// Position uses native property 59, not the next number after 51, so property
				// numbers here cannot be inferred from order.
				return ITMGInt( m_nHandle , 59); 
			}
			set
			{
				ITMSInt( m_nHandle , 59, value); 
			}
		}

		#endregion

	}

	#endregion

}
