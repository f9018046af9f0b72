using System;
using System.Runtime.InteropServices;
namespace selrebex.EXPIVOTLib {
	/// <summary>
	/// Column object.
	/// </summary>
    [System.ComponentModel.DesignTimeVisible(false),
    System.ComponentModel.ToolboxItem(false)]
    public class Column {
        
        /// <summary>
        /// Every property reads through this entry point by passing a numeric property ID, and the
        /// native side writes the value into Result as a boxed variant.
        /// </summary>
        [DllImport("expivot.net", EntryPoint = "DCSGVar")]
        internal static extern void DCSGVar([In] IntPtr Handle, [In] IntPtr HandleCollection, [In] int ID, ref object Result);
        /// <summary>
        /// Properties whose ID has no setter never call this, so Index stays read-only. The int
        /// return value is discarded by every caller here.
        /// </summary>
        [DllImport("expivot.net", EntryPoint = "DCSSVar")]
        private static extern int DCSSVar([In] IntPtr Handle, [In] IntPtr HandleCollection, [In] int ID, object Value);
        
        /// <summary>
        /// res starts as an empty string, not null. If the native call leaves it untouched, the
        /// getter returns "" instead of throwing on ToString.
        /// </summary>
        private string DCSGStr([In] IntPtr Handle, [In] IntPtr HandleCollection, [In] int ID) {
            object res = "";
            DCSGVar(Handle, HandleCollection, ID, ref res);
            return res.ToString();
        }
        
        /// <summary>
        /// If the native side writes nothing, res stays null and the method returns 0. So an unset
        /// value reads as the first enum member or as false.
        /// </summary>
        private int DCSGInt([In] IntPtr Handle, [In] IntPtr HandleCollection, [In] int ID) {
            object res = null;
            DCSGVar(Handle, HandleCollection, ID, ref res);
            // Convert.ToInt32 accepts any boxed numeric or bool variant, for example a boxed short
            // 3 becomes 3 and true becomes 1.
            if (res != null)
                return Convert.ToInt32(res);
            return 0;
        }
        
        /// <summary>
        /// Narrows the value to a boxed int so the native side receives an integer variant rather
        /// than a boxed enum or bool.
        /// </summary>
        private void DCSSInt([In] IntPtr Handle, [In] IntPtr HandleCollection, [In] int ID, [In] int Value) {
            DCSSVar(Handle, HandleCollection, ID, Value);
        }
        /// <summary>
        /// Native pointer to this column, passed with the owning collection's handle on every get
        /// and set.
        /// </summary>
        internal IntPtr m_nHandle = IntPtr.Zero;
        internal IntPtr m_nHandleCollection = IntPtr.Zero;
        /// <summary>
        /// Created only by Columns, which passes its own handle as nHandleCollection. The wrapper
        /// holds the raw pointers and is not valid once the native control releases them.
        /// </summary>
        internal Column(IntPtr nHandle, IntPtr nHandleCollection) {
            m_nHandle = nHandle;
            m_nHandleCollection = nHandleCollection;
        }

		/// <summary>
		/// Retrieves the index of the column in the collection object.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Description("Returns index of the object within the collection..")]
        public virtual int Index
        {
			// ID 0 is read-only. Each property below uses a fixed ID from 1 to 10 that must match
			// the native table.
			get{return DCSGInt(m_nHandle, m_nHandleCollection, 0);}
		}

		/// <summary>
		/// Retrieves or sets the text displayed to the
		/// column's header.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.Description("Retrieves or sets the text displayed to the column's header.")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        public virtual string Caption
        {
			get{return DCSGStr(m_nHandle, m_nHandleCollection, 1);}
			// The string is sent as-is. A null caption is marshalled as an empty variant.
			set{DCSSVar(m_nHandle, m_nHandleCollection, 1, value);}
		}

		/// <summary>
		/// Specifies the caption of the column to be displayed on the columns floating toolbox.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Description("Specifies the caption of the column to be displayed on the columns floating toolbox.")]
        public virtual string PivotCaption
        {
			get{return DCSGStr(m_nHandle, m_nHandleCollection, 2);}
			set{DCSSVar(m_nHandle, m_nHandleCollection, 2, value);}
		}

