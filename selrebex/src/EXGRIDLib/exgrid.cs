using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace selrebex.EXGRIDLib
{
	/// <summary>
	/// Managed control over the native grid engine; every property is a dispatch call on
	/// m_nHandle, so nothing is cached here apart from the child wrappers and the data binder.
	/// </summary>
	public class exgrid : System.Windows.Forms.Control
	{
		internal const string netFile = "exgrid.net";
		/// <summary>
		/// Identifiers of the members this wrapper forwards to the native engine.
		/// </summary>
		private enum DISPIDs : int
		{
			DISPID_ITEMS = 0x00000001,
			DISPID_COLUMNS = 0x00000002,
			DISPID_BEGINUPDATE = 0x00000003,
			DISPID_ENDUPDATE = 0x00000004,
			DISPID_COLUMNAUTORESIZE = 0x00000005,
			DISPID_AUTOSEARCH = 0x00000006,
			DISPID_HEADERVISIBLE = 0x00000007,
			DISPID_DEFAULTITEMHEIGHT = 0x00000008,
			DISPID_DRAWGRIDLINES = 0x00000009,
			DISPID_LINESATROOT = 0x0000000a,
			DISPID_SORTONCLICK = 0x0000000b,
			DISPID_VISUALDESIGN = 0x0000000c,
		}

		/// <summary>
		/// Option 0 creates the native instance, 1 attaches it to a window, 2 releases it, 3 opens
		/// the visual designer in a window and 5 resizes that designer.
		/// </summary>
		[DllImport(netFile, EntryPoint = "CallC")]
		internal extern static System.IntPtr CallC(int Option, System.IntPtr Handle, object Object);

		[DllImport(netFile, EntryPoint = "PGVar")]
		private extern static void PGVar(System.IntPtr Handle, DISPIDs ID, int Property, ref object Result);

		[DllImport(netFile, EntryPoint = "PSVar")]
		private extern static void PSVar(System.IntPtr Handle, DISPIDs ID, int Property, object Value);

		[DllImport(netFile, EntryPoint = "PCVar")]
		private extern static void PCVar(System.IntPtr Handle, DISPIDs ID, object P1, object P2, object P3, object P4, ref object Result);

		/// <summary>
		/// Reads a scalar property through the variant call and converts it to int.
		/// </summary>
		private static int PGInt(System.IntPtr Handle, DISPIDs ID)
		{
			object r = null;
			PGVar(Handle, ID, 0, ref r);
			// A null result from the engine reads as 0.
			if (r != null) return Convert.ToInt32(r);
			return 0;
		}
		private static void PSInt(System.IntPtr Handle, DISPIDs ID, int value)
		{
			PSVar(Handle, ID, 0, value);
		}
		private static void PCall(System.IntPtr Handle, DISPIDs ID)
		{
			object r = null;
			PCVar(Handle, ID, null, null, null, null, ref r);
		}

		protected System.IntPtr m_nHandle = IntPtr.Zero;

		/// <summary>
		/// The Change handler may replace the new value through the ref argument.
		/// </summary>
		public delegate void ChangeEventHandler(object sender, int Item, int ColIndex, ref object NewValue);
		public delegate void SelectionChangedEventHandler(object sender);

		/// <summary>
		/// Initializes a new instance of the exgrid class.
		/// </summary>
		public exgrid()
		{
			// Option 0 creates the native instance and passes this wrapper so the engine can reach
			// back to it, for example to raise the on* event methods.
			m_nHandle = CallC(0, IntPtr.Zero, this);
			// The Items and Columns wrappers hold handles that are read once, at construction,
			// so they only stay valid as long as m_nHandle does.
			m_pItems = new Items((System.IntPtr)PGInt(m_nHandle, DISPIDs.DISPID_ITEMS));
			m_pColumns = new Columns((System.IntPtr)PGInt(m_nHandle, DISPIDs.DISPID_COLUMNS));
		}

		protected override void OnHandleCreated(EventArgs e)
		{
			// The native grid draws into the control's window once that window exists.
			CallC(1, m_nHandle, this.Handle);
			base.OnHandleCreated(e);
		}

		protected override void Dispose(bool disposing)
		{
			// The binder is closed first so that no data event arrives on a released handle.
			if (m_EBinderProvider != null)
			{
				m_EBinderProvider.Dispose();
				m_EBinderProvider = null;
			}
			m_pColumns = null;
			m_pItems = null;
			m_nHandle = CallC(2, m_nHandle, null);
			base.Dispose(disposing);
		}

		#region Properties and Methods

		protected Items m_pItems;
		protected Columns m_pColumns;
		internal selrebex.DataSetProvider.EBinderProvider m_EBinderProvider = null;

		/// <summary>
		/// Retrieves the control's item collection.
		/// </summary>
		[Description("Retrieves the control's item collection.")]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual Items Items
		{
			get
			{
				return m_pItems;
			}
		}

		/// <summary>
		/// Retrieves the control's column collection.
		/// </summary>
		[Description("Retrieves the control's column collection.")]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual Columns Columns
		{
			get
			{
				return m_pColumns;
			}
		}

		/// <summary>
		/// Prevents the control from painting until the EndUpdate method is called.
		/// </summary>
		[Description("Prevents the control from painting until the EndUpdate method is called.")]
		public virtual void BeginUpdate()
		{
			PCall(m_nHandle, DISPIDs.DISPID_BEGINUPDATE);
		}

		/// <summary>
		/// Resumes painting the control after painting is suspended by the BeginUpdate method.
		/// </summary>
		[Description("Resumes painting the control after painting is suspended by the BeginUpdate method.")]
		public virtual void EndUpdate()
		{
			PCall(m_nHandle, DISPIDs.DISPID_ENDUPDATE);
		}

		/// <summary>
		/// Returns or sets a value indicating whether all visible columns fit the control's client area.
		/// </summary>
		[Description("Returns or sets a value indicating whether all visible columns fit the control's client area.")]
		[Category("Appearance")]
		public virtual bool ColumnAutoResize
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_COLUMNAUTORESIZE) != 0;
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_COLUMNAUTORESIZE, value ? 1 : 0);
			}
		}

		/// <summary>
		/// Enables or disables the incremental search feature.
		/// </summary>
		[Description("Enables or disables the incremental search feature.")]
		[Category("Behavior")]
		public virtual bool AutoSearch
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_AUTOSEARCH) != 0;
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_AUTOSEARCH, value ? 1 : 0);
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the grid's header is visible or hidden.
		/// </summary>
		[Description("Retrieves or sets a value that indicates whether the grid's header is visible or hidden.")]
		[Category("Appearance")]
		public virtual bool HeaderVisible
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_HEADERVISIBLE) != 0;
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_HEADERVISIBLE, value ? 1 : 0);
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates the default item height.
		/// </summary>
		[Description("Retrieves or sets a value that indicates the default item height.")]
		[Category("Appearance")]
		public virtual int DefaultItemHeight
		{
			get
			{
				return PGInt(m_nHandle, DISPIDs.DISPID_DEFAULTITEMHEIGHT);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_DEFAULTITEMHEIGHT, value);
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the grid lines are visible or hidden.
		/// </summary>
		[Description("Retrieves or sets a value that indicates whether the grid lines are visible or hidden.")]
		[Category("Appearance")]
		public virtual GridLinesEnum DrawGridLines
		{
			get
			{
				return (GridLinesEnum)PGInt(m_nHandle, DISPIDs.DISPID_DRAWGRIDLINES);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_DRAWGRIDLINES, ((int)value));
			}
		}

		/// <summary>
		/// Link items at the root of the hierarchy.
		/// </summary>
		[Description("Link items at the root of the hierarchy.")]
		[Category("Appearance")]
		public virtual LinesAtRootEnum LinesAtRoot
		{
			get
			{
				return (LinesAtRootEnum)PGInt(m_nHandle, DISPIDs.DISPID_LINESATROOT);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_LINESATROOT, ((int)value));
			}
		}

		/// <summary>
		/// Retrieves or sets a value that indicates whether the control sorts automatically the data when the user clicks on column's caption.
		/// </summary>
		[Description("Retrieves or sets a value that indicates whether the control sorts automatically the data when the user clicks on column's caption.")]
		[Category("Behavior")]
		public virtual SortOnClickEnum SortOnClick
		{
			get
			{
				return (SortOnClickEnum)PGInt(m_nHandle, DISPIDs.DISPID_SORTONCLICK);
			}
			set
			{
				PSInt(m_nHandle, DISPIDs.DISPID_SORTONCLICK, ((int)value));
			}
		}

		/// <summary>
		/// Gets or sets the data source that the control is displaying data for.
		/// </summary>
		[Description("Gets or sets the data source that the control is displaying data for.")]
		[Category("Data")]
		[DefaultValue(null)]
		[AttributeProvider(typeof(System.ComponentModel.IListSource))]
		public virtual object DataSource
		{
			get
			{
				return (m_EBinderProvider != null) ? m_EBinderProvider.DataSource : null;
			}
			set
			{
				// The binder is made on first use; it fills Columns and Items through this
				// control and listens to its SelectionChanged and Change events.
				if (m_EBinderProvider == null)
				{
					m_EBinderProvider = new selrebex.DataSetProvider.EBinderProvider();
					m_EBinderProvider.Target = this;
				}
				// The binding manager comes from the container's BindingContext.
				m_EBinderProvider.Host = this.GetContainerControl() as ContainerControl;
				m_EBinderProvider.DataSource = value;
			}
		}

		/// <summary>
		/// Specifies the control's visual design, as saved by the Visual Design page.
		/// </summary>
		[Description("Specifies the control's visual design, as saved by the Visual Design page.")]
		[Category("Appearance")]
		[Editor(typeof(VisualDesignEditor), typeof(System.Drawing.Design.UITypeEditor))]
		public virtual string VisualDesign
		{
			get
			{
				object r = null;
				PGVar(m_nHandle, DISPIDs.DISPID_VISUALDESIGN, 0, ref r);
				// A missing result gives an empty string, never null.
				if (r != null)
					return Convert.ToString(r);
				return "";
			}
			set
			{
				PSVar(m_nHandle, DISPIDs.DISPID_VISUALDESIGN, 0, ((object)value));
				// A loaded design can bring its own columns, so the managed list is read again.
				m_pColumns.refresh();
			}
		}

		/// <summary>
		/// Opens the Visual Design page in the given window and returns the designer's handle,
		/// which VisualDesignEditor resizes with the window.
		/// </summary>
		internal IntPtr newDesigner(IntPtr hWnd)
		{
			return CallC(3, m_nHandle, hWnd);
		}
		#endregion

		#region Events
		/// <summary>
		/// Occurs when the user selects new items.
		/// </summary>
		[Description("Occurs when the user selects new items.")]
		public event SelectionChangedEventHandler SelectionChanged;
		protected virtual void onSelectionChanged()
		{
			if (SelectionChanged != null)
				SelectionChanged(this);
		}
		/// <summary>
		/// Occurs when the user changes the cell's content.
		/// </summary>
		[Description("Occurs when the user changes the cell's content.")]
		public event ChangeEventHandler Change;
		protected virtual void onChange(object Item, object ColIndex, ref object NewValue)
		{
			if (Change != null)
				Change(this, Convert.ToInt32(Item), Convert.ToInt32(ColIndex), ref NewValue);
		}
		/// <summary>
		/// The engine's double click is raised as the control's DoubleClick event.
		/// </summary>
		protected virtual void onDblClick(object Shift, object X, object Y)
		{
			OnDoubleClick(EventArgs.Empty);
		}
		#endregion
	}
}
