using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Runtime.InteropServices;

namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Represents a column object.
	/// </summary>
	public class Column {

                #region DLL Import
		/// <summary>
		/// Every property of a column goes through these six entry points. The integer ID picks the
		/// property on the native side, so each property number used below must stay the one the
		/// native library expects for it.
		/// </summary>
		[DllImport("exgrid.net")]
		extern static int WLColGInt( IntPtr Handle, int ID );
		[DllImport("exgrid.net")]
		extern static void WLColSInt( IntPtr Handle, int ID, int Value );
		[DllImport("exgrid.net")]
		extern static void WLColGStr( IntPtr Handle, int ID, ref object Result );
		[DllImport("exgrid.net")]
		extern static void WLColSStr( IntPtr Handle, int ID, object Value );
		[DllImport("exgrid.net")]
		extern static void WLColGVar( IntPtr Handle, int ID, int Property, ref object Result );
		[DllImport("exgrid.net")]
		extern static void WLColSVar( IntPtr Handle, int ID, int Property, object Value );

		/// <summary>
		/// The native call may leave the result null. Starting from an empty string and mapping
		/// null back to "" means callers always get a non-null string.
		/// </summary>
		string WLColGStr( IntPtr Handle, int ID ) {
			object r = "";
			WLColGStr( Handle, ID, ref r );
			if ( r != null ) {
				return r.ToString();
			}
			return "";
		}
		#endregion
		/// <summary>
		/// This is the native column pointer. A Column never creates or frees it; it only wraps a
		/// value handed out by the Columns collection.
		/// </summary>
		internal IntPtr m_nHandle = IntPtr.Zero;
		internal Column( IntPtr nHandle ) {
			m_nHandle = nHandle;
		}

		/// <summary>
		/// Retrieves or sets the text displayed to the column's header.
		/// </summary>
		[DefaultValue("")]
		[Description("Retrieves or sets the text displayed to the column's header.")]
		public virtual string Caption {
			get {
				return WLColGStr( m_nHandle, 1 );
			}
			set {
				WLColSStr( m_nHandle, 1, value );
			}
		}

		/// <summary>
		/// Retrieves or sets the column's width.
		/// </summary>
		[DefaultValue(64)]
		[Description("Retrieves or sets the column's width.")]
		public virtual int Width {
			get {
				return WLColGInt( m_nHandle, 2 );
			}
			set {
				WLColSInt( m_nHandle, 2, value );
			}
		}


		/// <summary>
		/// Retrieves or sets a value indicating whether the column is visible or hidden.
		/// </summary>
		[DefaultValue(true)]
		[Description("Retrieves or sets a value indicating whether the column is visible or hidden.")]
		public virtual bool Visible {
			get {
				// The native side reports flags as integers. Any nonzero value reads as true, and
				// setters always write exactly 1 or 0.
				return WLColGInt( m_nHandle, 3 ) != 0 ? true : false;
			}
			set {
				WLColSInt( m_nHandle, 3, value ? 1 : 0 );
			}
		}

		/// <summary>
		/// Specifies the column's alignment.
		/// </summary>
		[DefaultValue(AlignmentEnum.LeftAlignment)]
		[Description("Specifies the column's alignment.")]
		public virtual AlignmentEnum Alignment {
			get {
				// The raw integer is cast to the enum without any range check, so a value the enum
				// does not define still comes back as-is.
				return (AlignmentEnum)WLColGInt( m_nHandle, 4 );
			}
			set {
				WLColSInt( m_nHandle, 4, (int)(value) );
			}
		}

        /// <summary>
        /// Retrieves or sets a value indicating whether the user will be able to change the width of the visible columns by dragging.
        /// </summary>
        [DefaultValue(true)]
        [Description("Retrieves or sets a value indicating whether the user will be able to change the width of the visible columns by dragging.")]
        public virtual bool AllowSizing
        {
            get
            {
                return WLColGInt(m_nHandle, 5) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 5, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the column's caption should appear in bold.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the column's caption should appear in bold.")]
        public virtual bool HeaderBold
        {
            get
            {
                return WLColGInt(m_nHandle, 6) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 6, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the column's caption should appear in italic.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the column's caption should appear in italic.")]
        public virtual bool HeaderItalic
        {
            get
            {
                return WLColGInt(m_nHandle, 7) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 7, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the column's caption should appear in underline.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the column's caption should appear in underline.")]
        public virtual bool HeaderUnderline
        {
            get
            {
                return WLColGInt(m_nHandle, 8) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 8, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the column's caption should appear in strikeout.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the column's caption should appear in strikeout.")]
        public virtual bool HeaderStrikeOut
        {
            get
            {
                return WLColGInt(m_nHandle, 9) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 9, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value indicating the index of an Image in the Images collection, which is displayed to the column's header.
        /// </summary>
        [DefaultValue(0)]
        [Description("Retrieves or sets a value indicating the index of an Image in the Images collection, which is displayed to the column's header.")]
        public virtual int HeaderImage
        {
            get
            {
                return WLColGInt(m_nHandle, 10);
            }
            set
            {
                WLColSInt(m_nHandle, 10, value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value indicating whether the user will be able to drag the column
        /// </summary>
        [DefaultValue(true)]
        [Description("Retrieves or sets a value indicating whether the user will be able to drag the column")]
        public virtual bool AllowDragging
        {
            get
            {
                return WLColGInt(m_nHandle, 11) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 11, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the position of the column in the header bar area.
        /// </summary>
        [Description("Retrieves or sets a value that indicates the position of the column in the header bar area.")]
        public virtual int Position
        {
            get
            {
                return WLColGInt(m_nHandle, 12);
            }
            set
            {
                WLColSInt(m_nHandle, 12, value);
            }
        }

        /// <summary>
        /// Returns a value that represents the index of an object in a collection.
        /// </summary>
        [Description("Returns a value that represents the index of an object in a collection.")]
        public virtual int Index
        {
            get
            {
                return WLColGInt(m_nHandle, 13);
            }
        }

        /// <summary>
        /// Returns or sets a value that determines whether a column's header can respond to user-generated events.
        /// </summary>
        [DefaultValue(true)]
        [Description("Returns or sets a value that determines whether a column's header can respond to user-generated events.")]
        public virtual bool Enabled
        {
            get
            {
                return WLColGInt(m_nHandle, 14) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 14, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value indicating whether the sort icon is visible on column's header, while the column is sorted.
        /// </summary>
        [DefaultValue(true)]
        [Description("Retrieves or sets a value indicating whether the sort icon is visible on column's header, while the column is sorted.")]

        public virtual bool DisplaySortIcon
        {
            get
            {
                return WLColGInt(m_nHandle, 15) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 15, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Returns or sets a value that indicates the way a control sorts the values for a column.
        /// </summary>
        [DefaultValue(SortTypeEnum.SortString)]
        [Description("Returns or sets a value that indicates the way a control sorts the values for a column.")]
        public virtual SortTypeEnum SortType
        {
            get
            {
                return (SortTypeEnum)WLColGInt(m_nHandle, 16);
            }
            set
            {
                WLColSInt(m_nHandle, 16, (int)value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the control fires FormatColumn to format the caption of a cell hosted by column.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the control fires FormatColumn to format the caption of a cell hosted by column.")]
        public virtual bool FireFormatColumn
        {
            get
            {
                return WLColGInt(m_nHandle, 17) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 17, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets the alignment of the image into the column's header.
        /// </summary>
        [DefaultValue(AlignmentEnum.LeftAlignment)]
        [Description("Retrieves or sets the alignment of the image into the column's header.")]
        public virtual AlignmentEnum HeaderImageAlignment
        {
            get
            {
                return (AlignmentEnum)WLColGInt(m_nHandle, 18);
            }
            set
            {
                WLColSInt(m_nHandle, 18, (int)value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the column is automatically resized according to the width of the contents within the column.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the column is automatically resized according to the width of the contents within the column.")]
        public virtual bool WidthAutoResize
        {
            get
            {
                return WLColGInt(m_nHandle, 19) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 19, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the minimum column's width when the WidthAutoResize is True.
        /// </summary>
        [DefaultValue(0)]
        [Description("Retrieves or sets a value that indicates the minimum column's width when the WidthAutoResize is True.")]
        public virtual int MinWidthAutoResize
        {
            get
            {
                return WLColGInt(m_nHandle, 20);
            }
            set
            {
                WLColSInt(m_nHandle, 20, value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the maximum column's width when the WidthAutoResize is True.
        /// </summary>
        [DefaultValue(-1)]
        [Description("Retrieves or sets a value that indicates the maximum column's width when the WidthAutoResize is True.")]
        public virtual int MaxWidthAutoResize
        {
            get
            {
                return WLColGInt(m_nHandle, 21);
            }
            set
            {
                WLColSInt(m_nHandle, 21, value);
            }
        }

        /// <summary>
        /// Computes the column's width required to fit the entire column's content.
        /// </summary>
        [Description("Computes the column's width required to fit the entire column's content.")]
        public virtual int AutoWidth
        {
            get
            {
                return WLColGInt(m_nHandle, 22);
            }
        }

        /// <summary>
        /// The wrapper is created lazily on first access and then cached. Later reads return the
        /// same Editor even if the native side would now hand out a different pointer.
        /// </summary>
        protected Editor m_pEditor;
        /// <summary>
        /// Retrieves the control's items collection.
        /// </summary>
        [Description("Retrieves the control's items collection.")]
        public virtual Editor Editor
        {
            get
            {
                // Property 23 returns the editor's native pointer as an int. Converting it through
                // int carries only 32 bits.
                if (m_pEditor == null)
                    m_pEditor = new Editor((IntPtr)(WLColGInt(m_nHandle, 23)));
                return m_pEditor;
            }
        }

        /// <summary>
        /// Specifies whether the default sort order is ascending or descending.
        /// </summary>
        [DefaultValue(false)]
        [Description("Specifies whether the default sort order is ascending or descending.")]
        public virtual bool DefaultSortOrder
        {
            get
            {
                return WLColGInt(m_nHandle, 24) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 24, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies the column's sort order.
        /// </summary>
        [DefaultValue(SortOrderEnum.SortNone)]
        [Description("Specifies the column's sort order.")]
        public virtual SortOrderEnum SortOrder
        {
            get
            {
                return (SortOrderEnum)WLColGInt(m_nHandle, 25);
            }
            set
            {
                WLColSInt(m_nHandle, 25, (int)value);
            }
        }

        /// <summary>
        /// Specifies whether the column supports partial check feature.
        /// </summary>
        [DefaultValue(false)]
        [Description("Specifies whether the column supports partial check feature.")]
        public virtual bool PartialCheck
        {
            get
            {
                return WLColGInt(m_nHandle, 26) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 26, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies the column's filter type.
        /// </summary>
        [DefaultValue(FilterTypeEnum.exAll)]
        [Description("Specifies the column's filter type.")]
        public virtual FilterTypeEnum FilterType
        {
            get
            {
                return (FilterTypeEnum)WLColGInt(m_nHandle, 27);
            }
            set
            {
                WLColSInt(m_nHandle, 27, (int)value);
            }
        }

        /// <summary>
        /// Specifies the column's filter when the filter type is exFilter,  exPattern, exDate, exNumeric, exCheck or exImage.
        /// </summary>
        [DefaultValue("")]
        [Description("Specifies the column's filter when the filter type is exFilter,  exPattern, exDate, exNumeric, exCheck or exImage.")]
        public virtual string Filter
        {
            get
            {
                return WLColGStr(m_nHandle, 28);
            }
            set
            {
                WLColSStr(m_nHandle, 28, value);
            }
        }

        /// <summary>
        /// Shows or hides the column's filter bar button.
        /// </summary>
        [DefaultValue(false)]
        [Description("Shows or hides the column's filter bar button.")]
        public virtual bool DisplayFilterButton
        {
            get
            {
                return WLColGInt(m_nHandle, 29) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 29, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies whether the dropdown filter bar contains a textbox for editing the filter as pattern.
        /// </summary>
        [DefaultValue(true)]
        [Description("Specifies whether the dropdown filter bar contains a textbox for editing the filter as pattern.")]
        public virtual bool DisplayFilterPattern
        {
            get
            {
                return WLColGInt(m_nHandle, 30) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 30, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Associates an extra data to the column.
        /// </summary>
        [Description("Associates an extra data to the column.")]
        public virtual object Data
        {
            get
            {
                // Variant-typed properties pass a second selector, here 0, and receive the value
                // as an object. The result may be null when nothing was stored.
                object r = null;
                WLColGVar(m_nHandle, 31, 0, ref r);
                return r;
            }
            set
            {
                WLColSVar(m_nHandle, 31, 0, value);
            }
        }

        /// <summary>
        /// Retrieves or sets the text in HTML format displayed in the column's header.
        /// </summary>
        [DefaultValue("")]
        [Description("Retrieves or sets the text in HTML format displayed in the column's header.")]
        public virtual string HTMLCaption
        {
            get
            {
                return WLColGStr(m_nHandle, 32);
            }
            set
            {
                WLColSStr(m_nHandle, 32, value);
            }
        }

        /// <summary>
        /// Retrieves or sets  the column's key.
        /// </summary>
        [DefaultValue("")]
        [Description("Retrieves or sets  the column's key.")]
        public virtual string Key
        {
            get
            {
                return WLColGStr(m_nHandle, 33);
            }
            set
            {
                WLColSStr(m_nHandle, 33, value);
            }
        }


        /// <summary>
        /// Specifies the column's tooltip description.
        /// </summary>
        [DefaultValue("")]
        [Description("Specifies the column's tooltip description.")]
        public virtual string ToolTip
        {
            get
            {
                return WLColGStr(m_nHandle, 34);
            }
            set
            {
                WLColSStr(m_nHandle, 34, value);
            }
        }

        /// <summary>
        /// Specifies the alignment of the column's caption.
        /// </summary>
        [DefaultValue(AlignmentEnum.LeftAlignment)]
        [Description("Specifies the alignment of the column's caption.")]
        public virtual AlignmentEnum HeaderAlignment
        {
            get
            {
                return (AlignmentEnum)WLColGInt(m_nHandle, 35);
            }
            set
            {
                WLColSInt(m_nHandle, 35, (int)value);
            }
        }

        /// <summary>
        /// Specifies the kind of searching while user types characters within the columns.
        /// </summary>
        [DefaultValue(AutoSearchEnum.exStartWith)]
        [Description("Specifies the kind of searching while user types characters within the columns.")]
        public virtual AutoSearchEnum AutoSearch
        {
            get
            {
                return (AutoSearchEnum)WLColGInt(m_nHandle, 36);
            }
            set
            {
                WLColSInt(m_nHandle, 36, (int)value);
            }
        }

        /// <summary>
        /// Specifies whether the drop down filter window displays a date selector to specify the interval dates to filter for.
        /// </summary>
        [DefaultValue(false)]
        [Description("Specifies whether the drop down filter window displays a date selector to specify the interval dates to filter for.")]
        public virtual bool DisplayFilterDate
        {
            get
            {
                return WLColGInt(m_nHandle, 37) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 37, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies whether the column's header is vertically displayed.
        /// </summary>
        [DefaultValue(false)]
        [Description("Specifies whether the column's header is vertically displayed.")]
        public virtual bool HeaderVertical
        {
            get
            {
                return WLColGInt(m_nHandle, 38) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 38, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies whether the drop down filter list includes visible or all items.
        /// </summary>
        [DefaultValue(FilterListEnum.exAllItems)]
        [Description("Specifies whether the drop down filter list includes visible or all items.")]
        public virtual FilterListEnum FilterList
        {
            get
            {
                return (FilterListEnum)WLColGInt(m_nHandle, 39);
            }
            set
            {
                WLColSInt(m_nHandle, 39, (int)value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the default value of given properties for all cells in the same column.
        /// </summary>
        [Description("Retrieves or sets a value that indicates the default value of given properties for all cells in the same column.")]
        public virtual object get_Def(DefColumnEnum Property)
        {
            object r = null;
            // Property 40 is shared by every cell default. The DefColumnEnum value chosen by the
            // caller is passed as the selector that decides which default is read.
            WLColGVar(m_nHandle, 40, (int)Property, ref r);
            return r;
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the default value of given properties for all cells in the same column.
        /// </summary>
        [Description("Retrieves or sets a value that indicates the default value of given properties for all cells in the same column.")]
        public virtual void set_Def(DefColumnEnum Property, object pVal)
        {
            WLColSVar(m_nHandle, 40, (int)Property, pVal);
        }


        /// <summary>
        /// Retrieves or sets a value that indicates the key of the column's level.
        /// </summary>
        [Description("Retrieves or sets a value that indicates the key of the column's level.")]
        public virtual object LevelKey
        {
            get
            {
                object r = null;
                WLColGVar(m_nHandle, 41, 0, ref r);
                return r;
            }
            set
            {
                WLColSVar(m_nHandle, 41, 0, value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates whether the cell in the column is selected.
        /// </summary>
        [DefaultValue(false)]
        [Description("Retrieves or sets a value that indicates whether the cell in the column is selected.")]
        public virtual bool Selected
        {
            get
            {
                return WLColGInt(m_nHandle, 42) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 42, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Specifies the width of the drop down filter window proportionally with the width of the column.
        /// </summary>
        [DefaultValue(1)]
        [Description("Specifies the width of the drop down filter window proportionally with the width of the column.")]
        public virtual double FilterBarDropDownWidth
        {
            get
            {
                object r = null;
                WLColGVar(m_nHandle, 43, 0, ref r);
                // This unboxes straight to double. If the native side returns null or a boxed type
                // other than double, the cast throws.
                return (double)r;
            }
            set
            {
                WLColSVar(m_nHandle, 43, 0, (object)value);
            }
        }

        /// <summary>
        /// Returns or sets a value that indicates whether the user can sort the column by clicking the column's header.
        /// </summary>
        [DefaultValue(true)]
        [Description("Returns or sets a value that indicates whether the user can sort the column by clicking the column's header.")]
        public virtual bool AllowSort
        {
            get
            {
                return WLColGInt(m_nHandle, 44) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 44, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Returns or sets a value that indicates the position of the column in the sorting columns collection.
        /// </summary>
        [DefaultValue(-1)]
        [Description("Returns or sets a value that indicates the position of the column in the sorting columns collection.")]
        public virtual int SortPosition
        {
            get
            {
                return WLColGInt(m_nHandle, 45);
            }
            set
            {
                WLColSInt(m_nHandle, 45, value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the formula of the computed column.
        /// </summary>
        [DefaultValue("")]
        [Description("Retrieves or sets a value that indicates the formula of the computed column.")]
        public virtual string ComputedField
        {
            get
            {
                return WLColGStr(m_nHandle, 46);
            }
            set
            {
                WLColSStr(m_nHandle, 46, value);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the list of custom filters.
        /// </summary>
        [DefaultValue("")]
        [Description("Retrieves or sets a value that indicates the list of custom filters.")]
        public virtual string CustomFilter
        {
            get
            {
                return WLColGStr(m_nHandle, 47);
            }
            set
            {
                WLColSStr(m_nHandle, 47, value);
            }
        }

        /// <summary>
        /// Shows the column's filter window.
        /// </summary>
        [Description("Shows the column's filter window.")]
        public virtual void ShowFilter()
        {
            // Setting property 48 triggers an action rather than storing anything. Passing null
            // shows the filter window with no options.
            WLColSVar(m_nHandle, 48, 0, null);
        }

        /// <summary>
        /// Shows the column's filter window.
        /// </summary>
        [Description("Shows the column's filter window.")]
        public virtual void ShowFilter(object Options)
        {
            WLColSVar(m_nHandle, 48, 0, Options);
        }

        /// <summary>
        /// Filters the column as user types characters in the drop down filter window.
        /// </summary>
        [DefaultValue(false)]
        [Description("Filters the column as user types characters in the drop down filter window.")]
        public virtual bool FilterOnType
        {
            get
            {
                return WLColGInt(m_nHandle, 49) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 49, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Retrieves or sets a value that indicates the layout of columns being displayed in the column's header.
        /// </summary>
        [DefaultValue("")]
        [Description("Retrieves or sets a value that indicates the layout of columns being displayed in the column's header.")]
        public virtual string FormatLevel
        {
            get
            {
                // FormatLevel uses ID 52 while FormatColumn uses ID 50. The IDs do not follow the
                // order of the properties in the source.
                return WLColGStr(m_nHandle, 52);
            }
            set
            {
                WLColSStr(m_nHandle, 52, value);
            }
        }

        /// <summary>
        /// Specifies the format to display the cells in the column.
        /// </summary>
        [DefaultValue("")]
        [Description("Specifies the format to display the cells in the column.")]
        public virtual string FormatColumn
        {
            get
            {
                return WLColGStr(m_nHandle, 50);
            }
            set
            {
                WLColSStr(m_nHandle, 50, value);
            }
        }

        /// <summary>
        /// Specifies if the column can be grouped by.
        /// </summary>
        [DefaultValue(true)]
        [Description("Specifies if the column can be grouped by.")]
        public virtual bool AllowGroupBy
        {
            get
            {
                return WLColGInt(m_nHandle, 55) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 55, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Indicates the aggregate formula to be displayed when the column gets grouped by.
        /// </summary>
        [DefaultValue("count(current,rec,1)")]
        [Description("Indicates the aggregate formula to be displayed when the column gets grouped by.")]
        public virtual string GroupByTotalField
        {
            get
            {
                return WLColGStr(m_nHandle, 53);
            }
            set
            {
                WLColSStr(m_nHandle, 53, value);
            }
        }

        /// <summary>
        /// Indicates the format of the cell to be displayed when the column gets grouped by.
        /// </summary>
        [DefaultValue("'<b><caption></b> (' + value + ')'")]
        [Description("Indicates the format of the cell to be displayed when the column gets grouped by.")]
        public virtual string GroupByFormatCell
        {
            get
            {
                return WLColGStr(m_nHandle, 54);
            }
            set
            {
                WLColSStr(m_nHandle, 54, value);
            }
        }

        /// <summary>
        /// Specifies the list of columns to be shown when the current column is expanded.
        /// </summary>
        [DefaultValue("")]
        [Description("Specifies the list of columns to be shown when the current column is expanded.")]
        public virtual string ExpandColumns
        {
            get
            {
                return WLColGStr(m_nHandle, 56);
            }
            set
            {
                WLColSStr(m_nHandle, 56, value);
            }
        }

        /// <summary>
        /// Expands or collapses the column.
        /// </summary>
        [DefaultValue(false)]
        [Description("Expands or collapses the column.")]
        public virtual bool Expanded
        {
            get
            {
                return WLColGInt(m_nHandle, 57) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 57, value ? 1 : 0);
            }
        }

        /// <summary>
        /// Shows or hides the expanding/collapsing button in the column's header.
        /// </summary>
        [DefaultValue(true)]
        [Description("Shows or hides the expanding/collapsing button in the column's header.")]
        public virtual bool DisplayExpandButton
        {
            get
            {
                return WLColGInt(m_nHandle, 58) != 0 ? true : false;
            }
            set
            {
                WLColSInt(m_nHandle, 58, value ? 1 : 0);
            }
        }

  }

	/// <summary>
	/// Represents a collection of columns.
	/// </summary>
	public class Columns : System.Collections.CollectionBase {

                #region DLL Import
		[DllImport("exgrid.net")]
		extern static int WLCols( IntPtr Handle, int ID, IntPtr Param1 );
                #endregion

		/// <summary>
		/// Native handle of the grid's column set, used for every WLCols call. The first argument
		/// to WLCols selects the operation.
		/// </summary>
		protected IntPtr m_nHandle = IntPtr.Zero;
		/// <summary>
		/// Nesting counter that is nonzero while refresh() rebuilds the managed list. During that
		/// time, clearing the list must not also clear the native columns.
		/// </summary>
		protected int m_nRefresh = 0;

		internal Columns( IntPtr Handle ) {
			m_nHandle = Handle;
		}
		/// <summary>
		/// This rejects anything other than a Column on every List insert or set. Without it, the
		/// casts in the indexers and find could fail.
		/// </summary>
		protected override void OnValidate( object value ) {
			base.OnValidate( value );
			if ( !( value is Column ) ) {
				throw new ArgumentException("Collection only supports Column objects.");
			}
		}
		protected override void OnClearComplete() {
			// A user-initiated Clear also removes every native column through operation 4. That
			// step is skipped during refresh(), where only the managed mirror is being rebuilt.
			if ( m_nRefresh == 0 ) {
				WLCols( m_nHandle, 4, (IntPtr)(0) );
			}
			base.OnClearComplete();
		}
		/// <summary>
		/// Retrieves a column based on its index.
		/// </summary>
		[Description("Retrieves a column based on its index.")]
		public Column this[ int Index ] {
			get {
				return ( (Column)(List[Index]) );
			}
		}

		/// <summary>
		/// Retrieves a column based on its caption or key.
		/// </summary>
		[Description("Retrieves a column based on its caption or key.")]
		public Column this[string Caption] {
			get {
				return find( Caption );
			}
		}


		/// <summary>
		/// Returns a Column object giving its sorting position
		/// </summary>
		[Description("Returns a Column object giving its sorting position")]
		public Column get_ItemBySortPosition(int Position) {
			// The native side returns a column pointer. It is matched against the existing
			// wrappers, so the result is null when that column is not in the managed list.
			return find((IntPtr)(WLCols(m_nHandle, 5, (IntPtr)(Position))));
		}

		/// <summary>
		/// Adds a Column object to the collection and returns a reference to the newly created object. 
		/// </summary>
		[Description("Adds a Column object to the collection and returns a reference to the newly created object.")]
		public Column Add( string Caption ) {
			// The native column is created first with operation 2. The caption is set only after
			// the wrapper has been added to the list.
			Column c = new Column((IntPtr)(WLCols( m_nHandle, 2, (IntPtr)(0) )));
			List.Add( c );
			c.Caption = Caption;
			return c;
		}

		public void RemoveAt(int Index) {
			// An out-of-range index, including -1 from a failed find, is ignored instead of
			// throwing. That makes Remove on an unknown name do nothing.
			if ( Index >= 0 && Index < Count ) {
				IntPtr Handle = this[Index].m_nHandle;
				// The native column is removed before the managed entry so that its handle is
				// still reachable through this[Index].
				WLCols( m_nHandle, 3, Handle );
				List.RemoveAt(Index);
			}
		}

		/// <summary>
		/// Removes a specific member from the Columns collection.
		/// </summary>
		[Description("Removes a specific member from the Columns collection.")]
		public void Remove( object Name ) {
			RemoveAt( find( Name ) );
		}

		internal void refresh() {
			// This suppresses the native clear in OnClearComplete. Without it, refresh would
			// delete the very columns it is about to read back.
			m_nRefresh ++;
			Clear();
			// The native count is read again on every iteration, so the loop follows the native
			// state rather than a count cached before it started.
			for ( int i = 0; i < WLCols( m_nHandle, 1, (IntPtr)(0) ); i ++ ) {
				Column pColumn = new Column((IntPtr)(WLCols( m_nHandle, 0, (IntPtr)(i) )));
				List.Add( pColumn );
			}
			m_nRefresh --;
		}
		internal Column find( IntPtr Handle ) {
			foreach (Column iItem in this) {
				if ( iItem.m_nHandle == Handle ) {
					return iItem;
				}
			}
			return null;
		}
		internal Column find( string Caption ) {
			foreach (Column iItem in this) {
				// A caption match ignores case and a key match is exact. Within each column the
				// caption is tested first, and the first column that matches in list order wins.
				if ( iItem.Caption != null && string.Compare( iItem.Caption, Caption, true ) == 0 ) {
					return iItem;
				}
				if ( iItem.Key != null && iItem.Key.CompareTo( Caption ) == 0 ) {
					return iItem;
				}
			}
			return null;
		}

		internal int find( object Name ) {
			if ( Name != null ) {
				// Only a boxed int is taken as an index, and it is returned without a range check.
				// Other numeric types fall through and are matched as text, for example 2L becomes
				// "2".
				if ( Name.GetType() == typeof(int) ) {
					return (int)(Name);
				}
				string s = Name.ToString();
				for ( int i = 0; i < Count; i++ ) {
					Column iItem = this[i];
					if ( iItem.Caption != null && string.Compare( iItem.Caption, s, true ) == 0 ) {
						return i;
					}
					if ( iItem.Key != null && iItem.Key.CompareTo( s ) == 0 ) {
						return i;
					}
				}
			}

			// Returned for a null name or when nothing matches. RemoveAt treats -1 as out of
			// range.
			return -1;
		}



		/// <summary>
		/// Retrieves the count of Columns, in the control's SortBar.
		/// </summary>
		[Description("Retrieves the count of Columns, in the control's SortBar.")]
		public virtual int SortBarColumnsCount {
			get {
				return WLCols(m_nHandle, 6, System.IntPtr.Zero);
			}
		}


		/// <summary>
		/// Returns the Column from control's SortBar giving its position.
		/// </summary>
		[Description("Returns the Column from control's SortBar giving its position.")]
		public virtual Column get_SortBarColumn( object Position) {
			// Position must be convertible to Int32, otherwise Convert throws. Unlike
			// get_ItemBySortPosition, this builds a new wrapper that is not taken from the
			// collection.
			IntPtr h = (IntPtr)(WLCols( m_nHandle, 7, (IntPtr)(System.Convert.ToInt32(Position)) ));
			if (h != System.IntPtr.Zero)
				return new Column(h);
			return null;
		}

	}
}