		/// <summary>
		/// Retrieves or sets the column's sorting type.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Description("Specifies the expression to be applied on the result of the aggregate function.")]
        public virtual SortTypeEnum SortType
        {
			get{return (SortTypeEnum)DCSGInt(m_nHandle, m_nHandleCollection, 3);}
			// Unlike Alignment, the enum is boxed directly rather than cast to int, so the native
			// side receives the enum's underlying integer.
			set{DCSSVar(m_nHandle, m_nHandleCollection, 3, value);}
		}

		/// <summary>
		/// Specifies the column's alignment.
		/// </summary>
		[System.ComponentModel.Description("Specifies the column's alignment.")]
        [System.ComponentModel.DefaultValue(AlignmentEnum.LeftAlignment)]
        public virtual AlignmentEnum Alignment
        {
			get{return (AlignmentEnum)DCSGInt(m_nHandle, m_nHandleCollection, 4);}
			// Goes through DCSSInt, so the value is cast to int before marshalling.
			set{DCSSInt(m_nHandle, m_nHandleCollection, 4, (int)value);}
		}

		/// <summary>
		/// Retrieves or sets the alignment of caption in the columns header.
		/// </summary>
		[System.ComponentModel.Description("Retrieves or sets the alignment of caption in the columns header.")]
        [System.ComponentModel.DefaultValue(AlignmentEnum.LeftAlignment)]
        public virtual AlignmentEnum HeaderAlignment
        {
			get{return (AlignmentEnum)DCSGInt(m_nHandle, m_nHandleCollection, 5);}
			set{DCSSInt(m_nHandle, m_nHandleCollection, 5, (int)value);}
		}

		/// <summary>
		/// Specifies the sorting order of the pivot column when it is dropped to the control's pivot bar.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Description("Specifies the sorting order of the pivot column when it is dropped to the control's pivot bar.")]
        public virtual SortOrderEnum SortOrder
        {
			get{return (SortOrderEnum)DCSGInt(m_nHandle, m_nHandleCollection, 6);}
			set{DCSSVar(m_nHandle, m_nHandleCollection, 6, value);}
		}

		/// <summary>
		/// Specifies whether the user can group by this column.
		/// </summary>
		[System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.Description("Specifies whether the user can group by this column.")]
        public virtual AllowGroupByEnum AllowGroupBy
        {
			get{return (AllowGroupByEnum)DCSGInt(m_nHandle, m_nHandleCollection, 7);}
			set{DCSSVar(m_nHandle, m_nHandleCollection, 7, value);}
		}

		/// <summary>
		/// Indicates whether the column handles/displays built-in HTML format.
		/// </summary>
		[System.ComponentModel.Description("Indicates whether the column handles/displays built-in HTML format.")]
        [System.ComponentModel.DefaultValue(false)]
        public virtual bool HTML
        {
			get{return DCSGInt(m_nHandle, m_nHandleCollection, 8)!=0;}
			// Booleans cross the boundary as 1 or 0. The getter treats any nonzero value as true.
			set{DCSSInt(m_nHandle, m_nHandleCollection, 8, value?1:0);}
		}

		/// <summary>
		/// Specifies the default format (key of FormatContent object) to be applied on the column when it is displayed in the pivot-table.
		/// </summary>
		[System.ComponentModel.Description("Specifies the default format (key of FormatContent object) to be applied on the column when it is displayed in the pivot-table.")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Category("Behavior")]
        public virtual string DefaultFormatContent
        {
			get{return DCSGStr(m_nHandle, m_nHandleCollection, 9);}
			set{DCSSVar(m_nHandle, m_nHandleCollection, 9, value);}
		}

		/// <summary>
		/// Specifies the list of format-appearances ( key of FormatAppearance object), separated by comma, to be applied on the column when it is displayed in the pivot-table.
		/// </summary>
		[System.ComponentModel.Category("Behavior")]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)]
        [System.ComponentModel.Description("Specifies the list of format-appearances ( key of FormatAppearance object), separated by comma, to be applied on the column when it is displayed in the pivot-table.")]
        public virtual string DefaultFormatAppearances
        {
			get{return DCSGStr(m_nHandle, m_nHandleCollection, 10);}
			// The value is passed through unsplit. The comma-separated keys are parsed on the
			// native side.
			set{DCSSVar(m_nHandle, m_nHandleCollection, 10, value);}
		}
	};
}
